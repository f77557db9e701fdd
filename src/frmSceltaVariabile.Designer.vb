<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla nella finestra di modifica del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaVariabile))
        Me.PanelSceltaVar = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnCancellaVariabile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxImpostazioni = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblInfoDim = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkBOX = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbGrandezza = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblGrandezza = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxColore = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.cmbFont = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.chkLampeggioVar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkColoreDinamico = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblFont = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblColoreBox = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblColoreGraph = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblBoxColor = New System.Windows.Forms.Label()
        Me.lblGraphColor = New System.Windows.Forms.Label()
        Me.lblColore = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSfondo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAvviso = New System.Windows.Forms.Label()
        Me.btnModificaVariabile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAggiungiVar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lwVariabili = New System.Windows.Forms.ListView()
        Me.ColHeaderId = New System.Windows.Forms.ColumnHeader(84)
        Me.ColHeaderName = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderTipo = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderIndirizzo = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderSimbolico = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderMin = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderMax = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderDim = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderDig = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderDec = New System.Windows.Forms.ColumnHeader()
        Me.ColHeaderENA = New System.Windows.Forms.ColumnHeader()
        Me.lblInfo = New System.Windows.Forms.Label()
        CType(Me.PanelSceltaVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSceltaVar.SuspendLayout()
        CType(Me.GroupBoxImpostazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpostazioni.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxImpostazioni.Panel.SuspendLayout()
        Me.GroupBoxImpostazioni.SuspendLayout()
        CType(Me.cmbGrandezza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxColore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxColore.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxColore.Panel.SuspendLayout()
        Me.GroupBoxColore.SuspendLayout()
        CType(Me.cmbFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelSceltaVar
        '
        Me.PanelSceltaVar.Controls.Add(Me.btnCancellaVariabile)
        Me.PanelSceltaVar.Controls.Add(Me.GroupBoxImpostazioni)
        Me.PanelSceltaVar.Controls.Add(Me.GroupBoxColore)
        Me.PanelSceltaVar.Controls.Add(Me.lblTitolo)
        Me.PanelSceltaVar.Controls.Add(Me.lblAvviso)
        Me.PanelSceltaVar.Controls.Add(Me.btnModificaVariabile)
        Me.PanelSceltaVar.Controls.Add(Me.btnAggiungiVar)
        Me.PanelSceltaVar.Controls.Add(Me.btnAnnulla)
        Me.PanelSceltaVar.Controls.Add(Me.btnOK)
        Me.PanelSceltaVar.Controls.Add(Me.lwVariabili)
        Me.PanelSceltaVar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSceltaVar.Location = New System.Drawing.Point(0, 0)
        Me.PanelSceltaVar.Name = "PanelSceltaVar"
        Me.PanelSceltaVar.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelCustom1
        Me.PanelSceltaVar.Size = New System.Drawing.Size(935, 422)
        Me.PanelSceltaVar.TabIndex = 0
        '
        'btnCancellaVariabile
        '
        Me.btnCancellaVariabile.Location = New System.Drawing.Point(356, 368)
        Me.btnCancellaVariabile.Name = "btnCancellaVariabile"
        Me.btnCancellaVariabile.Size = New System.Drawing.Size(163, 44)
        Me.btnCancellaVariabile.TabIndex = 9
        Me.btnCancellaVariabile.Values.Image = CType(resources.GetObject("btnCancellaVariabile.Values.Image"), System.Drawing.Image)
        Me.btnCancellaVariabile.Values.Text = "Cancella Variabile"
        '
        'GroupBoxImpostazioni
        '
        Me.GroupBoxImpostazioni.Location = New System.Drawing.Point(484, 213)
        Me.GroupBoxImpostazioni.Name = "GroupBoxImpostazioni"
        '
        'GroupBoxImpostazioni.Panel
        '
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.lblInfoDim)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkBOX)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.cmbGrandezza)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.lblGrandezza)
        Me.GroupBoxImpostazioni.Size = New System.Drawing.Size(439, 150)
        Me.GroupBoxImpostazioni.TabIndex = 4
        Me.GroupBoxImpostazioni.Text = "Impostazioni"
        Me.GroupBoxImpostazioni.Values.Heading = "Impostazioni"
        Me.GroupBoxImpostazioni.Values.Image = CType(resources.GetObject("GroupBoxImpostazioni.Values.Image"), System.Drawing.Image)
        '
        'lblInfoDim
        '
        Me.lblInfoDim.AutoSize = False
        Me.lblInfoDim.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfoDim.Location = New System.Drawing.Point(236, 42)
        Me.lblInfoDim.Name = "lblInfoDim"
        Me.lblInfoDim.Size = New System.Drawing.Size(135, 21)
        Me.lblInfoDim.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblInfoDim.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoDim.TabIndex = 2
        Me.lblInfoDim.Values.Image = My.Resources.Resources.Info16
        Me.lblInfoDim.Values.Text = "D + DimX + DimY"
        '
        'chkBOX
        '
        Me.chkBOX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkBOX.Location = New System.Drawing.Point(63, 69)
        Me.chkBOX.Name = "chkBOX"
        Me.chkBOX.Size = New System.Drawing.Size(309, 16)
        Me.chkBOX.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBOX.TabIndex = 3
        Me.chkBOX.Text = "BOX    : Rettangolo attorno alla variabile"
        Me.chkBOX.Values.Text = "BOX    : Rettangolo attorno alla variabile"
        '
        'cmbGrandezza
        '
        Me.cmbGrandezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrandezza.DropDownWidth = 194
        Me.cmbGrandezza.Location = New System.Drawing.Point(167, 42)
        Me.cmbGrandezza.Name = "cmbGrandezza"
        Me.cmbGrandezza.Size = New System.Drawing.Size(63, 21)
        Me.cmbGrandezza.TabIndex = 1
        '
        'lblGrandezza
        '
        Me.lblGrandezza.AutoSize = False
        Me.lblGrandezza.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblGrandezza.Location = New System.Drawing.Point(62, 42)
        Me.lblGrandezza.Name = "lblGrandezza"
        Me.lblGrandezza.Size = New System.Drawing.Size(99, 21)
        Me.lblGrandezza.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblGrandezza.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblGrandezza.TabIndex = 0
        Me.lblGrandezza.Values.Text = "Grandezza :"
        '
        'GroupBoxColore
        '
        Me.GroupBoxColore.Location = New System.Drawing.Point(18, 213)
        Me.GroupBoxColore.Name = "GroupBoxColore"
        '
        'GroupBoxColore.Panel
        '
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblInfo)
        Me.GroupBoxColore.Panel.Controls.Add(Me.cmbFont)
        Me.GroupBoxColore.Panel.Controls.Add(Me.chkLampeggioVar)
        Me.GroupBoxColore.Panel.Controls.Add(Me.chkColoreDinamico)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblFont)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblColoreBox)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblColoreGraph)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblBoxColor)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblGraphColor)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblColore)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblSfondo)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblForeColor)
        Me.GroupBoxColore.Panel.Controls.Add(Me.lblBackColor)
        Me.GroupBoxColore.Size = New System.Drawing.Size(439, 150)
        Me.GroupBoxColore.TabIndex = 3
        Me.GroupBoxColore.Text = "Gestione Colori"
        Me.GroupBoxColore.Values.Heading = "Gestione Colori"
        Me.GroupBoxColore.Values.Image = CType(resources.GetObject("GroupBoxColore.Values.Image"), System.Drawing.Image)
        '
        'cmbFont
        '
        Me.cmbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFont.DropDownWidth = 194
        Me.cmbFont.Items.AddRange(New Object() {"Standard", "Arial", "Arial Bold", "Comic Sans", "Comic Sans Bold", "Ocra", "Ocra Bold", "Wes", "Impact"})
        Me.cmbFont.Location = New System.Drawing.Point(137, 59)
        Me.cmbFont.Name = "cmbFont"
        Me.cmbFont.Size = New System.Drawing.Size(205, 21)
        Me.cmbFont.TabIndex = 9
        '
        'chkLampeggioVar
        '
        Me.chkLampeggioVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkLampeggioVar.Location = New System.Drawing.Point(35, 86)
        Me.chkLampeggioVar.Name = "chkLampeggioVar"
        Me.chkLampeggioVar.Size = New System.Drawing.Size(309, 16)
        Me.chkLampeggioVar.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLampeggioVar.TabIndex = 10
        Me.chkLampeggioVar.Text = "LAMPEGGIO VARIABILE : Lampeggio a 2 colori"
        Me.chkLampeggioVar.Values.Text = "LAMPEGGIO VARIABILE : Lampeggio a 2 colori"
        '
        'chkColoreDinamico
        '
        Me.chkColoreDinamico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkColoreDinamico.Location = New System.Drawing.Point(35, 106)
        Me.chkColoreDinamico.Name = "chkColoreDinamico"
        Me.chkColoreDinamico.Size = New System.Drawing.Size(336, 16)
        Me.chkColoreDinamico.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkColoreDinamico.TabIndex = 11
        Me.chkColoreDinamico.Text = "COL.DINAMICO: 2 DATA successivi = Sfondo e BOX"
        Me.chkColoreDinamico.Values.Text = "COL.DINAMICO: 2 DATA successivi = Sfondo e BOX"
        '
        'lblFont
        '
        Me.lblFont.AutoSize = False
        Me.lblFont.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblFont.Location = New System.Drawing.Point(25, 59)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(112, 21)
        Me.lblFont.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFont.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFont.TabIndex = 8
        Me.lblFont.Values.Text = "Font : "
        '
        'lblColoreBox
        '
        Me.lblColoreBox.AutoSize = False
        Me.lblColoreBox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblColoreBox.Location = New System.Drawing.Point(230, 8)
        Me.lblColoreBox.Name = "lblColoreBox"
        Me.lblColoreBox.Size = New System.Drawing.Size(112, 24)
        Me.lblColoreBox.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblColoreBox.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColoreBox.TabIndex = 2
        Me.lblColoreBox.Values.Text = "Colore BOX :"
        '
        'lblColoreGraph
        '
        Me.lblColoreGraph.AutoSize = False
        Me.lblColoreGraph.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblColoreGraph.Location = New System.Drawing.Point(230, 32)
        Me.lblColoreGraph.Name = "lblColoreGraph"
        Me.lblColoreGraph.Size = New System.Drawing.Size(112, 21)
        Me.lblColoreGraph.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblColoreGraph.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColoreGraph.TabIndex = 6
        Me.lblColoreGraph.Values.Text = "Colore 2^ Curva :"
        '
        'lblBoxColor
        '
        Me.lblBoxColor.BackColor = System.Drawing.Color.Red
        Me.lblBoxColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBoxColor.Location = New System.Drawing.Point(342, 8)
        Me.lblBoxColor.Name = "lblBoxColor"
        Me.lblBoxColor.Size = New System.Drawing.Size(67, 24)
        Me.lblBoxColor.TabIndex = 3
        '
        'lblGraphColor
        '
        Me.lblGraphColor.BackColor = System.Drawing.Color.Yellow
        Me.lblGraphColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGraphColor.Location = New System.Drawing.Point(342, 32)
        Me.lblGraphColor.Name = "lblGraphColor"
        Me.lblGraphColor.Size = New System.Drawing.Size(67, 21)
        Me.lblGraphColor.TabIndex = 7
        '
        'lblColore
        '
        Me.lblColore.AutoSize = False
        Me.lblColore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblColore.Location = New System.Drawing.Point(25, 8)
        Me.lblColore.Name = "lblColore"
        Me.lblColore.Size = New System.Drawing.Size(112, 24)
        Me.lblColore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblColore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColore.TabIndex = 0
        Me.lblColore.Values.Text = "Colore Principale :"
        '
        'lblSfondo
        '
        Me.lblSfondo.AutoSize = False
        Me.lblSfondo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSfondo.Location = New System.Drawing.Point(25, 32)
        Me.lblSfondo.Name = "lblSfondo"
        Me.lblSfondo.Size = New System.Drawing.Size(112, 21)
        Me.lblSfondo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSfondo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSfondo.TabIndex = 4
        Me.lblSfondo.Values.Text = "Colore Sfondo :"
        '
        'lblForeColor
        '
        Me.lblForeColor.BackColor = System.Drawing.Color.Black
        Me.lblForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForeColor.Location = New System.Drawing.Point(137, 8)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(67, 24)
        Me.lblForeColor.TabIndex = 1
        '
        'lblBackColor
        '
        Me.lblBackColor.BackColor = System.Drawing.Color.White
        Me.lblBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackColor.Location = New System.Drawing.Point(137, 32)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(67, 21)
        Me.lblBackColor.TabIndex = 5
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitolo.Location = New System.Drawing.Point(18, 3)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(901, 19)
        Me.lblTitolo.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Values.Text = "Seleziona la nuova variabile dall' elenco :"
        '
        'lblAvviso
        '
        Me.lblAvviso.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblAvviso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAvviso.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvviso.ForeColor = System.Drawing.Color.Black
        Me.lblAvviso.Image = My.Resources.Resources.Info16
        Me.lblAvviso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAvviso.Location = New System.Drawing.Point(18, 25)
        Me.lblAvviso.Name = "lblAvviso"
        Me.lblAvviso.Size = New System.Drawing.Size(905, 20)
        Me.lblAvviso.TabIndex = 1
        Me.lblAvviso.Text = "Vengono visualizzate solamente le variabili di tipo : GRAPH"
        Me.lblAvviso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAvviso.Visible = False
        '
        'btnModificaVariabile
        '
        Me.btnModificaVariabile.Location = New System.Drawing.Point(187, 368)
        Me.btnModificaVariabile.Name = "btnModificaVariabile"
        Me.btnModificaVariabile.Size = New System.Drawing.Size(163, 44)
        Me.btnModificaVariabile.TabIndex = 8
        Me.btnModificaVariabile.Values.Image = CType(resources.GetObject("btnModificaVariabile.Values.Image"), System.Drawing.Image)
        Me.btnModificaVariabile.Values.Text = "Modifica Variabile"
        '
        'btnAggiungiVar
        '
        Me.btnAggiungiVar.Location = New System.Drawing.Point(18, 368)
        Me.btnAggiungiVar.Name = "btnAggiungiVar"
        Me.btnAggiungiVar.Size = New System.Drawing.Size(163, 44)
        Me.btnAggiungiVar.TabIndex = 7
        Me.btnAggiungiVar.Values.Image = CType(resources.GetObject("btnAggiungiVar.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiVar.Values.Text = "Aggiungi Variabile"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(829, 368)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 6
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Esci"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(729, 368)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'lwVariabili
        '
        Me.lwVariabili.Activation = System.Windows.Forms.ItemActivation.TwoClick
        Me.lwVariabili.AllowDrop = True
        Me.lwVariabili.BackColor = System.Drawing.Color.Silver
        Me.lwVariabili.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lwVariabili.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColHeaderId, Me.ColHeaderName, Me.ColHeaderTipo, Me.ColHeaderIndirizzo, Me.ColHeaderSimbolico, Me.ColHeaderMin, Me.ColHeaderMax, Me.ColHeaderDim, Me.ColHeaderDig, Me.ColHeaderDec, Me.ColHeaderENA})
        Me.lwVariabili.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lwVariabili.ForeColor = System.Drawing.Color.Black
        Me.lwVariabili.FullRowSelect = True
        Me.lwVariabili.GridLines = True
        Me.lwVariabili.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lwVariabili.Location = New System.Drawing.Point(18, 51)
        Me.lwVariabili.MultiSelect = False
        Me.lwVariabili.Name = "lwVariabili"
        Me.lwVariabili.Size = New System.Drawing.Size(905, 156)
        Me.lwVariabili.TabIndex = 2
        Me.lwVariabili.UseCompatibleStateImageBehavior = False
        Me.lwVariabili.View = System.Windows.Forms.View.Details
        '
        'ColHeaderId
        '
        Me.ColHeaderId.Text = "Id"
        Me.ColHeaderId.Width = 50
        '
        'ColHeaderName
        '
        Me.ColHeaderName.Text = "Nome Variabile"
        Me.ColHeaderName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderName.Width = 100
        '
        'ColHeaderTipo
        '
        Me.ColHeaderTipo.Text = "Tipo Variabile"
        Me.ColHeaderTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderTipo.Width = 90
        '
        'ColHeaderIndirizzo
        '
        Me.ColHeaderIndirizzo.Text = "Indirizzo"
        Me.ColHeaderIndirizzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderIndirizzo.Width = 110
        '
        'ColHeaderSimbolico
        '
        Me.ColHeaderSimbolico.Text = "Simbolico"
        Me.ColHeaderSimbolico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderSimbolico.Width = 110
        '
        'ColHeaderMin
        '
        Me.ColHeaderMin.Text = "Minimo"
        Me.ColHeaderMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderMin.Width = 85
        '
        'ColHeaderMax
        '
        Me.ColHeaderMax.Text = "Massimo"
        Me.ColHeaderMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderMax.Width = 85
        '
        'ColHeaderDim
        '
        Me.ColHeaderDim.Text = "Dimensione"
        Me.ColHeaderDim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDim.Width = 90
        '
        'ColHeaderDig
        '
        Me.ColHeaderDig.Text = "DIG"
        Me.ColHeaderDig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDig.Width = 50
        '
        'ColHeaderDec
        '
        Me.ColHeaderDec.Text = "DEC"
        Me.ColHeaderDec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDec.Width = 50
        '
        'ColHeaderENA
        '
        Me.ColHeaderENA.Text = "ENA"
        Me.ColHeaderENA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderENA.Width = 50
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Image = My.Resources.Resources.Info16
        Me.lblInfo.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblInfo.Location = New System.Drawing.Point(210, 36)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(222, 44)
        Me.lblInfo.TabIndex = 12
        Me.lblInfo.Text = "Usato come COLORE TRASPARENTE nelle : MOVING_OBJ"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInfo.Visible = False
        '
        'frmSceltaVariabile
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(935, 422)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelSceltaVar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaVariabile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scelta Variabile"
        CType(Me.PanelSceltaVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSceltaVar.ResumeLayout(False)
        CType(Me.GroupBoxImpostazioni.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpostazioni.Panel.ResumeLayout(False)
        Me.GroupBoxImpostazioni.Panel.PerformLayout()
        CType(Me.GroupBoxImpostazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpostazioni.ResumeLayout(False)
        CType(Me.cmbGrandezza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxColore.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxColore.Panel.ResumeLayout(False)
        Me.GroupBoxColore.Panel.PerformLayout()
        CType(Me.GroupBoxColore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxColore.ResumeLayout(False)
        CType(Me.cmbFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSceltaVar As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaVariabile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiVar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblAvviso As System.Windows.Forms.Label
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBoxColore As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblColore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSfondo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents lblColoreBox As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblColoreGraph As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblBoxColor As System.Windows.Forms.Label
    Friend WithEvents lblGraphColor As System.Windows.Forms.Label
    Friend WithEvents cmbFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblFont As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lwVariabili As System.Windows.Forms.ListView
    Friend WithEvents ColHeaderId As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderTipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderIndirizzo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderSimbolico As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderMin As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderMax As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderDim As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderDig As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderDec As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColHeaderENA As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBoxImpostazioni As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbGrandezza As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblGrandezza As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkLampeggioVar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkColoreDinamico As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkBOX As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblInfoDim As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnCancellaVariabile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblInfo As System.Windows.Forms.Label
End Class
