Partial Class frmMenuTendina
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form. Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenuTendina))
        Me.PanelTendina = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GroupBoxMenuTendina = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.picFreccia = New System.Windows.Forms.PictureBox()
        Me.rbTitolo6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTitolo5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTitolo4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTitolo3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTitolo2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTitolo1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmbNumSotto6 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblNumSotto6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumSotto5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblNumSotto5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumSotto4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblNumSotto4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumSotto3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblNumSotto3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumSotto2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblNumSotto2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNumElementi = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblNumSotto1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblInfoDim = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTitolo6 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtTitolo5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtTitolo4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtTitolo3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtTitolo2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtTitolo1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbDimCarattere = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbNumSotto1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblDimensione = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumElementi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxTastiera = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnTastCirillico = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.rbTastieraStandard = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTastieraCirillico = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GroupBoxImpostazioni = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.PanelRighe = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbRiga8 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbRiga7 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbRiga6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbRiga5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbRiga4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbRiga3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbRiga2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbRiga1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.PanelRiga = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtTesto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblAnteprima = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTesto = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtValoreBitP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbPortaCOMP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbIndPLCP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblPortaCOMP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndPLCP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbMacroP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblValoreBitP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPaginaDATAP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMacroP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbComMacPrintP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txtPaginaDATAP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picAnteprima = New System.Windows.Forms.PictureBox()
        Me.GroupBoxCaratteriSpeciali = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lwCaratteriSpeciali = New System.Windows.Forms.ListView()
        Me.GroupBoxGrafica = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.cmbFont = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblSfondo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblColore = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblFont = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PanelTendina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTendina.SuspendLayout()
        CType(Me.GroupBoxMenuTendina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxMenuTendina.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxMenuTendina.Panel.SuspendLayout()
        Me.GroupBoxMenuTendina.SuspendLayout()
        CType(Me.picFreccia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumSotto6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumSotto5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumSotto4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumSotto3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumSotto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumElementi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDimCarattere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumSotto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxTastiera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxTastiera.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTastiera.Panel.SuspendLayout()
        Me.GroupBoxTastiera.SuspendLayout()
        CType(Me.GroupBoxImpostazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpostazioni.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxImpostazioni.Panel.SuspendLayout()
        Me.GroupBoxImpostazioni.SuspendLayout()
        CType(Me.PanelRighe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRighe.SuspendLayout()
        CType(Me.PanelRiga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelRiga.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRiga.Panel.SuspendLayout()
        Me.PanelRiga.SuspendLayout()
        CType(Me.cmbPortaCOMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIndPLCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMacroP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbComMacPrintP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnteprima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCaratteriSpeciali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCaratteriSpeciali.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCaratteriSpeciali.Panel.SuspendLayout()
        Me.GroupBoxCaratteriSpeciali.SuspendLayout()
        CType(Me.GroupBoxGrafica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxGrafica.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGrafica.Panel.SuspendLayout()
        Me.GroupBoxGrafica.SuspendLayout()
        CType(Me.cmbFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PanelTendina
        Me.PanelTendina.Controls.Add(Me.GroupBoxMenuTendina)
        Me.PanelTendina.Controls.Add(Me.GroupBoxTastiera)
        Me.PanelTendina.Controls.Add(Me.GroupBoxImpostazioni)
        Me.PanelTendina.Controls.Add(Me.GroupBoxGrafica)
        Me.PanelTendina.Controls.Add(Me.lblTitolo)
        Me.PanelTendina.Controls.Add(Me.btnAnnulla)
        Me.PanelTendina.Controls.Add(Me.btnOK)
        Me.PanelTendina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTendina.Location = New System.Drawing.Point(0, 0)
        Me.PanelTendina.Name = "PanelTendina"
        Me.PanelTendina.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelTendina.Size = New System.Drawing.Size(792, 631)
        Me.PanelTendina.TabIndex = 0
        'GroupBoxMenuTendina
        Me.GroupBoxMenuTendina.Location = New System.Drawing.Point(12, 44)
        Me.GroupBoxMenuTendina.Name = "GroupBoxMenuTendina"
        'GroupBoxMenuTendina.Panel
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.picFreccia)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.rbTitolo6)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.rbTitolo5)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.rbTitolo4)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.rbTitolo3)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.rbTitolo2)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.rbTitolo1)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.cmbNumSotto6)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblNumSotto6)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.cmbNumSotto5)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblNumSotto5)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.cmbNumSotto4)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblNumSotto4)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.cmbNumSotto3)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblNumSotto3)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.cmbNumSotto2)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblNumSotto2)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.cmbNumElementi)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblNumSotto1)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblInfoDim)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.txtTitolo6)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.txtTitolo5)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.txtTitolo4)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.txtTitolo3)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.txtTitolo2)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.txtTitolo1)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.cmbDimCarattere)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.cmbNumSotto1)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblDimensione)
        Me.GroupBoxMenuTendina.Panel.Controls.Add(Me.lblNumElementi)
        Me.GroupBoxMenuTendina.Size = New System.Drawing.Size(769, 161)
        Me.GroupBoxMenuTendina.TabIndex = 1
        Me.GroupBoxMenuTendina.Text = "Impostazioni Menu"
        Me.GroupBoxMenuTendina.Values.Heading = "Impostazioni Menu"
        Me.GroupBoxMenuTendina.Values.Image = CType(resources.GetObject("GroupBoxMenuTendina.Values.Image"), System.Drawing.Image)
        'picFreccia
        Me.picFreccia.BackColor = System.Drawing.Color.Transparent
        Me.picFreccia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picFreccia.Image = CType(resources.GetObject("picFreccia.Image"), System.Drawing.Image)
        Me.picFreccia.Location = New System.Drawing.Point(201, 48)
        Me.picFreccia.Name = "picFreccia"
        Me.picFreccia.Size = New System.Drawing.Size(52, 40)
        Me.picFreccia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFreccia.TabIndex = 182
        Me.picFreccia.TabStop = False
        'rbTitolo6
        Me.rbTitolo6.AutoSize = False
        Me.rbTitolo6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTitolo6.Location = New System.Drawing.Point(263, 112)
        Me.rbTitolo6.Name = "rbTitolo6"
        Me.rbTitolo6.Size = New System.Drawing.Size(93, 22)
        Me.rbTitolo6.TabIndex = 10
        Me.rbTitolo6.Tag = "6"
        Me.rbTitolo6.Values.Text = "Titolo 6"
        'rbTitolo5
        Me.rbTitolo5.AutoSize = False
        Me.rbTitolo5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTitolo5.Location = New System.Drawing.Point(263, 90)
        Me.rbTitolo5.Name = "rbTitolo5"
        Me.rbTitolo5.Size = New System.Drawing.Size(93, 22)
        Me.rbTitolo5.TabIndex = 9
        Me.rbTitolo5.Tag = "5"
        Me.rbTitolo5.Values.Text = "Titolo 5"
        'rbTitolo4
        Me.rbTitolo4.AutoSize = False
        Me.rbTitolo4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTitolo4.Location = New System.Drawing.Point(263, 68)
        Me.rbTitolo4.Name = "rbTitolo4"
        Me.rbTitolo4.Size = New System.Drawing.Size(93, 22)
        Me.rbTitolo4.TabIndex = 8
        Me.rbTitolo4.Tag = "4"
        Me.rbTitolo4.Values.Text = "Titolo 4"
        'rbTitolo3
        Me.rbTitolo3.AutoSize = False
        Me.rbTitolo3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTitolo3.Location = New System.Drawing.Point(263, 46)
        Me.rbTitolo3.Name = "rbTitolo3"
        Me.rbTitolo3.Size = New System.Drawing.Size(93, 22)
        Me.rbTitolo3.TabIndex = 7
        Me.rbTitolo3.Tag = "3"
        Me.rbTitolo3.Values.Text = "Titolo 3"
        'rbTitolo2
        Me.rbTitolo2.AutoSize = False
        Me.rbTitolo2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTitolo2.Location = New System.Drawing.Point(263, 24)
        Me.rbTitolo2.Name = "rbTitolo2"
        Me.rbTitolo2.Size = New System.Drawing.Size(93, 22)
        Me.rbTitolo2.TabIndex = 6
        Me.rbTitolo2.Tag = "2"
        Me.rbTitolo2.Values.Text = "Titolo 2"
        'rbTitolo1
        Me.rbTitolo1.AutoSize = False
        Me.rbTitolo1.Checked = True
        Me.rbTitolo1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTitolo1.Location = New System.Drawing.Point(263, 2)
        Me.rbTitolo1.Name = "rbTitolo1"
        Me.rbTitolo1.Size = New System.Drawing.Size(93, 22)
        Me.rbTitolo1.TabIndex = 5
        Me.rbTitolo1.Tag = "1"
        Me.rbTitolo1.Values.Text = "Titolo 1"
        'cmbNumSotto6
        Me.cmbNumSotto6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSotto6.DropDownWidth = 194
        Me.cmbNumSotto6.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbNumSotto6.Location = New System.Drawing.Point(686, 113)
        Me.cmbNumSotto6.Name = "cmbNumSotto6"
        Me.cmbNumSotto6.Size = New System.Drawing.Size(66, 21)
        Me.cmbNumSotto6.TabIndex = 28
        Me.cmbNumSotto6.Tag = "6"
        'lblNumSotto6
        Me.lblNumSotto6.AutoSize = False
        Me.lblNumSotto6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumSotto6.Location = New System.Drawing.Point(564, 113)
        Me.lblNumSotto6.Name = "lblNumSotto6"
        Me.lblNumSotto6.Size = New System.Drawing.Size(116, 21)
        Me.lblNumSotto6.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumSotto6.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumSotto6.TabIndex = 22
        Me.lblNumSotto6.Tag = "6"
        Me.lblNumSotto6.Values.Text = "Num. Sottomenu :"
        'cmbNumSotto5
        Me.cmbNumSotto5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSotto5.DropDownWidth = 194
        Me.cmbNumSotto5.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbNumSotto5.Location = New System.Drawing.Point(686, 91)
        Me.cmbNumSotto5.Name = "cmbNumSotto5"
        Me.cmbNumSotto5.Size = New System.Drawing.Size(66, 21)
        Me.cmbNumSotto5.TabIndex = 27
        Me.cmbNumSotto5.Tag = "5"
        'lblNumSotto5
        Me.lblNumSotto5.AutoSize = False
        Me.lblNumSotto5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumSotto5.Location = New System.Drawing.Point(564, 91)
        Me.lblNumSotto5.Name = "lblNumSotto5"
        Me.lblNumSotto5.Size = New System.Drawing.Size(116, 21)
        Me.lblNumSotto5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumSotto5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumSotto5.TabIndex = 21
        Me.lblNumSotto5.Tag = "5"
        Me.lblNumSotto5.Values.Text = "Num. Sottomenu :"
        'cmbNumSotto4
        Me.cmbNumSotto4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSotto4.DropDownWidth = 194
        Me.cmbNumSotto4.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbNumSotto4.Location = New System.Drawing.Point(686, 69)
        Me.cmbNumSotto4.Name = "cmbNumSotto4"
        Me.cmbNumSotto4.Size = New System.Drawing.Size(66, 21)
        Me.cmbNumSotto4.TabIndex = 26
        Me.cmbNumSotto4.Tag = "4"
        'lblNumSotto4
        Me.lblNumSotto4.AutoSize = False
        Me.lblNumSotto4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumSotto4.Location = New System.Drawing.Point(564, 69)
        Me.lblNumSotto4.Name = "lblNumSotto4"
        Me.lblNumSotto4.Size = New System.Drawing.Size(116, 21)
        Me.lblNumSotto4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumSotto4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumSotto4.TabIndex = 20
        Me.lblNumSotto4.Tag = "4"
        Me.lblNumSotto4.Values.Text = "Num. Sottomenu :"
        'cmbNumSotto3
        Me.cmbNumSotto3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSotto3.DropDownWidth = 194
        Me.cmbNumSotto3.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbNumSotto3.Location = New System.Drawing.Point(686, 47)
        Me.cmbNumSotto3.Name = "cmbNumSotto3"
        Me.cmbNumSotto3.Size = New System.Drawing.Size(66, 21)
        Me.cmbNumSotto3.TabIndex = 25
        Me.cmbNumSotto3.Tag = "3"
        'lblNumSotto3
        Me.lblNumSotto3.AutoSize = False
        Me.lblNumSotto3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumSotto3.Location = New System.Drawing.Point(564, 47)
        Me.lblNumSotto3.Name = "lblNumSotto3"
        Me.lblNumSotto3.Size = New System.Drawing.Size(116, 21)
        Me.lblNumSotto3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumSotto3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumSotto3.TabIndex = 19
        Me.lblNumSotto3.Tag = "3"
        Me.lblNumSotto3.Values.Text = "Num. Sottomenu :"
        'cmbNumSotto2
        Me.cmbNumSotto2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSotto2.DropDownWidth = 194
        Me.cmbNumSotto2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbNumSotto2.Location = New System.Drawing.Point(686, 25)
        Me.cmbNumSotto2.Name = "cmbNumSotto2"
        Me.cmbNumSotto2.Size = New System.Drawing.Size(66, 21)
        Me.cmbNumSotto2.TabIndex = 24
        Me.cmbNumSotto2.Tag = "2"
        'lblNumSotto2
        Me.lblNumSotto2.AutoSize = False
        Me.lblNumSotto2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumSotto2.Location = New System.Drawing.Point(564, 25)
        Me.lblNumSotto2.Name = "lblNumSotto2"
        Me.lblNumSotto2.Size = New System.Drawing.Size(116, 21)
        Me.lblNumSotto2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumSotto2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumSotto2.TabIndex = 18
        Me.lblNumSotto2.Tag = "2"
        Me.lblNumSotto2.Values.Text = "Num. Sottomenu :"
        'cmbNumElementi
        Me.cmbNumElementi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumElementi.DropDownWidth = 194
        Me.cmbNumElementi.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cmbNumElementi.Location = New System.Drawing.Point(129, 25)
        Me.cmbNumElementi.Name = "cmbNumElementi"
        Me.cmbNumElementi.Size = New System.Drawing.Size(66, 21)
        Me.cmbNumElementi.TabIndex = 3
        'lblNumSotto1
        Me.lblNumSotto1.AutoSize = False
        Me.lblNumSotto1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumSotto1.Location = New System.Drawing.Point(564, 3)
        Me.lblNumSotto1.Name = "lblNumSotto1"
        Me.lblNumSotto1.Size = New System.Drawing.Size(116, 21)
        Me.lblNumSotto1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumSotto1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumSotto1.TabIndex = 17
        Me.lblNumSotto1.Tag = "1"
        Me.lblNumSotto1.Values.Text = "Num. Sottomenu :"
        'lblInfoDim
        Me.lblInfoDim.AutoSize = False
        Me.lblInfoDim.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblInfoDim.Location = New System.Drawing.Point(7, 79)
        Me.lblInfoDim.Name = "lblInfoDim"
        Me.lblInfoDim.Size = New System.Drawing.Size(188, 21)
        Me.lblInfoDim.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblInfoDim.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoDim.TabIndex = 2
        Me.lblInfoDim.Values.Image = CType(resources.GetObject("lblInfoDim.Values.Image"), System.Drawing.Image)
        Me.lblInfoDim.Values.Text = "D + DimX + DimY"
        'txtTitolo6
        Me.txtTitolo6.Location = New System.Drawing.Point(362, 113)
        Me.txtTitolo6.MaxLength = 40
        Me.txtTitolo6.Name = "txtTitolo6"
        Me.txtTitolo6.Size = New System.Drawing.Size(196, 20)
        Me.txtTitolo6.TabIndex = 16
        Me.txtTitolo6.Tag = "6"
        Me.txtTitolo6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtTitolo5
        Me.txtTitolo5.Location = New System.Drawing.Point(362, 91)
        Me.txtTitolo5.MaxLength = 40
        Me.txtTitolo5.Name = "txtTitolo5"
        Me.txtTitolo5.Size = New System.Drawing.Size(196, 20)
        Me.txtTitolo5.TabIndex = 15
        Me.txtTitolo5.Tag = "5"
        Me.txtTitolo5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtTitolo4
        Me.txtTitolo4.Location = New System.Drawing.Point(362, 69)
        Me.txtTitolo4.MaxLength = 40
        Me.txtTitolo4.Name = "txtTitolo4"
        Me.txtTitolo4.Size = New System.Drawing.Size(196, 20)
        Me.txtTitolo4.TabIndex = 14
        Me.txtTitolo4.Tag = "4"
        Me.txtTitolo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtTitolo3
        Me.txtTitolo3.Location = New System.Drawing.Point(362, 47)
        Me.txtTitolo3.MaxLength = 40
        Me.txtTitolo3.Name = "txtTitolo3"
        Me.txtTitolo3.Size = New System.Drawing.Size(196, 20)
        Me.txtTitolo3.TabIndex = 13
        Me.txtTitolo3.Tag = "3"
        Me.txtTitolo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtTitolo2
        Me.txtTitolo2.Location = New System.Drawing.Point(362, 25)
        Me.txtTitolo2.MaxLength = 40
        Me.txtTitolo2.Name = "txtTitolo2"
        Me.txtTitolo2.Size = New System.Drawing.Size(196, 20)
        Me.txtTitolo2.TabIndex = 12
        Me.txtTitolo2.Tag = "2"
        Me.txtTitolo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtTitolo1
        Me.txtTitolo1.Location = New System.Drawing.Point(362, 3)
        Me.txtTitolo1.MaxLength = 40
        Me.txtTitolo1.Name = "txtTitolo1"
        Me.txtTitolo1.Size = New System.Drawing.Size(196, 20)
        Me.txtTitolo1.TabIndex = 11
        Me.txtTitolo1.Tag = "1"
        Me.txtTitolo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbDimCarattere
        Me.cmbDimCarattere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimCarattere.DropDownWidth = 194
        Me.cmbDimCarattere.Location = New System.Drawing.Point(129, 52)
        Me.cmbDimCarattere.Name = "cmbDimCarattere"
        Me.cmbDimCarattere.Size = New System.Drawing.Size(66, 21)
        Me.cmbDimCarattere.TabIndex = 4
        'cmbNumSotto1
        Me.cmbNumSotto1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSotto1.DropDownWidth = 194
        Me.cmbNumSotto1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbNumSotto1.Location = New System.Drawing.Point(686, 3)
        Me.cmbNumSotto1.Name = "cmbNumSotto1"
        Me.cmbNumSotto1.Size = New System.Drawing.Size(66, 21)
        Me.cmbNumSotto1.TabIndex = 23
        Me.cmbNumSotto1.Tag = "1"
        'lblDimensione
        Me.lblDimensione.AutoSize = False
        Me.lblDimensione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblDimensione.Location = New System.Drawing.Point(7, 52)
        Me.lblDimensione.Name = "lblDimensione"
        Me.lblDimensione.Size = New System.Drawing.Size(116, 21)
        Me.lblDimensione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimensione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimensione.TabIndex = 1
        Me.lblDimensione.Values.Text = "Dimensione :"
        'lblNumElementi
        Me.lblNumElementi.AutoSize = False
        Me.lblNumElementi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNumElementi.Location = New System.Drawing.Point(7, 25)
        Me.lblNumElementi.Name = "lblNumElementi"
        Me.lblNumElementi.Size = New System.Drawing.Size(116, 21)
        Me.lblNumElementi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumElementi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumElementi.TabIndex = 0
        Me.lblNumElementi.Values.Text = "Numero Elementi :"
        'GroupBoxTastiera
        Me.GroupBoxTastiera.Location = New System.Drawing.Point(490, 478)
        Me.GroupBoxTastiera.Name = "GroupBoxTastiera"
        'GroupBoxTastiera.Panel
        Me.GroupBoxTastiera.Panel.Controls.Add(Me.btnTastCirillico)
        Me.GroupBoxTastiera.Panel.Controls.Add(Me.rbTastieraStandard)
        Me.GroupBoxTastiera.Panel.Controls.Add(Me.rbTastieraCirillico)
        Me.GroupBoxTastiera.Size = New System.Drawing.Size(291, 87)
        Me.GroupBoxTastiera.TabIndex = 4
        Me.GroupBoxTastiera.Text = "Tastiera"
        Me.GroupBoxTastiera.Values.Heading = "Tastiera"
        Me.GroupBoxTastiera.Values.Image = CType(resources.GetObject("GroupBoxTastiera.Values.Image"), System.Drawing.Image)
        Me.GroupBoxTastiera.Visible = False
        'btnTastCirillico
        Me.btnTastCirillico.Location = New System.Drawing.Point(196, 9)
        Me.btnTastCirillico.Name = "btnTastCirillico"
        Me.btnTastCirillico.Size = New System.Drawing.Size(62, 44)
        Me.btnTastCirillico.TabIndex = 2
        Me.btnTastCirillico.Values.Image = CType(resources.GetObject("btnTastCirillico.Values.Image"), System.Drawing.Image)
        Me.btnTastCirillico.Values.Text = ""
        'rbTastieraStandard
        Me.rbTastieraStandard.AutoSize = False
        Me.rbTastieraStandard.Checked = True
        Me.rbTastieraStandard.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTastieraStandard.Location = New System.Drawing.Point(29, 9)
        Me.rbTastieraStandard.Name = "rbTastieraStandard"
        Me.rbTastieraStandard.Size = New System.Drawing.Size(161, 20)
        Me.rbTastieraStandard.TabIndex = 0
        Me.rbTastieraStandard.Values.Text = "Tastiera : Standard [F1]"
        'rbTastieraCirillico
        Me.rbTastieraCirillico.AutoSize = False
        Me.rbTastieraCirillico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTastieraCirillico.Location = New System.Drawing.Point(29, 33)
        Me.rbTastieraCirillico.Name = "rbTastieraCirillico"
        Me.rbTastieraCirillico.Size = New System.Drawing.Size(161, 20)
        Me.rbTastieraCirillico.TabIndex = 1
        Me.rbTastieraCirillico.Values.Text = "Tastiera : Cirillico [F2]"
        'GroupBoxImpostazioni
        Me.GroupBoxImpostazioni.Location = New System.Drawing.Point(12, 211)
        Me.GroupBoxImpostazioni.Name = "GroupBoxImpostazioni"
        'GroupBoxImpostazioni.Panel
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.PanelRighe)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.PanelRiga)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.GroupBoxCaratteriSpeciali)
        Me.GroupBoxImpostazioni.Size = New System.Drawing.Size(769, 261)
        Me.GroupBoxImpostazioni.TabIndex = 2
        Me.GroupBoxImpostazioni.Text = "Impostazioni Sottomenu"
        Me.GroupBoxImpostazioni.Values.Heading = "Impostazioni Sottomenu"
        Me.GroupBoxImpostazioni.Values.Image = CType(resources.GetObject("GroupBoxImpostazioni.Values.Image"), System.Drawing.Image)
        'PanelRighe
        Me.PanelRighe.Controls.Add(Me.rbRiga8)
        Me.PanelRighe.Controls.Add(Me.rbRiga7)
        Me.PanelRighe.Controls.Add(Me.rbRiga6)
        Me.PanelRighe.Controls.Add(Me.rbRiga5)
        Me.PanelRighe.Controls.Add(Me.rbRiga4)
        Me.PanelRighe.Controls.Add(Me.rbRiga3)
        Me.PanelRighe.Controls.Add(Me.rbRiga2)
        Me.PanelRighe.Controls.Add(Me.rbRiga1)
        Me.PanelRighe.Location = New System.Drawing.Point(4, 5)
        Me.PanelRighe.Name = "PanelRighe"
        Me.PanelRighe.Size = New System.Drawing.Size(70, 228)
        Me.PanelRighe.TabIndex = 0
        'rbRiga8
        Me.rbRiga8.AutoSize = False
        Me.rbRiga8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRiga8.Location = New System.Drawing.Point(3, 199)
        Me.rbRiga8.Name = "rbRiga8"
        Me.rbRiga8.Size = New System.Drawing.Size(64, 22)
        Me.rbRiga8.TabIndex = 7
        Me.rbRiga8.Tag = "8"
        Me.rbRiga8.Values.Text = "Riga 8"
        'rbRiga7
        Me.rbRiga7.AutoSize = False
        Me.rbRiga7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRiga7.Location = New System.Drawing.Point(3, 171)
        Me.rbRiga7.Name = "rbRiga7"
        Me.rbRiga7.Size = New System.Drawing.Size(64, 22)
        Me.rbRiga7.TabIndex = 6
        Me.rbRiga7.Tag = "7"
        Me.rbRiga7.Values.Text = "Riga 7"
        'rbRiga6
        Me.rbRiga6.AutoSize = False
        Me.rbRiga6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRiga6.Location = New System.Drawing.Point(3, 143)
        Me.rbRiga6.Name = "rbRiga6"
        Me.rbRiga6.Size = New System.Drawing.Size(64, 22)
        Me.rbRiga6.TabIndex = 5
        Me.rbRiga6.Tag = "6"
        Me.rbRiga6.Values.Text = "Riga 6"
        'rbRiga5
        Me.rbRiga5.AutoSize = False
        Me.rbRiga5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRiga5.Location = New System.Drawing.Point(3, 115)
        Me.rbRiga5.Name = "rbRiga5"
        Me.rbRiga5.Size = New System.Drawing.Size(64, 22)
        Me.rbRiga5.TabIndex = 4
        Me.rbRiga5.Tag = "5"
        Me.rbRiga5.Values.Text = "Riga 5"
        'rbRiga4
        Me.rbRiga4.AutoSize = False
        Me.rbRiga4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRiga4.Location = New System.Drawing.Point(3, 87)
        Me.rbRiga4.Name = "rbRiga4"
        Me.rbRiga4.Size = New System.Drawing.Size(64, 22)
        Me.rbRiga4.TabIndex = 3
        Me.rbRiga4.Tag = "4"
        Me.rbRiga4.Values.Text = "Riga 4"
        'rbRiga3
        Me.rbRiga3.AutoSize = False
        Me.rbRiga3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRiga3.Location = New System.Drawing.Point(3, 59)
        Me.rbRiga3.Name = "rbRiga3"
        Me.rbRiga3.Size = New System.Drawing.Size(64, 22)
        Me.rbRiga3.TabIndex = 2
        Me.rbRiga3.Tag = "3"
        Me.rbRiga3.Values.Text = "Riga 3"
        'rbRiga2
        Me.rbRiga2.AutoSize = False
        Me.rbRiga2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRiga2.Location = New System.Drawing.Point(3, 31)
        Me.rbRiga2.Name = "rbRiga2"
        Me.rbRiga2.Size = New System.Drawing.Size(64, 22)
        Me.rbRiga2.TabIndex = 1
        Me.rbRiga2.Tag = "2"
        Me.rbRiga2.Values.Text = "Riga 2"
        'rbRiga1
        Me.rbRiga1.AutoSize = False
        Me.rbRiga1.Checked = True
        Me.rbRiga1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRiga1.Location = New System.Drawing.Point(3, 3)
        Me.rbRiga1.Name = "rbRiga1"
        Me.rbRiga1.Size = New System.Drawing.Size(64, 22)
        Me.rbRiga1.TabIndex = 0
        Me.rbRiga1.Tag = "1"
        Me.rbRiga1.Values.Text = "Riga 1"
        'PanelRiga
        Me.PanelRiga.Location = New System.Drawing.Point(80, 5)
        Me.PanelRiga.Name = "PanelRiga"
        'PanelRiga.Panel
        Me.PanelRiga.Panel.Controls.Add(Me.txtTesto)
        Me.PanelRiga.Panel.Controls.Add(Me.lblAnteprima)
        Me.PanelRiga.Panel.Controls.Add(Me.lblTesto)
        Me.PanelRiga.Panel.Controls.Add(Me.txtValoreBitP)
        Me.PanelRiga.Panel.Controls.Add(Me.cmbPortaCOMP)
        Me.PanelRiga.Panel.Controls.Add(Me.cmbIndPLCP)
        Me.PanelRiga.Panel.Controls.Add(Me.lblPortaCOMP)
        Me.PanelRiga.Panel.Controls.Add(Me.lblIndPLCP)
        Me.PanelRiga.Panel.Controls.Add(Me.cmbMacroP)
        Me.PanelRiga.Panel.Controls.Add(Me.lblValoreBitP)
        Me.PanelRiga.Panel.Controls.Add(Me.lblPaginaDATAP)
        Me.PanelRiga.Panel.Controls.Add(Me.lblMacroP)
        Me.PanelRiga.Panel.Controls.Add(Me.cmbComMacPrintP)
        Me.PanelRiga.Panel.Controls.Add(Me.txtPaginaDATAP)
        Me.PanelRiga.Panel.Controls.Add(Me.picAnteprima)
        Me.PanelRiga.Size = New System.Drawing.Size(487, 206)
        Me.PanelRiga.TabIndex = 2
        Me.PanelRiga.Text = "Riga"
        Me.PanelRiga.Values.Heading = "Riga"
        Me.PanelRiga.Values.Image = CType(resources.GetObject("PanelRiga.Values.Image"), System.Drawing.Image)
        'txtTesto
        Me.txtTesto.Location = New System.Drawing.Point(105, 5)
        Me.txtTesto.MaxLength = 40
        Me.txtTesto.Name = "txtTesto"
        Me.txtTesto.Size = New System.Drawing.Size(374, 20)
        Me.txtTesto.TabIndex = 5
        Me.txtTesto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblAnteprima
        Me.lblAnteprima.AutoSize = False
        Me.lblAnteprima.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblAnteprima.Location = New System.Drawing.Point(3, 30)
        Me.lblAnteprima.Name = "lblAnteprima"
        Me.lblAnteprima.Size = New System.Drawing.Size(96, 64)
        Me.lblAnteprima.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAnteprima.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAnteprima.TabIndex = 1
        Me.lblAnteprima.Values.Image = CType(resources.GetObject("lblAnteprima.Values.Image"), System.Drawing.Image)
        Me.lblAnteprima.Values.Text = "Anteprima : "
        'lblTesto
        Me.lblTesto.AutoSize = False
        Me.lblTesto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTesto.Location = New System.Drawing.Point(3, 4)
        Me.lblTesto.Name = "lblTesto"
        Me.lblTesto.Size = New System.Drawing.Size(96, 21)
        Me.lblTesto.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTesto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTesto.TabIndex = 0
        Me.lblTesto.Values.Image = CType(resources.GetObject("lblTesto.Values.Image"), System.Drawing.Image)
        Me.lblTesto.Values.Text = "Testo : "
        'txtValoreBitP
        Me.txtValoreBitP.Location = New System.Drawing.Point(105, 153)
        Me.txtValoreBitP.MaxLength = 5
        Me.txtValoreBitP.Name = "txtValoreBitP"
        Me.txtValoreBitP.Size = New System.Drawing.Size(140, 20)
        Me.txtValoreBitP.TabIndex = 8
        Me.txtValoreBitP.Text = "0"
        Me.txtValoreBitP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbPortaCOMP
        Me.cmbPortaCOMP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortaCOMP.DropDownWidth = 194
        Me.cmbPortaCOMP.Location = New System.Drawing.Point(354, 152)
        Me.cmbPortaCOMP.Name = "cmbPortaCOMP"
        Me.cmbPortaCOMP.Size = New System.Drawing.Size(126, 21)
        Me.cmbPortaCOMP.TabIndex = 12
        'cmbIndPLCP
        Me.cmbIndPLCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPLCP.DropDownWidth = 194
        Me.cmbIndPLCP.Location = New System.Drawing.Point(354, 126)
        Me.cmbIndPLCP.Name = "cmbIndPLCP"
        Me.cmbIndPLCP.Size = New System.Drawing.Size(126, 21)
        Me.cmbIndPLCP.TabIndex = 11
        'lblPortaCOMP
        Me.lblPortaCOMP.AutoSize = False
        Me.lblPortaCOMP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPortaCOMP.Location = New System.Drawing.Point(252, 153)
        Me.lblPortaCOMP.Name = "lblPortaCOMP"
        Me.lblPortaCOMP.Size = New System.Drawing.Size(96, 21)
        Me.lblPortaCOMP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPortaCOMP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPortaCOMP.TabIndex = 10
        Me.lblPortaCOMP.Values.Text = "Porta COM :"
        'lblIndPLCP
        Me.lblIndPLCP.AutoSize = False
        Me.lblIndPLCP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblIndPLCP.Location = New System.Drawing.Point(252, 126)
        Me.lblIndPLCP.Name = "lblIndPLCP"
        Me.lblIndPLCP.Size = New System.Drawing.Size(96, 21)
        Me.lblIndPLCP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndPLCP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndPLCP.TabIndex = 9
        Me.lblIndPLCP.Values.Text = "Indirizzo PLC :"
        'cmbMacroP
        Me.cmbMacroP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMacroP.DropDownWidth = 194
        Me.cmbMacroP.Location = New System.Drawing.Point(105, 100)
        Me.cmbMacroP.Name = "cmbMacroP"
        Me.cmbMacroP.Size = New System.Drawing.Size(374, 21)
        Me.cmbMacroP.TabIndex = 6
        'lblValoreBitP
        Me.lblValoreBitP.AutoSize = False
        Me.lblValoreBitP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValoreBitP.Location = New System.Drawing.Point(3, 153)
        Me.lblValoreBitP.Name = "lblValoreBitP"
        Me.lblValoreBitP.Size = New System.Drawing.Size(96, 21)
        Me.lblValoreBitP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValoreBitP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValoreBitP.TabIndex = 4
        Me.lblValoreBitP.Values.Text = "Valore :"
        'lblPaginaDATAP
        Me.lblPaginaDATAP.AutoSize = False
        Me.lblPaginaDATAP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPaginaDATAP.Location = New System.Drawing.Point(3, 127)
        Me.lblPaginaDATAP.Name = "lblPaginaDATAP"
        Me.lblPaginaDATAP.Size = New System.Drawing.Size(96, 21)
        Me.lblPaginaDATAP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPaginaDATAP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPaginaDATAP.TabIndex = 3
        Me.lblPaginaDATAP.Values.Text = "DATA :"
        'lblMacroP
        Me.lblMacroP.AutoSize = False
        Me.lblMacroP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblMacroP.Location = New System.Drawing.Point(3, 100)
        Me.lblMacroP.Name = "lblMacroP"
        Me.lblMacroP.Size = New System.Drawing.Size(96, 21)
        Me.lblMacroP.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMacroP.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMacroP.TabIndex = 2
        Me.lblMacroP.Values.Text = "Macro :"
        'cmbComMacPrintP
        Me.cmbComMacPrintP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComMacPrintP.DropDownWidth = 194
        Me.cmbComMacPrintP.Location = New System.Drawing.Point(105, 127)
        Me.cmbComMacPrintP.Name = "cmbComMacPrintP"
        Me.cmbComMacPrintP.Size = New System.Drawing.Size(140, 21)
        Me.cmbComMacPrintP.TabIndex = 7
        'txtPaginaDATAP
        Me.txtPaginaDATAP.Location = New System.Drawing.Point(105, 127)
        Me.txtPaginaDATAP.MaxLength = 5
        Me.txtPaginaDATAP.Name = "txtPaginaDATAP"
        Me.txtPaginaDATAP.Size = New System.Drawing.Size(140, 20)
        Me.txtPaginaDATAP.TabIndex = 9
        Me.txtPaginaDATAP.Text = "0"
        Me.txtPaginaDATAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'picAnteprima
        Me.picAnteprima.BackColor = System.Drawing.Color.LemonChiffon
        Me.picAnteprima.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAnteprima.Location = New System.Drawing.Point(105, 30)
        Me.picAnteprima.Name = "picAnteprima"
        Me.picAnteprima.Size = New System.Drawing.Size(374, 64)
        Me.picAnteprima.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnteprima.TabIndex = 149
        Me.picAnteprima.TabStop = False
        'GroupBoxCaratteriSpeciali
        Me.GroupBoxCaratteriSpeciali.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxCaratteriSpeciali.Location = New System.Drawing.Point(573, 8)
        Me.GroupBoxCaratteriSpeciali.Name = "GroupBoxCaratteriSpeciali"
        'GroupBoxCaratteriSpeciali.Panel
        Me.GroupBoxCaratteriSpeciali.Panel.Controls.Add(Me.lwCaratteriSpeciali)
        Me.GroupBoxCaratteriSpeciali.Size = New System.Drawing.Size(158, 203)
        Me.GroupBoxCaratteriSpeciali.TabIndex = 0
        Me.GroupBoxCaratteriSpeciali.Text = "Caratteri Speciali"
        Me.GroupBoxCaratteriSpeciali.Values.Heading = "Caratteri Speciali"
        Me.GroupBoxCaratteriSpeciali.Values.Image = CType(resources.GetObject("GroupBoxCaratteriSpeciali.Values.Image"), System.Drawing.Image)
        'lwCaratteriSpeciali
        Me.lwCaratteriSpeciali.BackColor = System.Drawing.Color.White
        Me.lwCaratteriSpeciali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lwCaratteriSpeciali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lwCaratteriSpeciali.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lwCaratteriSpeciali.ForeColor = System.Drawing.Color.Black
        Me.lwCaratteriSpeciali.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lwCaratteriSpeciali.Location = New System.Drawing.Point(0, 0)
        Me.lwCaratteriSpeciali.MultiSelect = False
        Me.lwCaratteriSpeciali.Name = "lwCaratteriSpeciali"
        Me.lwCaratteriSpeciali.Size = New System.Drawing.Size(154, 181)
        Me.lwCaratteriSpeciali.TabIndex = 0
        Me.lwCaratteriSpeciali.UseCompatibleStateImageBehavior = False
        'GroupBoxGrafica
        Me.GroupBoxGrafica.Location = New System.Drawing.Point(12, 478)
        Me.GroupBoxGrafica.Name = "GroupBoxGrafica"
        'GroupBoxGrafica.Panel
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblBackColor)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblForeColor)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.cmbFont)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblSfondo)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblColore)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblFont)
        Me.GroupBoxGrafica.Size = New System.Drawing.Size(457, 87)
        Me.GroupBoxGrafica.TabIndex = 3
        Me.GroupBoxGrafica.Text = "Impostazioni Grafiche"
        Me.GroupBoxGrafica.Values.Heading = "Impostazioni Grafiche"
        Me.GroupBoxGrafica.Values.Image = CType(resources.GetObject("GroupBoxGrafica.Values.Image"), System.Drawing.Image)
        'lblBackColor
        Me.lblBackColor.BackColor = System.Drawing.Color.White
        Me.lblBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackColor.Location = New System.Drawing.Point(302, 34)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(122, 21)
        Me.lblBackColor.TabIndex = 5
        'lblForeColor
        Me.lblForeColor.BackColor = System.Drawing.Color.Black
        Me.lblForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForeColor.Location = New System.Drawing.Point(302, 7)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(122, 21)
        Me.lblForeColor.TabIndex = 4
        'cmbFont
        Me.cmbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFont.DropDownWidth = 194
        Me.cmbFont.Items.AddRange(New Object() {"Standard", "Arial", "Arial Bold", "Comic Sans", "Comic Sans Bold", "Ocra", "Ocra Bold", "Wes", "Impact"})
        Me.cmbFont.Location = New System.Drawing.Point(28, 30)
        Me.cmbFont.Name = "cmbFont"
        Me.cmbFont.Size = New System.Drawing.Size(185, 21)
        Me.cmbFont.TabIndex = 1
        'lblSfondo
        Me.lblSfondo.AutoSize = False
        Me.lblSfondo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSfondo.Location = New System.Drawing.Point(236, 34)
        Me.lblSfondo.Name = "lblSfondo"
        Me.lblSfondo.Size = New System.Drawing.Size(60, 21)
        Me.lblSfondo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSfondo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSfondo.TabIndex = 3
        Me.lblSfondo.Values.Text = "Sfondo : "
        'lblColore
        Me.lblColore.AutoSize = False
        Me.lblColore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblColore.Location = New System.Drawing.Point(236, 7)
        Me.lblColore.Name = "lblColore"
        Me.lblColore.Size = New System.Drawing.Size(60, 21)
        Me.lblColore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblColore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColore.TabIndex = 2
        Me.lblColore.Values.Text = "Colore : "
        'lblFont
        Me.lblFont.AutoSize = False
        Me.lblFont.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblFont.Location = New System.Drawing.Point(28, 9)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(60, 21)
        Me.lblFont.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFont.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFont.TabIndex = 0
        Me.lblFont.Values.Text = "Font : "
        'lblTitolo
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(792, 32)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Impostazioni Menu a Tendina"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'btnAnnulla
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(686, 575)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 6
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        'btnOK
        Me.btnOK.Location = New System.Drawing.Point(586, 575)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        'ToolTipHelp
        Me.ToolTipHelp.AutomaticDelay = 50
        Me.ToolTipHelp.AutoPopDelay = 30000
        Me.ToolTipHelp.BackColor = System.Drawing.Color.Khaki
        Me.ToolTipHelp.ForeColor = System.Drawing.Color.Black
        Me.ToolTipHelp.InitialDelay = 50
        Me.ToolTipHelp.ReshowDelay = 10
        Me.ToolTipHelp.ShowAlways = True
        Me.ToolTipHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipHelp.ToolTipTitle = "Help :"
        'frmMenuTendina
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(792, 631)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelTendina)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmMenuTendina"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Menu a Tendina"
        CType(Me.PanelTendina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTendina.ResumeLayout(False)
        CType(Me.GroupBoxMenuTendina.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxMenuTendina.Panel.ResumeLayout(False)
        Me.GroupBoxMenuTendina.Panel.PerformLayout()
        CType(Me.GroupBoxMenuTendina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxMenuTendina.ResumeLayout(False)
        CType(Me.picFreccia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumSotto6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumSotto5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumSotto4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumSotto3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumSotto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumElementi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDimCarattere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumSotto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxTastiera.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTastiera.Panel.ResumeLayout(False)
        CType(Me.GroupBoxTastiera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTastiera.ResumeLayout(False)
        CType(Me.GroupBoxImpostazioni.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpostazioni.Panel.ResumeLayout(False)
        CType(Me.GroupBoxImpostazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpostazioni.ResumeLayout(False)
        CType(Me.PanelRighe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRighe.ResumeLayout(False)
        CType(Me.PanelRiga.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRiga.Panel.ResumeLayout(False)
        Me.PanelRiga.Panel.PerformLayout()
        CType(Me.PanelRiga, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRiga.ResumeLayout(False)
        CType(Me.cmbPortaCOMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIndPLCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMacroP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbComMacPrintP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnteprima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxCaratteriSpeciali.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCaratteriSpeciali.Panel.ResumeLayout(False)
        CType(Me.GroupBoxCaratteriSpeciali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCaratteriSpeciali.ResumeLayout(False)
        CType(Me.GroupBoxGrafica.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGrafica.Panel.ResumeLayout(False)
        CType(Me.GroupBoxGrafica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGrafica.ResumeLayout(False)
        CType(Me.cmbFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
