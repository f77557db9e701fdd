Partial Class frmMacroPulsante
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMacroPulsante))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.gbFormaPulsanteTouch = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.rbShapePredef = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbNessuna = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbShapeSfondo = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblKeyCode = New System.Windows.Forms.Label()
        Me.chkPulsanteTrasparente = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkLed = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.PicTmp = New System.Windows.Forms.PictureBox()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.lblOperando = New System.Windows.Forms.Label()
        Me.lblNomePulsante = New System.Windows.Forms.Label()
        Me.GroupBoxRilasciato = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtValoreBitR = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPaginaDATAR = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbPortaCOMR = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbIndPLCR = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblPortaCOMR = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndPLCR = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbMacroR = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblValoreBitR = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPaginaDATAR = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMacroR = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbComMacPrintR = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.btnMacroSegmentR = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnShapeKey = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxPremuto = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtValoreBitP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbPortaCOMP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbIndPLCP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblPortaCOMP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndPLCP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbMacroP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblValoreBitP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPaginaDATAP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMacroP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPaginaDATAP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbComMacPrintP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.btnMacroSegmentP = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.gbImpostazioniGrafiche = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.GroupBoxSpessore = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblUdmSpessore = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSpessore = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSpessore = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblPosition = New System.Windows.Forms.Label()
        Me.Panel65536Colori = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbPulsanteTesto65536Colori = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblPanel65536Colori = New System.Windows.Forms.Label()
        Me.rbPulsanteImmagine65536Colori = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.gbFormePredefinite = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.rbRecta = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.rbWinkey = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.rbRoundKey = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.rbRoundRecta = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.rbPulsanteTesto = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbPulsanteImmagine = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GroupBoxColore = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblBorderColor = New System.Windows.Forms.Label()
        Me.lblColoreBordo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblColore = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSfondo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.PanelKey = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PicImmagineP = New System.Windows.Forms.PictureBox()
        Me.PicImmagineR = New System.Windows.Forms.PictureBox()
        Me.HScrollBarKey = New System.Windows.Forms.HScrollBar()
        Me.VScrollBarKey = New System.Windows.Forms.VScrollBar()
        Me.PicTesto = New System.Windows.Forms.PictureBox()
        Me.gbStrumentiTesto = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnTaglia = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.rbImmagine = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnIncolla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCopia = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.rbCursore = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTesto = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbCancella = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.gbStrumentiImmagine = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnEstraiImmagine = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancellaImmagine = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCaricaImmagine = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbImmaginePR = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckSetKey = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.gbFormaPulsanteTouch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbFormaPulsanteTouch.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFormaPulsanteTouch.Panel.SuspendLayout()
        Me.gbFormaPulsanteTouch.SuspendLayout()
        CType(Me.PicTmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxRilasciato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxRilasciato.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxRilasciato.Panel.SuspendLayout()
        Me.GroupBoxRilasciato.SuspendLayout()
        CType(Me.cmbPortaCOMR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIndPLCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMacroR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbComMacPrintR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPremuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPremuto.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPremuto.Panel.SuspendLayout()
        Me.GroupBoxPremuto.SuspendLayout()
        CType(Me.cmbPortaCOMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIndPLCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMacroP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbComMacPrintP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbImpostazioniGrafiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbImpostazioniGrafiche.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpostazioniGrafiche.Panel.SuspendLayout()
        Me.gbImpostazioniGrafiche.SuspendLayout()
        CType(Me.GroupBoxSpessore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxSpessore.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSpessore.Panel.SuspendLayout()
        Me.GroupBoxSpessore.SuspendLayout()
        CType(Me.Panel65536Colori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel65536Colori.SuspendLayout()
        CType(Me.gbFormePredefinite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbFormePredefinite.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFormePredefinite.Panel.SuspendLayout()
        Me.gbFormePredefinite.SuspendLayout()
        CType(Me.GroupBoxColore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxColore.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxColore.Panel.SuspendLayout()
        Me.GroupBoxColore.SuspendLayout()
        CType(Me.PanelKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelKey.SuspendLayout()
        CType(Me.PicImmagineP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImmagineR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbStrumentiTesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbStrumentiTesto.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbStrumentiTesto.Panel.SuspendLayout()
        Me.gbStrumentiTesto.SuspendLayout()
        CType(Me.gbStrumentiImmagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbStrumentiImmagine.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbStrumentiImmagine.Panel.SuspendLayout()
        Me.gbStrumentiImmagine.SuspendLayout()
        CType(Me.cmbImmaginePR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckSetKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.gbFormaPulsanteTouch)
        Me.KryptonPanel.Controls.Add(Me.lblKeyCode)
        Me.KryptonPanel.Controls.Add(Me.chkPulsanteTrasparente)
        Me.KryptonPanel.Controls.Add(Me.chkLed)
        Me.KryptonPanel.Controls.Add(Me.PicTmp)
        Me.KryptonPanel.Controls.Add(Me.PictureBox)
        Me.KryptonPanel.Controls.Add(Me.lblOperando)
        Me.KryptonPanel.Controls.Add(Me.lblNomePulsante)
        Me.KryptonPanel.Controls.Add(Me.GroupBoxRilasciato)
        Me.KryptonPanel.Controls.Add(Me.btnShapeKey)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Controls.Add(Me.GroupBoxPremuto)
        Me.KryptonPanel.Controls.Add(Me.gbImpostazioniGrafiche)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(922, 475)
        Me.KryptonPanel.TabIndex = 0
        '
        'gbFormaPulsanteTouch
        '
        Me.gbFormaPulsanteTouch.Location = New System.Drawing.Point(270, 289)
        Me.gbFormaPulsanteTouch.Name = "gbFormaPulsanteTouch"
        '
        'gbFormaPulsanteTouch.Panel
        '
        Me.gbFormaPulsanteTouch.Panel.Controls.Add(Me.rbShapePredef)
        Me.gbFormaPulsanteTouch.Panel.Controls.Add(Me.rbNessuna)
        Me.gbFormaPulsanteTouch.Panel.Controls.Add(Me.rbShapeSfondo)
        Me.gbFormaPulsanteTouch.Size = New System.Drawing.Size(176, 116)
        Me.gbFormaPulsanteTouch.TabIndex = 7
        Me.gbFormaPulsanteTouch.Text = "Forma del Pulsante"
        Me.gbFormaPulsanteTouch.Values.Heading = "Forma del Pulsante"
        Me.gbFormaPulsanteTouch.Values.Image = CType(resources.GetObject("gbFormaPulsanteTouch.Values.Image"), System.Drawing.Image)
        '
        'rbShapePredef
        '
        Me.rbShapePredef.AutoSize = False
        Me.rbShapePredef.Images.CheckedNormal = CType(resources.GetObject("rbShapePredef.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbShapePredef.Images.CheckedPressed = CType(resources.GetObject("rbShapePredef.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbShapePredef.Images.CheckedTracking = CType(resources.GetObject("rbShapePredef.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbShapePredef.Images.UncheckedNormal = CType(resources.GetObject("rbShapePredef.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbShapePredef.Images.UncheckedPressed = CType(resources.GetObject("rbShapePredef.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbShapePredef.Images.UncheckedTracking = CType(resources.GetObject("rbShapePredef.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbShapePredef.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbShapePredef.Location = New System.Drawing.Point(4, 61)
        Me.rbShapePredef.Name = "rbShapePredef"
        Me.rbShapePredef.Size = New System.Drawing.Size(165, 29)
        Me.rbShapePredef.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbShapePredef.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbShapePredef.TabIndex = 2
        Me.rbShapePredef.Tag = "0"
        Me.rbShapePredef.Values.Text = "Forma Predefinita"
        '
        'rbNessuna
        '
        Me.rbNessuna.AutoSize = False
        Me.rbNessuna.Checked = True
        Me.rbNessuna.Images.CheckedNormal = CType(resources.GetObject("rbNessuna.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbNessuna.Images.CheckedPressed = CType(resources.GetObject("rbNessuna.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbNessuna.Images.CheckedTracking = CType(resources.GetObject("rbNessuna.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbNessuna.Images.UncheckedNormal = CType(resources.GetObject("rbNessuna.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbNessuna.Images.UncheckedPressed = CType(resources.GetObject("rbNessuna.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbNessuna.Images.UncheckedTracking = CType(resources.GetObject("rbNessuna.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbNessuna.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbNessuna.Location = New System.Drawing.Point(4, 3)
        Me.rbNessuna.Name = "rbNessuna"
        Me.rbNessuna.Size = New System.Drawing.Size(165, 29)
        Me.rbNessuna.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbNessuna.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbNessuna.TabIndex = 0
        Me.rbNessuna.Tag = "0"
        Me.rbNessuna.Values.Text = "Nessuna"
        '
        'rbShapeSfondo
        '
        Me.rbShapeSfondo.AutoSize = False
        Me.rbShapeSfondo.Images.CheckedNormal = CType(resources.GetObject("rbShapeSfondo.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbShapeSfondo.Images.CheckedPressed = CType(resources.GetObject("rbShapeSfondo.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbShapeSfondo.Images.CheckedTracking = CType(resources.GetObject("rbShapeSfondo.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbShapeSfondo.Images.UncheckedNormal = CType(resources.GetObject("rbShapeSfondo.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbShapeSfondo.Images.UncheckedPressed = CType(resources.GetObject("rbShapeSfondo.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbShapeSfondo.Images.UncheckedTracking = CType(resources.GetObject("rbShapeSfondo.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbShapeSfondo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbShapeSfondo.Location = New System.Drawing.Point(4, 32)
        Me.rbShapeSfondo.Name = "rbShapeSfondo"
        Me.rbShapeSfondo.Size = New System.Drawing.Size(165, 29)
        Me.rbShapeSfondo.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbShapeSfondo.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbShapeSfondo.TabIndex = 1
        Me.rbShapeSfondo.Tag = "0"
        Me.rbShapeSfondo.Values.Text = "Forma di Sfondo"
        '
        'lblKeyCode
        '
        Me.lblKeyCode.BackColor = System.Drawing.Color.Gold
        Me.lblKeyCode.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeyCode.Location = New System.Drawing.Point(273, 80)
        Me.lblKeyCode.Name = "lblKeyCode"
        Me.lblKeyCode.Size = New System.Drawing.Size(168, 27)
        Me.lblKeyCode.TabIndex = 2
        Me.lblKeyCode.Text = "Key Code = 00000"
        Me.lblKeyCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKeyCode.Visible = False
        '
        'chkPulsanteTrasparente
        '
        Me.chkPulsanteTrasparente.AutoSize = False
        Me.chkPulsanteTrasparente.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkPulsanteTrasparente.Location = New System.Drawing.Point(288, 180)
        Me.chkPulsanteTrasparente.Name = "chkPulsanteTrasparente"
        Me.chkPulsanteTrasparente.Size = New System.Drawing.Size(137, 52)
        Me.chkPulsanteTrasparente.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkPulsanteTrasparente.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkPulsanteTrasparente.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkPulsanteTrasparente.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkPulsanteTrasparente.TabIndex = 5
        Me.chkPulsanteTrasparente.Text = "Pulsante Trasparente"
        Me.chkPulsanteTrasparente.Values.Image = CType(resources.GetObject("chkPulsanteTrasparente.Values.Image"), System.Drawing.Image)
        Me.chkPulsanteTrasparente.Values.Text = "Pulsante Trasparente"
        '
        'chkLed
        '
        Me.chkLed.AutoSize = False
        Me.chkLed.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkLed.Location = New System.Drawing.Point(288, 238)
        Me.chkLed.Name = "chkLed"
        Me.chkLed.Size = New System.Drawing.Size(77, 34)
        Me.chkLed.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkLed.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkLed.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.chkLed.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkLed.TabIndex = 6
        Me.chkLed.Text = "LED"
        Me.chkLed.Values.Image = CType(resources.GetObject("chkLed.Values.Image"), System.Drawing.Image)
        Me.chkLed.Values.Text = "LED"
        '
        'PicTmp
        '
        Me.PicTmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicTmp.Location = New System.Drawing.Point(388, 239)
        Me.PicTmp.Name = "PicTmp"
        Me.PicTmp.Size = New System.Drawing.Size(25, 35)
        Me.PicTmp.TabIndex = 107
        Me.PicTmp.TabStop = False
        Me.PicTmp.Visible = False
        '
        'PictureBox
        '
        Me.PictureBox.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), System.Drawing.Image)
        Me.PictureBox.Location = New System.Drawing.Point(273, 5)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(168, 72)
        Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox.TabIndex = 99
        Me.PictureBox.TabStop = False
        '
        'lblOperando
        '
        Me.lblOperando.BackColor = System.Drawing.SystemColors.Window
        Me.lblOperando.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperando.Location = New System.Drawing.Point(273, 138)
        Me.lblOperando.Name = "lblOperando"
        Me.lblOperando.Size = New System.Drawing.Size(168, 27)
        Me.lblOperando.TabIndex = 4
        Me.lblOperando.Text = "Operando : KEY.17"
        Me.lblOperando.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomePulsante
        '
        Me.lblNomePulsante.BackColor = System.Drawing.SystemColors.Window
        Me.lblNomePulsante.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomePulsante.Location = New System.Drawing.Point(273, 111)
        Me.lblNomePulsante.Name = "lblNomePulsante"
        Me.lblNomePulsante.Size = New System.Drawing.Size(168, 27)
        Me.lblNomePulsante.TabIndex = 3
        Me.lblNomePulsante.Text = "Pulsante : C"
        Me.lblNomePulsante.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxRilasciato
        '
        Me.GroupBoxRilasciato.Location = New System.Drawing.Point(12, 224)
        Me.GroupBoxRilasciato.Name = "GroupBoxRilasciato"
        '
        'GroupBoxRilasciato.Panel
        '
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.txtValoreBitR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.txtPaginaDATAR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.cmbPortaCOMR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.cmbIndPLCR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.lblPortaCOMR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.lblIndPLCR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.cmbMacroR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.lblValoreBitR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.lblPaginaDATAR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.lblMacroR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.cmbComMacPrintR)
        Me.GroupBoxRilasciato.Panel.Controls.Add(Me.btnMacroSegmentR)
        Me.GroupBoxRilasciato.Size = New System.Drawing.Size(252, 181)
        Me.GroupBoxRilasciato.TabIndex = 1
        Me.GroupBoxRilasciato.Text = "Pulsante Rilasciato"
        Me.GroupBoxRilasciato.Values.Heading = "Pulsante Rilasciato"
        Me.GroupBoxRilasciato.Values.Image = CType(resources.GetObject("GroupBoxRilasciato.Values.Image"), System.Drawing.Image)
        '
        'txtValoreBitR
        '
        Me.txtValoreBitR.Location = New System.Drawing.Point(105, 68)
        Me.txtValoreBitR.MaxLength = 5
        Me.txtValoreBitR.Name = "txtValoreBitR"
        Me.txtValoreBitR.Size = New System.Drawing.Size(140, 20)
        Me.txtValoreBitR.TabIndex = 5
        Me.txtValoreBitR.Text = "0"
        Me.txtValoreBitR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPaginaDATAR
        '
        Me.txtPaginaDATAR.Location = New System.Drawing.Point(105, 41)
        Me.txtPaginaDATAR.MaxLength = 5
        Me.txtPaginaDATAR.Name = "txtPaginaDATAR"
        Me.txtPaginaDATAR.Size = New System.Drawing.Size(140, 20)
        Me.txtPaginaDATAR.TabIndex = 3
        Me.txtPaginaDATAR.Text = "0"
        Me.txtPaginaDATAR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbPortaCOMR
        '
        Me.cmbPortaCOMR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortaCOMR.DropDownWidth = 194
        Me.cmbPortaCOMR.Location = New System.Drawing.Point(105, 122)
        Me.cmbPortaCOMR.Name = "cmbPortaCOMR"
        Me.cmbPortaCOMR.Size = New System.Drawing.Size(140, 21)
        Me.cmbPortaCOMR.TabIndex = 9
        '
        'cmbIndPLCR
        '
        Me.cmbIndPLCR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPLCR.DropDownWidth = 194
        Me.cmbIndPLCR.Location = New System.Drawing.Point(105, 95)
        Me.cmbIndPLCR.Name = "cmbIndPLCR"
        Me.cmbIndPLCR.Size = New System.Drawing.Size(140, 21)
        Me.cmbIndPLCR.TabIndex = 7
        '
        'lblPortaCOMR
        '
        Me.lblPortaCOMR.AutoSize = False
        Me.lblPortaCOMR.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPortaCOMR.Location = New System.Drawing.Point(3, 122)
        Me.lblPortaCOMR.Name = "lblPortaCOMR"
        Me.lblPortaCOMR.Size = New System.Drawing.Size(96, 21)
        Me.lblPortaCOMR.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPortaCOMR.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPortaCOMR.TabIndex = 8
        Me.lblPortaCOMR.Values.Text = "Porta COM :"
        '
        'lblIndPLCR
        '
        Me.lblIndPLCR.AutoSize = False
        Me.lblIndPLCR.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblIndPLCR.Location = New System.Drawing.Point(3, 95)
        Me.lblIndPLCR.Name = "lblIndPLCR"
        Me.lblIndPLCR.Size = New System.Drawing.Size(96, 21)
        Me.lblIndPLCR.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndPLCR.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndPLCR.TabIndex = 6
        Me.lblIndPLCR.Values.Text = "Indirizzo PLC :"
        '
        'cmbMacroR
        '
        Me.cmbMacroR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMacroR.DropDownWidth = 194
        Me.cmbMacroR.Location = New System.Drawing.Point(105, 14)
        Me.cmbMacroR.Name = "cmbMacroR"
        Me.cmbMacroR.Size = New System.Drawing.Size(140, 21)
        Me.cmbMacroR.TabIndex = 1
        '
        'lblValoreBitR
        '
        Me.lblValoreBitR.AutoSize = False
        Me.lblValoreBitR.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValoreBitR.Location = New System.Drawing.Point(3, 68)
        Me.lblValoreBitR.Name = "lblValoreBitR"
        Me.lblValoreBitR.Size = New System.Drawing.Size(96, 21)
        Me.lblValoreBitR.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValoreBitR.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValoreBitR.TabIndex = 4
        Me.lblValoreBitR.Values.Text = "Valore :"
        '
        'lblPaginaDATAR
        '
        Me.lblPaginaDATAR.AutoSize = False
        Me.lblPaginaDATAR.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPaginaDATAR.Location = New System.Drawing.Point(3, 41)
        Me.lblPaginaDATAR.Name = "lblPaginaDATAR"
        Me.lblPaginaDATAR.Size = New System.Drawing.Size(96, 21)
        Me.lblPaginaDATAR.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPaginaDATAR.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPaginaDATAR.TabIndex = 2
        Me.lblPaginaDATAR.Values.Text = "DATA :"
        '
        'lblMacroR
        '
        Me.lblMacroR.AutoSize = False
        Me.lblMacroR.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblMacroR.Location = New System.Drawing.Point(3, 14)
        Me.lblMacroR.Name = "lblMacroR"
        Me.lblMacroR.Size = New System.Drawing.Size(96, 21)
        Me.lblMacroR.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMacroR.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMacroR.TabIndex = 0
        Me.lblMacroR.Values.Text = "Macro :"
        '
        'cmbComMacPrintR
        '
        Me.cmbComMacPrintR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComMacPrintR.DropDownWidth = 194
        Me.cmbComMacPrintR.Location = New System.Drawing.Point(105, 41)
        Me.cmbComMacPrintR.Name = "cmbComMacPrintR"
        Me.cmbComMacPrintR.Size = New System.Drawing.Size(140, 21)
        Me.cmbComMacPrintR.TabIndex = 7
        '
        'btnMacroSegmentR
        '
        Me.btnMacroSegmentR.Location = New System.Drawing.Point(3, 41)
        Me.btnMacroSegmentR.Name = "btnMacroSegmentR"
        Me.btnMacroSegmentR.Size = New System.Drawing.Size(242, 48)
        Me.btnMacroSegmentR.TabIndex = 2
        Me.btnMacroSegmentR.Values.Text = "Impostazioni Macro SEGMENT"
        Me.btnMacroSegmentR.Visible = False
        '
        'btnShapeKey
        '
        Me.btnShapeKey.Location = New System.Drawing.Point(461, 422)
        Me.btnShapeKey.Name = "btnShapeKey"
        Me.btnShapeKey.Size = New System.Drawing.Size(238, 44)
        Me.btnShapeKey.TabIndex = 9
        Me.btnShapeKey.Values.Image = CType(resources.GetObject("btnShapeKey.Values.Image"), System.Drawing.Image)
        Me.btnShapeKey.Values.Text = "Scegli la Forma del Pulsante"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(810, 422)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 11
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(710, 422)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'GroupBoxPremuto
        '
        Me.GroupBoxPremuto.Location = New System.Drawing.Point(12, 10)
        Me.GroupBoxPremuto.Name = "GroupBoxPremuto"
        '
        'GroupBoxPremuto.Panel
        '
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.txtValoreBitP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.cmbPortaCOMP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.cmbIndPLCP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.lblPortaCOMP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.lblIndPLCP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.cmbMacroP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.lblValoreBitP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.lblPaginaDATAP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.lblMacroP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.txtPaginaDATAP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.cmbComMacPrintP)
        Me.GroupBoxPremuto.Panel.Controls.Add(Me.btnMacroSegmentP)
        Me.GroupBoxPremuto.Size = New System.Drawing.Size(252, 181)
        Me.GroupBoxPremuto.TabIndex = 0
        Me.GroupBoxPremuto.Text = "Pulsante Premuto"
        Me.GroupBoxPremuto.Values.Heading = "Pulsante Premuto"
        Me.GroupBoxPremuto.Values.Image = CType(resources.GetObject("GroupBoxPremuto.Values.Image"), System.Drawing.Image)
        '
        'txtValoreBitP
        '
        Me.txtValoreBitP.Location = New System.Drawing.Point(105, 68)
        Me.txtValoreBitP.MaxLength = 5
        Me.txtValoreBitP.Name = "txtValoreBitP"
        Me.txtValoreBitP.Size = New System.Drawing.Size(140, 20)
        Me.txtValoreBitP.TabIndex = 5
        Me.txtValoreBitP.Text = "0"
        Me.txtValoreBitP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbPortaCOMP
        '
        Me.cmbPortaCOMP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortaCOMP.DropDownWidth = 194
        Me.cmbPortaCOMP.Location = New System.Drawing.Point(105, 122)
        Me.cmbPortaCOMP.Name = "cmbPortaCOMP"
        Me.cmbPortaCOMP.Size = New System.Drawing.Size(140, 21)
        Me.cmbPortaCOMP.TabIndex = 9
        '
        'cmbIndPLCP
        '
        Me.cmbIndPLCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPLCP.DropDownWidth = 194
        Me.cmbIndPLCP.Location = New System.Drawing.Point(105, 95)
        Me.cmbIndPLCP.Name = "cmbIndPLCP"
        Me.cmbIndPLCP.Size = New System.Drawing.Size(140, 21)
        Me.cmbIndPLCP.TabIndex = 7
        '
        'lblPortaCOMP
        '
        Me.lblPortaCOMP.AutoSize = False
        Me.lblPortaCOMP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPortaCOMP.Location = New System.Drawing.Point(3, 122)
        Me.lblPortaCOMP.Name = "lblPortaCOMP"
        Me.lblPortaCOMP.Size = New System.Drawing.Size(96, 21)
        Me.lblPortaCOMP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPortaCOMP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPortaCOMP.TabIndex = 8
        Me.lblPortaCOMP.Values.Text = "Porta COM :"
        '
        'lblIndPLCP
        '
        Me.lblIndPLCP.AutoSize = False
        Me.lblIndPLCP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblIndPLCP.Location = New System.Drawing.Point(3, 95)
        Me.lblIndPLCP.Name = "lblIndPLCP"
        Me.lblIndPLCP.Size = New System.Drawing.Size(96, 21)
        Me.lblIndPLCP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndPLCP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndPLCP.TabIndex = 6
        Me.lblIndPLCP.Values.Text = "Indirizzo PLC :"
        '
        'cmbMacroP
        '
        Me.cmbMacroP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMacroP.DropDownWidth = 194
        Me.cmbMacroP.Location = New System.Drawing.Point(105, 14)
        Me.cmbMacroP.Name = "cmbMacroP"
        Me.cmbMacroP.Size = New System.Drawing.Size(140, 21)
        Me.cmbMacroP.TabIndex = 1
        '
        'lblValoreBitP
        '
        Me.lblValoreBitP.AutoSize = False
        Me.lblValoreBitP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValoreBitP.Location = New System.Drawing.Point(3, 68)
        Me.lblValoreBitP.Name = "lblValoreBitP"
        Me.lblValoreBitP.Size = New System.Drawing.Size(96, 21)
        Me.lblValoreBitP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValoreBitP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValoreBitP.TabIndex = 4
        Me.lblValoreBitP.Values.Text = "Valore :"
        '
        'lblPaginaDATAP
        '
        Me.lblPaginaDATAP.AutoSize = False
        Me.lblPaginaDATAP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPaginaDATAP.Location = New System.Drawing.Point(3, 41)
        Me.lblPaginaDATAP.Name = "lblPaginaDATAP"
        Me.lblPaginaDATAP.Size = New System.Drawing.Size(96, 21)
        Me.lblPaginaDATAP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPaginaDATAP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPaginaDATAP.TabIndex = 2
        Me.lblPaginaDATAP.Values.Text = "DATA :"
        '
        'lblMacroP
        '
        Me.lblMacroP.AutoSize = False
        Me.lblMacroP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblMacroP.Location = New System.Drawing.Point(3, 14)
        Me.lblMacroP.Name = "lblMacroP"
        Me.lblMacroP.Size = New System.Drawing.Size(96, 21)
        Me.lblMacroP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMacroP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMacroP.TabIndex = 0
        Me.lblMacroP.Values.Text = "Macro :"
        '
        'txtPaginaDATAP
        '
        Me.txtPaginaDATAP.Location = New System.Drawing.Point(105, 41)
        Me.txtPaginaDATAP.MaxLength = 5
        Me.txtPaginaDATAP.Name = "txtPaginaDATAP"
        Me.txtPaginaDATAP.Size = New System.Drawing.Size(140, 20)
        Me.txtPaginaDATAP.TabIndex = 3
        Me.txtPaginaDATAP.Text = "0"
        Me.txtPaginaDATAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbComMacPrintP
        '
        Me.cmbComMacPrintP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComMacPrintP.DropDownWidth = 194
        Me.cmbComMacPrintP.Location = New System.Drawing.Point(105, 41)
        Me.cmbComMacPrintP.Name = "cmbComMacPrintP"
        Me.cmbComMacPrintP.Size = New System.Drawing.Size(140, 21)
        Me.cmbComMacPrintP.TabIndex = 8
        '
        'btnMacroSegmentP
        '
        Me.btnMacroSegmentP.Location = New System.Drawing.Point(3, 41)
        Me.btnMacroSegmentP.Name = "btnMacroSegmentP"
        Me.btnMacroSegmentP.Size = New System.Drawing.Size(242, 48)
        Me.btnMacroSegmentP.TabIndex = 2
        Me.btnMacroSegmentP.Values.Text = "Impostazioni Macro SEGMENT"
        Me.btnMacroSegmentP.Visible = False
        '
        'gbImpostazioniGrafiche
        '
        Me.gbImpostazioniGrafiche.Location = New System.Drawing.Point(452, 10)
        Me.gbImpostazioniGrafiche.Name = "gbImpostazioniGrafiche"
        '
        'gbImpostazioniGrafiche.Panel
        '
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.GroupBoxColore)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.GroupBoxSpessore)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.lblPosition)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.Panel65536Colori)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.lblHelp)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.gbFormePredefinite)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.rbPulsanteTesto)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.rbPulsanteImmagine)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.PanelKey)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.gbStrumentiTesto)
        Me.gbImpostazioniGrafiche.Panel.Controls.Add(Me.gbStrumentiImmagine)
        Me.gbImpostazioniGrafiche.Size = New System.Drawing.Size(461, 406)
        Me.gbImpostazioniGrafiche.TabIndex = 8
        Me.gbImpostazioniGrafiche.Text = "Impostazioni Grafiche"
        Me.gbImpostazioniGrafiche.Values.Heading = "Impostazioni Grafiche"
        Me.gbImpostazioniGrafiche.Values.Image = CType(resources.GetObject("gbImpostazioniGrafiche.Values.Image"), System.Drawing.Image)
        '
        'GroupBoxSpessore
        '
        Me.GroupBoxSpessore.CaptionOverlap = 0.0R
        Me.GroupBoxSpessore.Location = New System.Drawing.Point(256, 129)
        Me.GroupBoxSpessore.Name = "GroupBoxSpessore"
        '
        'GroupBoxSpessore.Panel
        '
        Me.GroupBoxSpessore.Panel.Controls.Add(Me.lblUdmSpessore)
        Me.GroupBoxSpessore.Panel.Controls.Add(Me.lblSpessore)
        Me.GroupBoxSpessore.Panel.Controls.Add(Me.txtSpessore)
        Me.GroupBoxSpessore.Size = New System.Drawing.Size(198, 35)
        Me.GroupBoxSpessore.TabIndex = 6
        Me.GroupBoxSpessore.Values.Heading = ""
        '
        'lblUdmSpessore
        '
        Me.lblUdmSpessore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblUdmSpessore.Location = New System.Drawing.Point(154, 4)
        Me.lblUdmSpessore.Name = "lblUdmSpessore"
        Me.lblUdmSpessore.Size = New System.Drawing.Size(36, 20)
        Me.lblUdmSpessore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUdmSpessore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdmSpessore.TabIndex = 2
        Me.lblUdmSpessore.Values.Text = "pixel"
        '
        'lblSpessore
        '
        Me.lblSpessore.AutoSize = False
        Me.lblSpessore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSpessore.Location = New System.Drawing.Point(5, 4)
        Me.lblSpessore.Name = "lblSpessore"
        Me.lblSpessore.Size = New System.Drawing.Size(100, 21)
        Me.lblSpessore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSpessore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSpessore.TabIndex = 0
        Me.lblSpessore.Values.Text = "Spessore BOX :"
        '
        'txtSpessore
        '
        Me.txtSpessore.Location = New System.Drawing.Point(105, 4)
        Me.txtSpessore.MaxLength = 5
        Me.txtSpessore.Name = "txtSpessore"
        Me.txtSpessore.Size = New System.Drawing.Size(49, 20)
        Me.txtSpessore.TabIndex = 1
        Me.txtSpessore.Text = "0"
        Me.txtSpessore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPosition
        '
        Me.lblPosition.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblPosition.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosition.ForeColor = System.Drawing.Color.White
        Me.lblPosition.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPosition.Location = New System.Drawing.Point(261, 0)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(189, 20)
        Me.lblPosition.TabIndex = 4
        Me.lblPosition.Text = "X = ... ; Y = ..."
        Me.lblPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel65536Colori
        '
        Me.Panel65536Colori.Controls.Add(Me.rbPulsanteTesto65536Colori)
        Me.Panel65536Colori.Controls.Add(Me.lblPanel65536Colori)
        Me.Panel65536Colori.Controls.Add(Me.rbPulsanteImmagine65536Colori)
        Me.Panel65536Colori.Location = New System.Drawing.Point(3, 184)
        Me.Panel65536Colori.Name = "Panel65536Colori"
        Me.Panel65536Colori.Size = New System.Drawing.Size(247, 58)
        Me.Panel65536Colori.TabIndex = 159
        '
        'rbPulsanteTesto65536Colori
        '
        Me.rbPulsanteTesto65536Colori.AutoSize = False
        Me.rbPulsanteTesto65536Colori.Checked = True
        Me.rbPulsanteTesto65536Colori.Images.CheckedNormal = CType(resources.GetObject("rbPulsanteTesto65536Colori.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbPulsanteTesto65536Colori.Images.CheckedPressed = CType(resources.GetObject("rbPulsanteTesto65536Colori.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbPulsanteTesto65536Colori.Images.CheckedTracking = CType(resources.GetObject("rbPulsanteTesto65536Colori.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbPulsanteTesto65536Colori.Images.UncheckedNormal = CType(resources.GetObject("rbPulsanteTesto65536Colori.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbPulsanteTesto65536Colori.Images.UncheckedPressed = CType(resources.GetObject("rbPulsanteTesto65536Colori.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbPulsanteTesto65536Colori.Images.UncheckedTracking = CType(resources.GetObject("rbPulsanteTesto65536Colori.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbPulsanteTesto65536Colori.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbPulsanteTesto65536Colori.Location = New System.Drawing.Point(3, 23)
        Me.rbPulsanteTesto65536Colori.Name = "rbPulsanteTesto65536Colori"
        Me.rbPulsanteTesto65536Colori.Size = New System.Drawing.Size(112, 29)
        Me.rbPulsanteTesto65536Colori.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbPulsanteTesto65536Colori.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbPulsanteTesto65536Colori.TabIndex = 1
        Me.rbPulsanteTesto65536Colori.Tag = "0"
        Me.rbPulsanteTesto65536Colori.Values.Image = CType(resources.GetObject("rbPulsanteTesto65536Colori.Values.Image"), System.Drawing.Image)
        Me.rbPulsanteTesto65536Colori.Values.Text = "Testi"
        '
        'lblPanel65536Colori
        '
        Me.lblPanel65536Colori.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblPanel65536Colori.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPanel65536Colori.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPanel65536Colori.ForeColor = System.Drawing.Color.Black
        Me.lblPanel65536Colori.Image = CType(resources.GetObject("lblPanel65536Colori.Image"), System.Drawing.Image)
        Me.lblPanel65536Colori.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPanel65536Colori.Location = New System.Drawing.Point(0, 0)
        Me.lblPanel65536Colori.Name = "lblPanel65536Colori"
        Me.lblPanel65536Colori.Size = New System.Drawing.Size(247, 20)
        Me.lblPanel65536Colori.TabIndex = 0
        Me.lblPanel65536Colori.Text = "Interno del Pulsante"
        Me.lblPanel65536Colori.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbPulsanteImmagine65536Colori
        '
        Me.rbPulsanteImmagine65536Colori.AutoSize = False
        Me.rbPulsanteImmagine65536Colori.Images.CheckedNormal = CType(resources.GetObject("rbPulsanteImmagine65536Colori.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbPulsanteImmagine65536Colori.Images.CheckedPressed = CType(resources.GetObject("rbPulsanteImmagine65536Colori.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbPulsanteImmagine65536Colori.Images.CheckedTracking = CType(resources.GetObject("rbPulsanteImmagine65536Colori.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbPulsanteImmagine65536Colori.Images.UncheckedNormal = CType(resources.GetObject("rbPulsanteImmagine65536Colori.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbPulsanteImmagine65536Colori.Images.UncheckedPressed = CType(resources.GetObject("rbPulsanteImmagine65536Colori.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbPulsanteImmagine65536Colori.Images.UncheckedTracking = CType(resources.GetObject("rbPulsanteImmagine65536Colori.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbPulsanteImmagine65536Colori.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbPulsanteImmagine65536Colori.Location = New System.Drawing.Point(130, 23)
        Me.rbPulsanteImmagine65536Colori.Name = "rbPulsanteImmagine65536Colori"
        Me.rbPulsanteImmagine65536Colori.Size = New System.Drawing.Size(112, 29)
        Me.rbPulsanteImmagine65536Colori.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbPulsanteImmagine65536Colori.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbPulsanteImmagine65536Colori.TabIndex = 2
        Me.rbPulsanteImmagine65536Colori.Tag = "1"
        Me.rbPulsanteImmagine65536Colori.Values.Image = CType(resources.GetObject("rbPulsanteImmagine65536Colori.Values.Image"), System.Drawing.Image)
        Me.rbPulsanteImmagine65536Colori.Values.Text = "Immagini"
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblHelp.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Black
        Me.lblHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelp.Location = New System.Drawing.Point(3, 161)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(247, 20)
        Me.lblHelp.TabIndex = 1
        Me.lblHelp.Text = "Immagine visualizzata con lo Zoom : 100 % !"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHelp.Visible = False
        '
        'gbFormePredefinite
        '
        Me.gbFormePredefinite.Location = New System.Drawing.Point(3, 257)
        Me.gbFormePredefinite.Name = "gbFormePredefinite"
        '
        'gbFormePredefinite.Panel
        '
        Me.gbFormePredefinite.Panel.Controls.Add(Me.rbRecta)
        Me.gbFormePredefinite.Panel.Controls.Add(Me.rbWinkey)
        Me.gbFormePredefinite.Panel.Controls.Add(Me.rbRoundKey)
        Me.gbFormePredefinite.Panel.Controls.Add(Me.rbRoundRecta)
        Me.gbFormePredefinite.Size = New System.Drawing.Size(247, 116)
        Me.gbFormePredefinite.TabIndex = 3
        Me.gbFormePredefinite.Text = "Forme Predefinite"
        Me.gbFormePredefinite.Values.Heading = "Forme Predefinite"
        Me.gbFormePredefinite.Values.Image = CType(resources.GetObject("gbFormePredefinite.Values.Image"), System.Drawing.Image)
        '
        'rbRecta
        '
        Me.rbRecta.Location = New System.Drawing.Point(2, 48)
        Me.rbRecta.Name = "rbRecta"
        Me.rbRecta.Size = New System.Drawing.Size(106, 41)
        Me.rbRecta.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRecta.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRecta.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRecta.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRecta.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRecta.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRecta.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRecta.TabIndex = 2
        Me.rbRecta.Values.Image = CType(resources.GetObject("rbRecta.Values.Image"), System.Drawing.Image)
        Me.rbRecta.Values.Text = "Recta"
        '
        'rbWinkey
        '
        Me.rbWinkey.Checked = True
        Me.rbWinkey.Location = New System.Drawing.Point(2, 4)
        Me.rbWinkey.Name = "rbWinkey"
        Me.rbWinkey.Size = New System.Drawing.Size(106, 41)
        Me.rbWinkey.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbWinkey.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWinkey.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbWinkey.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWinkey.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbWinkey.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbWinkey.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWinkey.TabIndex = 0
        Me.rbWinkey.Values.Image = CType(resources.GetObject("rbWinkey.Values.Image"), System.Drawing.Image)
        Me.rbWinkey.Values.Text = "WinKey"
        '
        'rbRoundKey
        '
        Me.rbRoundKey.Location = New System.Drawing.Point(109, 4)
        Me.rbRoundKey.Name = "rbRoundKey"
        Me.rbRoundKey.Size = New System.Drawing.Size(131, 41)
        Me.rbRoundKey.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRoundKey.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundKey.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRoundKey.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundKey.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRoundKey.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRoundKey.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundKey.TabIndex = 1
        Me.rbRoundKey.Values.Image = CType(resources.GetObject("rbRoundKey.Values.Image"), System.Drawing.Image)
        Me.rbRoundKey.Values.Text = "RoundKey"
        '
        'rbRoundRecta
        '
        Me.rbRoundRecta.Location = New System.Drawing.Point(109, 48)
        Me.rbRoundRecta.Name = "rbRoundRecta"
        Me.rbRoundRecta.Size = New System.Drawing.Size(131, 41)
        Me.rbRoundRecta.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRoundRecta.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundRecta.StateCommon.Content.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRoundRecta.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundRecta.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.rbRoundRecta.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.rbRoundRecta.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRoundRecta.TabIndex = 3
        Me.rbRoundRecta.Values.Image = CType(resources.GetObject("rbRoundRecta.Values.Image"), System.Drawing.Image)
        Me.rbRoundRecta.Values.Text = "Round Recta"
        '
        'rbPulsanteTesto
        '
        Me.rbPulsanteTesto.AutoSize = False
        Me.rbPulsanteTesto.Checked = True
        Me.rbPulsanteTesto.Images.CheckedNormal = CType(resources.GetObject("rbPulsanteTesto.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbPulsanteTesto.Images.CheckedPressed = CType(resources.GetObject("rbPulsanteTesto.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbPulsanteTesto.Images.CheckedTracking = CType(resources.GetObject("rbPulsanteTesto.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbPulsanteTesto.Images.UncheckedNormal = CType(resources.GetObject("rbPulsanteTesto.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbPulsanteTesto.Images.UncheckedPressed = CType(resources.GetObject("rbPulsanteTesto.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbPulsanteTesto.Images.UncheckedTracking = CType(resources.GetObject("rbPulsanteTesto.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbPulsanteTesto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbPulsanteTesto.Location = New System.Drawing.Point(42, 184)
        Me.rbPulsanteTesto.Name = "rbPulsanteTesto"
        Me.rbPulsanteTesto.Size = New System.Drawing.Size(178, 29)
        Me.rbPulsanteTesto.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbPulsanteTesto.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbPulsanteTesto.TabIndex = 8
        Me.rbPulsanteTesto.Tag = "0"
        Me.rbPulsanteTesto.Values.Image = CType(resources.GetObject("rbPulsanteTesto.Values.Image"), System.Drawing.Image)
        Me.rbPulsanteTesto.Values.Text = "Pulsante : Testo"
        '
        'rbPulsanteImmagine
        '
        Me.rbPulsanteImmagine.AutoSize = False
        Me.rbPulsanteImmagine.Images.CheckedNormal = CType(resources.GetObject("rbPulsanteImmagine.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbPulsanteImmagine.Images.CheckedPressed = CType(resources.GetObject("rbPulsanteImmagine.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbPulsanteImmagine.Images.CheckedTracking = CType(resources.GetObject("rbPulsanteImmagine.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbPulsanteImmagine.Images.UncheckedNormal = CType(resources.GetObject("rbPulsanteImmagine.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbPulsanteImmagine.Images.UncheckedPressed = CType(resources.GetObject("rbPulsanteImmagine.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbPulsanteImmagine.Images.UncheckedTracking = CType(resources.GetObject("rbPulsanteImmagine.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbPulsanteImmagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbPulsanteImmagine.Location = New System.Drawing.Point(42, 213)
        Me.rbPulsanteImmagine.Name = "rbPulsanteImmagine"
        Me.rbPulsanteImmagine.Size = New System.Drawing.Size(178, 29)
        Me.rbPulsanteImmagine.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbPulsanteImmagine.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbPulsanteImmagine.TabIndex = 2
        Me.rbPulsanteImmagine.Tag = "1"
        Me.rbPulsanteImmagine.Values.Image = CType(resources.GetObject("rbPulsanteImmagine.Values.Image"), System.Drawing.Image)
        Me.rbPulsanteImmagine.Values.Text = "Pulsante : Immagine"
        '
        'GroupBoxColore
        '
        Me.GroupBoxColore.Location = New System.Drawing.Point(256, 23)
        Me.GroupBoxColore.Name = "GroupBoxColore"
        '
        'GroupBoxColore.Panel
        '
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblBorderColor)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblColoreBordo)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblColore)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblSfondo)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblForeColor)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblBackColor)
        Me.GroupBoxColore.Size = New System.Drawing.Size(198, 105)
        Me.GroupBoxColore.TabIndex = 5
        Me.GroupBoxColore.Text = "Gestione Colori"
        Me.GroupBoxColore.Values.Heading = "Gestione Colori"
        Me.GroupBoxColore.Values.Image = CType(resources.GetObject("GroupBoxColore.Values.Image"), System.Drawing.Image)
        '
        'lblBorderColor
        '
        Me.lblBorderColor.BackColor = System.Drawing.Color.Red
        Me.lblBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBorderColor.Location = New System.Drawing.Point(142, 57)
        Me.lblBorderColor.Name = "lblBorderColor"
        Me.lblBorderColor.Size = New System.Drawing.Size(40, 21)
        Me.lblBorderColor.TabIndex = 5
        Me.lblBorderColor.Visible = False
        '
        'lblColoreBordo
        '
        Me.lblColoreBordo.AutoSize = False
        Me.lblColoreBordo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblColoreBordo.Location = New System.Drawing.Point(13, 57)
        Me.lblColoreBordo.Name = "lblColoreBordo"
        Me.lblColoreBordo.Size = New System.Drawing.Size(123, 21)
        Me.lblColoreBordo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblColoreBordo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColoreBordo.TabIndex = 4
        Me.lblColoreBordo.Values.Text = "Colore BOX :"
        Me.lblColoreBordo.Visible = False
        '
        'lblColore
        '
        Me.lblColore.AutoSize = False
        Me.lblColore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblColore.Location = New System.Drawing.Point(13, 3)
        Me.lblColore.Name = "lblColore"
        Me.lblColore.Size = New System.Drawing.Size(123, 21)
        Me.lblColore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblColore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColore.TabIndex = 0
        Me.lblColore.Values.Text = "Colore Principale :"
        '
        'lblSfondo
        '
        Me.lblSfondo.AutoSize = False
        Me.lblSfondo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSfondo.Location = New System.Drawing.Point(13, 30)
        Me.lblSfondo.Name = "lblSfondo"
        Me.lblSfondo.Size = New System.Drawing.Size(123, 21)
        Me.lblSfondo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSfondo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSfondo.TabIndex = 2
        Me.lblSfondo.Values.Text = "Colore Sfondo :"
        '
        'lblForeColor
        '
        Me.lblForeColor.BackColor = System.Drawing.Color.Black
        Me.lblForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForeColor.Location = New System.Drawing.Point(142, 3)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(40, 21)
        Me.lblForeColor.TabIndex = 1
        '
        'lblBackColor
        '
        Me.lblBackColor.BackColor = System.Drawing.Color.White
        Me.lblBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackColor.Location = New System.Drawing.Point(142, 30)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(40, 21)
        Me.lblBackColor.TabIndex = 3
        '
        'PanelKey
        '
        Me.PanelKey.Controls.Add(Me.PicImmagineP)
        Me.PanelKey.Controls.Add(Me.PicImmagineR)
        Me.PanelKey.Controls.Add(Me.HScrollBarKey)
        Me.PanelKey.Controls.Add(Me.VScrollBarKey)
        Me.PanelKey.Controls.Add(Me.PicTesto)
        Me.PanelKey.Location = New System.Drawing.Point(3, 3)
        Me.PanelKey.Name = "PanelKey"
        Me.PanelKey.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelKey.Size = New System.Drawing.Size(247, 158)
        Me.PanelKey.TabIndex = 0
        '
        'PicImmagineP
        '
        Me.PicImmagineP.BackColor = System.Drawing.Color.Gainsboro
        Me.PicImmagineP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicImmagineP.Location = New System.Drawing.Point(0, 0)
        Me.PicImmagineP.Name = "PicImmagineP"
        Me.PicImmagineP.Size = New System.Drawing.Size(141, 113)
        Me.PicImmagineP.TabIndex = 219
        Me.PicImmagineP.TabStop = False
        '
        'PicImmagineR
        '
        Me.PicImmagineR.BackColor = System.Drawing.Color.Gainsboro
        Me.PicImmagineR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicImmagineR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicImmagineR.Location = New System.Drawing.Point(0, 0)
        Me.PicImmagineR.Name = "PicImmagineR"
        Me.PicImmagineR.Size = New System.Drawing.Size(141, 113)
        Me.PicImmagineR.TabIndex = 220
        Me.PicImmagineR.TabStop = False
        '
        'HScrollBarKey
        '
        Me.HScrollBarKey.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBarKey.Location = New System.Drawing.Point(0, 145)
        Me.HScrollBarKey.Name = "HScrollBarKey"
        Me.HScrollBarKey.Size = New System.Drawing.Size(230, 13)
        Me.HScrollBarKey.TabIndex = 0
        '
        'VScrollBarKey
        '
        Me.VScrollBarKey.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBarKey.Location = New System.Drawing.Point(230, 0)
        Me.VScrollBarKey.Name = "VScrollBarKey"
        Me.VScrollBarKey.Size = New System.Drawing.Size(17, 158)
        Me.VScrollBarKey.TabIndex = 1
        '
        'PicTesto
        '
        Me.PicTesto.BackColor = System.Drawing.Color.Gainsboro
        Me.PicTesto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicTesto.Location = New System.Drawing.Point(0, 0)
        Me.PicTesto.Name = "PicTesto"
        Me.PicTesto.Size = New System.Drawing.Size(141, 113)
        Me.PicTesto.TabIndex = 216
        Me.PicTesto.TabStop = False
        '
        'gbStrumentiTesto
        '
        Me.gbStrumentiTesto.Location = New System.Drawing.Point(256, 170)
        Me.gbStrumentiTesto.Name = "gbStrumentiTesto"
        '
        'gbStrumentiTesto.Panel
        '
        Me.gbStrumentiTesto.Panel.Controls.Add(Me.btnTaglia)
        Me.gbStrumentiTesto.Panel.Controls.Add(Me.rbImmagine)
        Me.gbStrumentiTesto.Panel.Controls.Add(Me.btnIncolla)
        Me.gbStrumentiTesto.Panel.Controls.Add(Me.btnCopia)
        Me.gbStrumentiTesto.Panel.Controls.Add(Me.rbCursore)
        Me.gbStrumentiTesto.Panel.Controls.Add(Me.rbTesto)
        Me.gbStrumentiTesto.Panel.Controls.Add(Me.rbCancella)
        Me.gbStrumentiTesto.Size = New System.Drawing.Size(198, 203)
        Me.gbStrumentiTesto.TabIndex = 7
        Me.gbStrumentiTesto.Text = "Strumenti Testo"
        Me.gbStrumentiTesto.Values.Heading = "Strumenti Testo"
        Me.gbStrumentiTesto.Values.Image = CType(resources.GetObject("gbStrumentiTesto.Values.Image"), System.Drawing.Image)
        '
        'btnTaglia
        '
        Me.btnTaglia.Location = New System.Drawing.Point(127, 119)
        Me.btnTaglia.Name = "btnTaglia"
        Me.btnTaglia.Size = New System.Drawing.Size(63, 43)
        Me.btnTaglia.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTaglia.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTaglia.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTaglia.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnTaglia.TabIndex = 5
        Me.btnTaglia.Values.Image = CType(resources.GetObject("btnTaglia.Values.Image"), System.Drawing.Image)
        Me.btnTaglia.Values.Text = "Taglia"
        '
        'rbImmagine
        '
        Me.rbImmagine.AutoSize = False
        Me.rbImmagine.Images.CheckedNormal = CType(resources.GetObject("rbImmagine.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbImmagine.Images.CheckedPressed = CType(resources.GetObject("rbImmagine.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbImmagine.Images.CheckedTracking = CType(resources.GetObject("rbImmagine.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbImmagine.Images.UncheckedNormal = CType(resources.GetObject("rbImmagine.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbImmagine.Images.UncheckedPressed = CType(resources.GetObject("rbImmagine.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbImmagine.Images.UncheckedTracking = CType(resources.GetObject("rbImmagine.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbImmagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbImmagine.Location = New System.Drawing.Point(4, 130)
        Me.rbImmagine.Name = "rbImmagine"
        Me.rbImmagine.Size = New System.Drawing.Size(115, 29)
        Me.rbImmagine.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbImmagine.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbImmagine.TabIndex = 4
        Me.rbImmagine.Tag = "12"
        Me.rbImmagine.Values.Image = CType(resources.GetObject("rbImmagine.Values.Image"), System.Drawing.Image)
        Me.rbImmagine.Values.Text = "Immagine"
        '
        'btnIncolla
        '
        Me.btnIncolla.Location = New System.Drawing.Point(127, 68)
        Me.btnIncolla.Name = "btnIncolla"
        Me.btnIncolla.Size = New System.Drawing.Size(63, 43)
        Me.btnIncolla.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnIncolla.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnIncolla.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnIncolla.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnIncolla.TabIndex = 3
        Me.btnIncolla.Values.Image = CType(resources.GetObject("btnIncolla.Values.Image"), System.Drawing.Image)
        Me.btnIncolla.Values.Text = "Incolla"
        '
        'btnCopia
        '
        Me.btnCopia.Location = New System.Drawing.Point(127, 17)
        Me.btnCopia.Name = "btnCopia"
        Me.btnCopia.Size = New System.Drawing.Size(63, 43)
        Me.btnCopia.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCopia.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCopia.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCopia.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCopia.TabIndex = 1
        Me.btnCopia.Values.Image = CType(resources.GetObject("btnCopia.Values.Image"), System.Drawing.Image)
        Me.btnCopia.Values.Text = "Copia"
        '
        'rbCursore
        '
        Me.rbCursore.AutoSize = False
        Me.rbCursore.Checked = True
        Me.rbCursore.Images.CheckedNormal = CType(resources.GetObject("rbCursore.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbCursore.Images.CheckedPressed = CType(resources.GetObject("rbCursore.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbCursore.Images.CheckedTracking = CType(resources.GetObject("rbCursore.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbCursore.Images.UncheckedNormal = CType(resources.GetObject("rbCursore.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbCursore.Images.UncheckedPressed = CType(resources.GetObject("rbCursore.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbCursore.Images.UncheckedTracking = CType(resources.GetObject("rbCursore.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbCursore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbCursore.Location = New System.Drawing.Point(4, 19)
        Me.rbCursore.Name = "rbCursore"
        Me.rbCursore.Size = New System.Drawing.Size(115, 29)
        Me.rbCursore.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbCursore.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbCursore.TabIndex = 0
        Me.rbCursore.Tag = "0"
        Me.rbCursore.Values.Image = CType(resources.GetObject("rbCursore.Values.Image"), System.Drawing.Image)
        Me.rbCursore.Values.Text = "Cursore"
        '
        'rbTesto
        '
        Me.rbTesto.AutoSize = False
        Me.rbTesto.Images.CheckedNormal = CType(resources.GetObject("rbTesto.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbTesto.Images.CheckedPressed = CType(resources.GetObject("rbTesto.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbTesto.Images.CheckedTracking = CType(resources.GetObject("rbTesto.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbTesto.Images.UncheckedNormal = CType(resources.GetObject("rbTesto.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbTesto.Images.UncheckedPressed = CType(resources.GetObject("rbTesto.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbTesto.Images.UncheckedTracking = CType(resources.GetObject("rbTesto.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbTesto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTesto.Location = New System.Drawing.Point(4, 93)
        Me.rbTesto.Name = "rbTesto"
        Me.rbTesto.Size = New System.Drawing.Size(115, 29)
        Me.rbTesto.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbTesto.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbTesto.TabIndex = 4
        Me.rbTesto.Tag = "2"
        Me.rbTesto.Values.Image = CType(resources.GetObject("rbTesto.Values.Image"), System.Drawing.Image)
        Me.rbTesto.Values.Text = "Testo"
        '
        'rbCancella
        '
        Me.rbCancella.AutoSize = False
        Me.rbCancella.Images.CheckedNormal = CType(resources.GetObject("rbCancella.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbCancella.Images.CheckedPressed = CType(resources.GetObject("rbCancella.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbCancella.Images.CheckedTracking = CType(resources.GetObject("rbCancella.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbCancella.Images.UncheckedNormal = CType(resources.GetObject("rbCancella.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbCancella.Images.UncheckedPressed = CType(resources.GetObject("rbCancella.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbCancella.Images.UncheckedTracking = CType(resources.GetObject("rbCancella.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbCancella.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbCancella.Location = New System.Drawing.Point(4, 56)
        Me.rbCancella.Name = "rbCancella"
        Me.rbCancella.Size = New System.Drawing.Size(115, 29)
        Me.rbCancella.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbCancella.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbCancella.TabIndex = 2
        Me.rbCancella.Tag = "1"
        Me.rbCancella.Values.Image = CType(resources.GetObject("rbCancella.Values.Image"), System.Drawing.Image)
        Me.rbCancella.Values.Text = "Cancella"
        '
        'gbStrumentiImmagine
        '
        Me.gbStrumentiImmagine.Location = New System.Drawing.Point(256, 170)
        Me.gbStrumentiImmagine.Name = "gbStrumentiImmagine"
        '
        'gbStrumentiImmagine.Panel
        '
        Me.gbStrumentiImmagine.Panel.Controls.Add(Me.btnEstraiImmagine)
        Me.gbStrumentiImmagine.Panel.Controls.Add(Me.btnCancellaImmagine)
        Me.gbStrumentiImmagine.Panel.Controls.Add(Me.btnCaricaImmagine)
        Me.gbStrumentiImmagine.Panel.Controls.Add(Me.cmbImmaginePR)
        Me.gbStrumentiImmagine.Size = New System.Drawing.Size(198, 203)
        Me.gbStrumentiImmagine.TabIndex = 7
        Me.gbStrumentiImmagine.Text = "Strumenti Immagine"
        Me.gbStrumentiImmagine.Values.Heading = "Strumenti Immagine"
        Me.gbStrumentiImmagine.Values.Image = CType(resources.GetObject("gbStrumentiImmagine.Values.Image"), System.Drawing.Image)
        '
        'btnEstraiImmagine
        '
        Me.btnEstraiImmagine.Location = New System.Drawing.Point(5, 131)
        Me.btnEstraiImmagine.Name = "btnEstraiImmagine"
        Me.btnEstraiImmagine.Size = New System.Drawing.Size(187, 44)
        Me.btnEstraiImmagine.TabIndex = 3
        Me.btnEstraiImmagine.Values.Image = CType(resources.GetObject("btnEstraiImmagine.Values.Image"), System.Drawing.Image)
        Me.btnEstraiImmagine.Values.Text = "Estrai Immagine"
        '
        'btnCancellaImmagine
        '
        Me.btnCancellaImmagine.Location = New System.Drawing.Point(4, 81)
        Me.btnCancellaImmagine.Name = "btnCancellaImmagine"
        Me.btnCancellaImmagine.Size = New System.Drawing.Size(187, 44)
        Me.btnCancellaImmagine.TabIndex = 2
        Me.btnCancellaImmagine.Values.Image = CType(resources.GetObject("btnCancellaImmagine.Values.Image"), System.Drawing.Image)
        Me.btnCancellaImmagine.Values.Text = "Cancella Immagine"
        '
        'btnCaricaImmagine
        '
        Me.btnCaricaImmagine.Location = New System.Drawing.Point(3, 31)
        Me.btnCaricaImmagine.Name = "btnCaricaImmagine"
        Me.btnCaricaImmagine.Size = New System.Drawing.Size(187, 44)
        Me.btnCaricaImmagine.TabIndex = 1
        Me.btnCaricaImmagine.Values.Image = CType(resources.GetObject("btnCaricaImmagine.Values.Image"), System.Drawing.Image)
        Me.btnCaricaImmagine.Values.Text = "Carica Immagine"
        '
        'cmbImmaginePR
        '
        Me.cmbImmaginePR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImmaginePR.DropDownWidth = 194
        Me.cmbImmaginePR.Location = New System.Drawing.Point(3, 4)
        Me.cmbImmaginePR.Name = "cmbImmaginePR"
        Me.cmbImmaginePR.Size = New System.Drawing.Size(187, 21)
        Me.cmbImmaginePR.TabIndex = 0
        '
        'ToolTipHelp
        '
        Me.ToolTipHelp.AutomaticDelay = 50
        Me.ToolTipHelp.AutoPopDelay = 30000
        Me.ToolTipHelp.BackColor = System.Drawing.Color.Khaki
        Me.ToolTipHelp.InitialDelay = 50
        Me.ToolTipHelp.ReshowDelay = 10
        Me.ToolTipHelp.ShowAlways = True
        Me.ToolTipHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipHelp.ToolTipTitle = "Help :"
        '
        'CheckSetKey
        '
        Me.CheckSetKey.CheckButtons.Add(Me.rbRecta)
        Me.CheckSetKey.CheckButtons.Add(Me.rbRoundKey)
        Me.CheckSetKey.CheckButtons.Add(Me.rbRoundRecta)
        Me.CheckSetKey.CheckButtons.Add(Me.rbWinkey)
        Me.CheckSetKey.CheckedButton = Me.rbWinkey
        '
        'frmMacroPulsante
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(922, 475)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMacroPulsante"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Macro Pulsante"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.gbFormaPulsanteTouch.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFormaPulsanteTouch.Panel.ResumeLayout(False)
        CType(Me.gbFormaPulsanteTouch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFormaPulsanteTouch.ResumeLayout(False)
        CType(Me.PicTmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxRilasciato.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRilasciato.Panel.ResumeLayout(False)
        Me.GroupBoxRilasciato.Panel.PerformLayout()
        CType(Me.GroupBoxRilasciato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRilasciato.ResumeLayout(False)
        CType(Me.cmbPortaCOMR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIndPLCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMacroR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbComMacPrintR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxPremuto.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPremuto.Panel.ResumeLayout(False)
        Me.GroupBoxPremuto.Panel.PerformLayout()
        CType(Me.GroupBoxPremuto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPremuto.ResumeLayout(False)
        CType(Me.cmbPortaCOMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIndPLCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMacroP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbComMacPrintP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbImpostazioniGrafiche.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpostazioniGrafiche.Panel.ResumeLayout(False)
        CType(Me.gbImpostazioniGrafiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpostazioniGrafiche.ResumeLayout(False)
        CType(Me.GroupBoxSpessore.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSpessore.Panel.ResumeLayout(False)
        Me.GroupBoxSpessore.Panel.PerformLayout()
        CType(Me.GroupBoxSpessore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSpessore.ResumeLayout(False)
        CType(Me.Panel65536Colori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel65536Colori.ResumeLayout(False)
        CType(Me.gbFormePredefinite.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFormePredefinite.Panel.ResumeLayout(False)
        CType(Me.gbFormePredefinite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFormePredefinite.ResumeLayout(False)
        CType(Me.GroupBoxColore.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxColore.Panel.ResumeLayout(False)
        CType(Me.GroupBoxColore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxColore.ResumeLayout(False)
        CType(Me.PanelKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelKey.ResumeLayout(False)
        CType(Me.PicImmagineP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImmagineR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbStrumentiTesto.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStrumentiTesto.Panel.ResumeLayout(False)
        CType(Me.gbStrumentiTesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStrumentiTesto.ResumeLayout(False)
        CType(Me.gbStrumentiImmagine.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStrumentiImmagine.Panel.ResumeLayout(False)
        CType(Me.gbStrumentiImmagine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStrumentiImmagine.ResumeLayout(False)
        CType(Me.cmbImmaginePR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckSetKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
