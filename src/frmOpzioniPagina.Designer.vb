<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioniPagina
  Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

  'Form esegue l’override del metodo Dispose per pulire l’elenco dei componenti.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Richiesto da Progettazione Windows Form
  Private components As System.ComponentModel.IContainer

  'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
  'Può essere modificata in Progettazione Windows Form.  
  'Non modificarla nell'editor del codice.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniPagina))
    Me.PanelOptPagina = New ComponentFactory.Krypton.Toolkit.KryptonPanel
    Me.btnCopiaColori = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.txtNomePagina = New System.Windows.Forms.TextBox
    Me.lblNomePagina = New System.Windows.Forms.Label
    Me.GroupBoxColore = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Me.btnSfondoScritta = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.btnColoreCornice = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.btnColoreScritta = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.btnColoreGriglia = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.btnColoreSfondo = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.lblColoreGriglia = New System.Windows.Forms.Label
    Me.lblSfondoScritta = New System.Windows.Forms.Label
    Me.lblColoreCornice = New System.Windows.Forms.Label
    Me.lblColoreScritta = New System.Windows.Forms.Label
    Me.lblColoreSfondo = New System.Windows.Forms.Label
    Me.GroupBoxCampanella = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Me.rbAltoDX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Me.rbBassoDX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Me.rbAltoSX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Me.rbBassoSX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Me.picCampanella = New System.Windows.Forms.PictureBox
    Me.lblDisplay = New System.Windows.Forms.Label
    Me.GroupBoxAttributi = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Me.chkAggiornaVar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.chkForzaLed = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.chkEditorVar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.chkPassword = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.picSfondo = New System.Windows.Forms.PictureBox
    Me.ImageListBackground = New System.Windows.Forms.ImageList(Me.components)
    CType(Me.PanelOptPagina, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelOptPagina.SuspendLayout()
    CType(Me.GroupBoxColore, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GroupBoxColore.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBoxColore.Panel.SuspendLayout()
    Me.GroupBoxColore.SuspendLayout()
    CType(Me.GroupBoxCampanella, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GroupBoxCampanella.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBoxCampanella.Panel.SuspendLayout()
    Me.GroupBoxCampanella.SuspendLayout()
    CType(Me.picCampanella, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GroupBoxAttributi, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GroupBoxAttributi.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBoxAttributi.Panel.SuspendLayout()
    Me.GroupBoxAttributi.SuspendLayout()
    CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PanelOptPagina
    '
    Me.PanelOptPagina.Controls.Add(Me.btnCopiaColori)
    Me.PanelOptPagina.Controls.Add(Me.txtNomePagina)
    Me.PanelOptPagina.Controls.Add(Me.lblNomePagina)
    Me.PanelOptPagina.Controls.Add(Me.GroupBoxColore)
    Me.PanelOptPagina.Controls.Add(Me.GroupBoxCampanella)
    Me.PanelOptPagina.Controls.Add(Me.GroupBoxAttributi)
    Me.PanelOptPagina.Controls.Add(Me.btnAnnulla)
    Me.PanelOptPagina.Controls.Add(Me.btnOK)
    Me.PanelOptPagina.Controls.Add(Me.picSfondo)
    Me.PanelOptPagina.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelOptPagina.Location = New System.Drawing.Point(0, 0)
    Me.PanelOptPagina.Name = "PanelOptPagina"
    Me.PanelOptPagina.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
    Me.PanelOptPagina.Size = New System.Drawing.Size(572, 479)
    Me.PanelOptPagina.TabIndex = 0
    '
    'btnCopiaColori
    '
    Me.btnCopiaColori.Location = New System.Drawing.Point(12, 423)
    Me.btnCopiaColori.Name = "btnCopiaColori"
    Me.btnCopiaColori.Size = New System.Drawing.Size(245, 44)
    Me.btnCopiaColori.TabIndex = 31
    Me.btnCopiaColori.Values.Image = CType(resources.GetObject("btnCopiaColori.Values.Image"), System.Drawing.Image)
    Me.btnCopiaColori.Values.Text = "Copia Colori in tutte le Pagine"
    '
    'txtNomePagina
    '
    Me.txtNomePagina.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNomePagina.Location = New System.Drawing.Point(163, 9)
    Me.txtNomePagina.MaxLength = 20
    Me.txtNomePagina.Name = "txtNomePagina"
    Me.txtNomePagina.Size = New System.Drawing.Size(271, 23)
    Me.txtNomePagina.TabIndex = 1
    Me.txtNomePagina.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'lblNomePagina
    '
    Me.lblNomePagina.Anchor = System.Windows.Forms.AnchorStyles.Top
    Me.lblNomePagina.BackColor = System.Drawing.Color.LemonChiffon
    Me.lblNomePagina.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblNomePagina.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNomePagina.ForeColor = System.Drawing.Color.Black
    Me.lblNomePagina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lblNomePagina.Location = New System.Drawing.Point(12, 8)
    Me.lblNomePagina.Name = "lblNomePagina"
    Me.lblNomePagina.Size = New System.Drawing.Size(145, 25)
    Me.lblNomePagina.TabIndex = 0
    Me.lblNomePagina.Text = "Nome Pagina"
    Me.lblNomePagina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'GroupBoxColore
    '
    Me.GroupBoxColore.Location = New System.Drawing.Point(12, 260)
    Me.GroupBoxColore.Name = "GroupBoxColore"
    '
    'GroupBoxColore.Panel
    '
    Me.GroupBoxColore.Panel.Controls.Add(Me.btnSfondoScritta)
    Me.GroupBoxColore.Panel.Controls.Add(Me.btnColoreCornice)
    Me.GroupBoxColore.Panel.Controls.Add(Me.btnColoreScritta)
    Me.GroupBoxColore.Panel.Controls.Add(Me.btnColoreGriglia)
    Me.GroupBoxColore.Panel.Controls.Add(Me.btnColoreSfondo)
    Me.GroupBoxColore.Panel.Controls.Add(Me.lblColoreGriglia)
    Me.GroupBoxColore.Panel.Controls.Add(Me.lblSfondoScritta)
    Me.GroupBoxColore.Panel.Controls.Add(Me.lblColoreCornice)
    Me.GroupBoxColore.Panel.Controls.Add(Me.lblColoreScritta)
    Me.GroupBoxColore.Panel.Controls.Add(Me.lblColoreSfondo)
    Me.GroupBoxColore.Size = New System.Drawing.Size(548, 151)
    Me.GroupBoxColore.TabIndex = 6
    Me.GroupBoxColore.Text = "Gestione Colori"
    Me.GroupBoxColore.Values.Heading = "Gestione Colori"
    Me.GroupBoxColore.Values.Image = My.Resources.Resources.Colore32a
    '
    'btnSfondoScritta
    '
    Me.btnSfondoScritta.Location = New System.Drawing.Point(430, 3)
    Me.btnSfondoScritta.Name = "btnSfondoScritta"
    Me.btnSfondoScritta.Size = New System.Drawing.Size(97, 44)
    Me.btnSfondoScritta.TabIndex = 4
    Me.btnSfondoScritta.Values.Text = "Sfondo Scritta"
    '
    'btnColoreCornice
    '
    Me.btnColoreCornice.Location = New System.Drawing.Point(327, 3)
    Me.btnColoreCornice.Name = "btnColoreCornice"
    Me.btnColoreCornice.Size = New System.Drawing.Size(97, 44)
    Me.btnColoreCornice.TabIndex = 3
    Me.btnColoreCornice.Values.Text = "Colore Cornice"
    '
    'btnColoreScritta
    '
    Me.btnColoreScritta.Location = New System.Drawing.Point(224, 3)
    Me.btnColoreScritta.Name = "btnColoreScritta"
    Me.btnColoreScritta.Size = New System.Drawing.Size(97, 44)
    Me.btnColoreScritta.TabIndex = 2
    Me.btnColoreScritta.Values.Text = "Col.Editor Var"
    '
    'btnColoreGriglia
    '
    Me.btnColoreGriglia.Location = New System.Drawing.Point(121, 3)
    Me.btnColoreGriglia.Name = "btnColoreGriglia"
    Me.btnColoreGriglia.Size = New System.Drawing.Size(97, 44)
    Me.btnColoreGriglia.TabIndex = 1
    Me.btnColoreGriglia.Values.Text = "Colore Griglia"
    '
    'btnColoreSfondo
    '
    Me.btnColoreSfondo.Location = New System.Drawing.Point(18, 3)
    Me.btnColoreSfondo.Name = "btnColoreSfondo"
    Me.btnColoreSfondo.Size = New System.Drawing.Size(97, 44)
    Me.btnColoreSfondo.TabIndex = 0
    Me.btnColoreSfondo.Values.Text = "Colore Sfondo"
    '
    'lblColoreGriglia
    '
    Me.lblColoreGriglia.BackColor = System.Drawing.Color.White
    Me.lblColoreGriglia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblColoreGriglia.Location = New System.Drawing.Point(121, 59)
    Me.lblColoreGriglia.Name = "lblColoreGriglia"
    Me.lblColoreGriglia.Size = New System.Drawing.Size(97, 43)
    Me.lblColoreGriglia.TabIndex = 6
    '
    'lblSfondoScritta
    '
    Me.lblSfondoScritta.BackColor = System.Drawing.Color.Black
    Me.lblSfondoScritta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblSfondoScritta.Location = New System.Drawing.Point(430, 59)
    Me.lblSfondoScritta.Name = "lblSfondoScritta"
    Me.lblSfondoScritta.Size = New System.Drawing.Size(97, 43)
    Me.lblSfondoScritta.TabIndex = 9
    '
    'lblColoreCornice
    '
    Me.lblColoreCornice.BackColor = System.Drawing.Color.Red
    Me.lblColoreCornice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblColoreCornice.Location = New System.Drawing.Point(327, 59)
    Me.lblColoreCornice.Name = "lblColoreCornice"
    Me.lblColoreCornice.Size = New System.Drawing.Size(97, 43)
    Me.lblColoreCornice.TabIndex = 8
    '
    'lblColoreScritta
    '
    Me.lblColoreScritta.BackColor = System.Drawing.Color.White
    Me.lblColoreScritta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblColoreScritta.Location = New System.Drawing.Point(224, 59)
    Me.lblColoreScritta.Name = "lblColoreScritta"
    Me.lblColoreScritta.Size = New System.Drawing.Size(97, 43)
    Me.lblColoreScritta.TabIndex = 7
    '
    'lblColoreSfondo
    '
    Me.lblColoreSfondo.BackColor = System.Drawing.Color.Lime
    Me.lblColoreSfondo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblColoreSfondo.Location = New System.Drawing.Point(18, 59)
    Me.lblColoreSfondo.Name = "lblColoreSfondo"
    Me.lblColoreSfondo.Size = New System.Drawing.Size(97, 43)
    Me.lblColoreSfondo.TabIndex = 5
    '
    'GroupBoxCampanella
    '
    Me.GroupBoxCampanella.Location = New System.Drawing.Point(12, 140)
    Me.GroupBoxCampanella.Name = "GroupBoxCampanella"
    '
    'GroupBoxCampanella.Panel
    '
    Me.GroupBoxCampanella.Panel.Controls.Add(Me.rbAltoDX)
    Me.GroupBoxCampanella.Panel.Controls.Add(Me.rbBassoDX)
    Me.GroupBoxCampanella.Panel.Controls.Add(Me.rbAltoSX)
    Me.GroupBoxCampanella.Panel.Controls.Add(Me.rbBassoSX)
    Me.GroupBoxCampanella.Panel.Controls.Add(Me.picCampanella)
    Me.GroupBoxCampanella.Panel.Controls.Add(Me.lblDisplay)
    Me.GroupBoxCampanella.Size = New System.Drawing.Size(548, 114)
    Me.GroupBoxCampanella.TabIndex = 5
    Me.GroupBoxCampanella.Text = "Posizione nel Display della Campanella di Allarme"
    Me.GroupBoxCampanella.Values.Heading = "Posizione nel Display della Campanella di Allarme"
    Me.GroupBoxCampanella.Values.Image = CType(resources.GetObject("GroupBoxCampanella.Values.Image"), System.Drawing.Image)
    '
    'rbAltoDX
    '
    Me.rbAltoDX.AutoSize = False
    Me.rbAltoDX.Images.CheckedNormal = CType(resources.GetObject("rbAltoDX.Images.CheckedNormal"), System.Drawing.Image)
    Me.rbAltoDX.Images.CheckedPressed = CType(resources.GetObject("rbAltoDX.Images.CheckedPressed"), System.Drawing.Image)
    Me.rbAltoDX.Images.CheckedTracking = CType(resources.GetObject("rbAltoDX.Images.CheckedTracking"), System.Drawing.Image)
    Me.rbAltoDX.Images.UncheckedNormal = CType(resources.GetObject("rbAltoDX.Images.UncheckedNormal"), System.Drawing.Image)
    Me.rbAltoDX.Images.UncheckedPressed = CType(resources.GetObject("rbAltoDX.Images.UncheckedPressed"), System.Drawing.Image)
    Me.rbAltoDX.Images.UncheckedTracking = CType(resources.GetObject("rbAltoDX.Images.UncheckedTracking"), System.Drawing.Image)
    Me.rbAltoDX.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.rbAltoDX.Location = New System.Drawing.Point(329, 7)
    Me.rbAltoDX.Name = "rbAltoDX"
    Me.rbAltoDX.Size = New System.Drawing.Size(181, 29)
    Me.rbAltoDX.StateCommon.Image.ImageH = CType(2, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
    Me.rbAltoDX.StateCommon.Image.ImageV = CType(1, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
    Me.rbAltoDX.TabIndex = 3
    Me.rbAltoDX.Tag = "0"
    Me.rbAltoDX.Values.Text = "In Alto a Destra"
    '
    'rbBassoDX
    '
    Me.rbBassoDX.AutoSize = False
    Me.rbBassoDX.Images.CheckedNormal = CType(resources.GetObject("rbBassoDX.Images.CheckedNormal"), System.Drawing.Image)
    Me.rbBassoDX.Images.CheckedPressed = CType(resources.GetObject("rbBassoDX.Images.CheckedPressed"), System.Drawing.Image)
    Me.rbBassoDX.Images.CheckedTracking = CType(resources.GetObject("rbBassoDX.Images.CheckedTracking"), System.Drawing.Image)
    Me.rbBassoDX.Images.UncheckedNormal = CType(resources.GetObject("rbBassoDX.Images.UncheckedNormal"), System.Drawing.Image)
    Me.rbBassoDX.Images.UncheckedPressed = CType(resources.GetObject("rbBassoDX.Images.UncheckedPressed"), System.Drawing.Image)
    Me.rbBassoDX.Images.UncheckedTracking = CType(resources.GetObject("rbBassoDX.Images.UncheckedTracking"), System.Drawing.Image)
    Me.rbBassoDX.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.rbBassoDX.Location = New System.Drawing.Point(329, 42)
    Me.rbBassoDX.Name = "rbBassoDX"
    Me.rbBassoDX.Size = New System.Drawing.Size(181, 29)
    Me.rbBassoDX.StateCommon.Image.ImageH = CType(2, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
    Me.rbBassoDX.StateCommon.Image.ImageV = CType(1, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
    Me.rbBassoDX.TabIndex = 4
    Me.rbBassoDX.Tag = "1"
    Me.rbBassoDX.Values.Text = "In Basso a Destra"
    '
    'rbAltoSX
    '
    Me.rbAltoSX.AutoSize = False
    Me.rbAltoSX.Checked = True
    Me.rbAltoSX.Images.CheckedNormal = CType(resources.GetObject("rbAltoSX.Images.CheckedNormal"), System.Drawing.Image)
    Me.rbAltoSX.Images.CheckedPressed = CType(resources.GetObject("rbAltoSX.Images.CheckedPressed"), System.Drawing.Image)
    Me.rbAltoSX.Images.CheckedTracking = CType(resources.GetObject("rbAltoSX.Images.CheckedTracking"), System.Drawing.Image)
    Me.rbAltoSX.Images.UncheckedNormal = CType(resources.GetObject("rbAltoSX.Images.UncheckedNormal"), System.Drawing.Image)
    Me.rbAltoSX.Images.UncheckedPressed = CType(resources.GetObject("rbAltoSX.Images.UncheckedPressed"), System.Drawing.Image)
    Me.rbAltoSX.Images.UncheckedTracking = CType(resources.GetObject("rbAltoSX.Images.UncheckedTracking"), System.Drawing.Image)
    Me.rbAltoSX.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.rbAltoSX.Location = New System.Drawing.Point(40, 7)
    Me.rbAltoSX.Name = "rbAltoSX"
    Me.rbAltoSX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.rbAltoSX.Size = New System.Drawing.Size(181, 29)
    Me.rbAltoSX.StateCommon.Image.ImageH = CType(2, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
    Me.rbAltoSX.StateCommon.Image.ImageV = CType(1, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
    Me.rbAltoSX.TabIndex = 0
    Me.rbAltoSX.Tag = "0"
    Me.rbAltoSX.Values.Text = "In Alto a Sinistra"
    '
    'rbBassoSX
    '
    Me.rbBassoSX.AutoSize = False
    Me.rbBassoSX.Images.CheckedNormal = CType(resources.GetObject("rbBassoSX.Images.CheckedNormal"), System.Drawing.Image)
    Me.rbBassoSX.Images.CheckedPressed = CType(resources.GetObject("rbBassoSX.Images.CheckedPressed"), System.Drawing.Image)
    Me.rbBassoSX.Images.CheckedTracking = CType(resources.GetObject("rbBassoSX.Images.CheckedTracking"), System.Drawing.Image)
    Me.rbBassoSX.Images.UncheckedNormal = CType(resources.GetObject("rbBassoSX.Images.UncheckedNormal"), System.Drawing.Image)
    Me.rbBassoSX.Images.UncheckedPressed = CType(resources.GetObject("rbBassoSX.Images.UncheckedPressed"), System.Drawing.Image)
    Me.rbBassoSX.Images.UncheckedTracking = CType(resources.GetObject("rbBassoSX.Images.UncheckedTracking"), System.Drawing.Image)
    Me.rbBassoSX.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.rbBassoSX.Location = New System.Drawing.Point(40, 42)
    Me.rbBassoSX.Name = "rbBassoSX"
    Me.rbBassoSX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.rbBassoSX.Size = New System.Drawing.Size(181, 29)
    Me.rbBassoSX.StateCommon.Image.ImageH = CType(2, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
    Me.rbBassoSX.StateCommon.Image.ImageV = CType(1, ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign)
    Me.rbBassoSX.TabIndex = 1
    Me.rbBassoSX.Tag = "1"
    Me.rbBassoSX.Values.Text = "In Basso a Sinistra"
    '
    'picCampanella
    '
    Me.picCampanella.BackColor = System.Drawing.Color.DodgerBlue
    Me.picCampanella.Image = CType(resources.GetObject("picCampanella.Image"), System.Drawing.Image)
    Me.picCampanella.Location = New System.Drawing.Point(227, 6)
    Me.picCampanella.Name = "picCampanella"
    Me.picCampanella.Size = New System.Drawing.Size(16, 16)
    Me.picCampanella.TabIndex = 70
    Me.picCampanella.TabStop = False
    '
    'lblDisplay
    '
    Me.lblDisplay.BackColor = System.Drawing.Color.DodgerBlue
    Me.lblDisplay.Location = New System.Drawing.Point(227, 7)
    Me.lblDisplay.Name = "lblDisplay"
    Me.lblDisplay.Size = New System.Drawing.Size(96, 64)
    Me.lblDisplay.TabIndex = 2
    '
    'GroupBoxAttributi
    '
    Me.GroupBoxAttributi.Location = New System.Drawing.Point(12, 40)
    Me.GroupBoxAttributi.Name = "GroupBoxAttributi"
    '
    'GroupBoxAttributi.Panel
    '
    Me.GroupBoxAttributi.Panel.Controls.Add(Me.chkAggiornaVar)
    Me.GroupBoxAttributi.Panel.Controls.Add(Me.chkForzaLed)
    Me.GroupBoxAttributi.Panel.Controls.Add(Me.chkEditorVar)
    Me.GroupBoxAttributi.Panel.Controls.Add(Me.chkPassword)
    Me.GroupBoxAttributi.Size = New System.Drawing.Size(422, 94)
    Me.GroupBoxAttributi.TabIndex = 2
    Me.GroupBoxAttributi.Text = "Attributi Pagina"
    Me.GroupBoxAttributi.Values.Heading = "Attributi Pagina"
    Me.GroupBoxAttributi.Values.Image = CType(resources.GetObject("GroupBoxAttributi.Values.Image"), System.Drawing.Image)
    '
    'chkAggiornaVar
    '
    Me.chkAggiornaVar.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.chkAggiornaVar.Location = New System.Drawing.Point(248, 12)
    Me.chkAggiornaVar.Name = "chkAggiornaVar"
    Me.chkAggiornaVar.Size = New System.Drawing.Size(163, 20)
    Me.chkAggiornaVar.TabIndex = 2
    Me.chkAggiornaVar.Text = "Aggiorna tutte le Variabili"
    Me.chkAggiornaVar.Values.Text = "Aggiorna tutte le Variabili"
    '
    'chkForzaLed
    '
    Me.chkForzaLed.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.chkForzaLed.Location = New System.Drawing.Point(248, 38)
    Me.chkForzaLed.Name = "chkForzaLed"
    Me.chkForzaLed.Size = New System.Drawing.Size(98, 20)
    Me.chkForzaLed.TabIndex = 3
    Me.chkForzaLed.Text = "Forzatura Led"
    Me.chkForzaLed.Values.Text = "Forzatura Led"
    '
    'chkEditorVar
    '
    Me.chkEditorVar.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.chkEditorVar.Location = New System.Drawing.Point(8, 38)
    Me.chkEditorVar.Name = "chkEditorVar"
    Me.chkEditorVar.Size = New System.Drawing.Size(234, 20)
    Me.chkEditorVar.TabIndex = 1
    Me.chkEditorVar.Text = "Entra direttamente nell' Editor Variabili"
    Me.chkEditorVar.Values.Text = "Entra direttamente nell' Editor Variabili"
    '
    'chkPassword
    '
    Me.chkPassword.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
    Me.chkPassword.Location = New System.Drawing.Point(8, 12)
    Me.chkPassword.Name = "chkPassword"
    Me.chkPassword.Size = New System.Drawing.Size(180, 20)
    Me.chkPassword.TabIndex = 0
    Me.chkPassword.Text = "Pagina protetta da Password"
    Me.chkPassword.Values.Text = "Pagina protetta da Password"
    '
    'btnAnnulla
    '
    Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnAnnulla.Location = New System.Drawing.Point(466, 423)
    Me.btnAnnulla.Name = "btnAnnulla"
    Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
    Me.btnAnnulla.TabIndex = 4
    Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
    Me.btnAnnulla.Values.Text = "Annulla"
    '
    'btnOK
    '
    Me.btnOK.Location = New System.Drawing.Point(366, 423)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(94, 44)
    Me.btnOK.TabIndex = 3
    Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
    Me.btnOK.Values.Text = "OK"
    '
    'picSfondo
    '
    Me.picSfondo.BackColor = System.Drawing.Color.Transparent
    Me.picSfondo.Location = New System.Drawing.Point(440, 9)
    Me.picSfondo.Name = "picSfondo"
    Me.picSfondo.Size = New System.Drawing.Size(126, 125)
    Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.picSfondo.TabIndex = 30
    Me.picSfondo.TabStop = False
    '
    'ImageListBackground
    '
    Me.ImageListBackground.ImageStream = CType(resources.GetObject("ImageListBackground.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageListBackground.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageListBackground.Images.SetKeyName(0, "Pagine.png")
    Me.ImageListBackground.Images.SetKeyName(1, "Allarmi.png")
    '
    'frmOpzioniPagina
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btnAnnulla
    Me.ClientSize = New System.Drawing.Size(572, 479)
    Me.Controls.Add(Me.PanelOptPagina)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmOpzioniPagina"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Opzioni Pagina"
    CType(Me.PanelOptPagina, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelOptPagina.ResumeLayout(False)
    Me.PanelOptPagina.PerformLayout()
    CType(Me.GroupBoxColore.Panel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBoxColore.Panel.ResumeLayout(False)
    CType(Me.GroupBoxColore, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBoxColore.ResumeLayout(False)
    CType(Me.GroupBoxCampanella.Panel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBoxCampanella.Panel.ResumeLayout(False)
    CType(Me.GroupBoxCampanella, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBoxCampanella.ResumeLayout(False)
    CType(Me.picCampanella, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GroupBoxAttributi.Panel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBoxAttributi.Panel.ResumeLayout(False)
    Me.GroupBoxAttributi.Panel.PerformLayout()
    CType(Me.GroupBoxAttributi, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBoxAttributi.ResumeLayout(False)
    CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents PanelOptPagina As ComponentFactory.Krypton.Toolkit.KryptonPanel
  Public Sub New()
    InitializeComponent()
  End Sub
  Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents GroupBoxAttributi As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
  Friend WithEvents GroupBoxColore As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
  Friend WithEvents GroupBoxCampanella As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
  Friend WithEvents lblColoreGriglia As System.Windows.Forms.Label
  Friend WithEvents lblSfondoScritta As System.Windows.Forms.Label
  Friend WithEvents lblColoreCornice As System.Windows.Forms.Label
  Friend WithEvents lblColoreScritta As System.Windows.Forms.Label
  Friend WithEvents lblColoreSfondo As System.Windows.Forms.Label
  Friend WithEvents btnColoreSfondo As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents btnColoreGriglia As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents btnSfondoScritta As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents btnColoreCornice As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents btnColoreScritta As ComponentFactory.Krypton.Toolkit.KryptonButton
  Friend WithEvents lblDisplay As System.Windows.Forms.Label
  Friend WithEvents picCampanella As System.Windows.Forms.PictureBox
  Friend WithEvents rbAltoSX As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
  Friend WithEvents rbBassoSX As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
  Friend WithEvents rbAltoDX As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
  Friend WithEvents rbBassoDX As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
  Private WithEvents lblNomePagina As System.Windows.Forms.Label
  Friend WithEvents txtNomePagina As System.Windows.Forms.TextBox
  Friend WithEvents chkPassword As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents chkAggiornaVar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents chkForzaLed As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents chkEditorVar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents ImageListBackground As System.Windows.Forms.ImageList
  Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
  Friend WithEvents btnCopiaColori As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
