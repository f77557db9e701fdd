Imports ComponentFactory.Krypton.Toolkit

Partial Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariabile))
        Me.PanelVariabile = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GroupBoxIndex = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtNumElementi = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblDATAIndex = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIndIndice = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNumElementi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndIndice = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkHIDDEN = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.btnSalvaComm = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblIndirizzoVar = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCommento = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommento = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnScriviSimb = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfogliaData = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScriviNomeInSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCopiaVar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbCopiaVar = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblCopiaVar = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPixel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndStrumento = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIndStrumento = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtRef1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtRef0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbDivAsseY = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbDivAsseX = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbNumRef = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbNumCurve = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbUpdateTime = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblRef1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblRef0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDivAsseY = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDivAsseX = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumRef = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumCurve = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUpdateTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbComPort = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbIndPLC = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbBitIndex = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbDimensione = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbCifreDecimali = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbCifreIntere = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblComPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndPLC = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblBitIndex = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDimensione = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblCifreDecimali = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblCifreIntere = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblVarExt = New System.Windows.Forms.Label()
        Me.GroupBoxImpostazioni = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chkSWAP = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkPWD = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkINIBIT = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRIC = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSCALE = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkINDEX = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkENG = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkOMR_HEX = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIMM = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkREM = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRFS = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkENA = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbAreaVar = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbTipoVar = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txtIndirizzoVar = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeVar = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtDescrizione = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblAreaVar = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTipoVar = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNomeVar = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDescrizione = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ToolStripVariabile = New System.Windows.Forms.ToolStrip()
        Me.tsbEsci = New System.Windows.Forms.ToolStripButton()
        Me.tsbSalva = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEditorStringhe = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditorImmagini = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVarEsterne = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.rbINV = New System.Windows.Forms.RadioButton()
        Me.rbNORM = New System.Windows.Forms.RadioButton()
        Me.GroupBoxENG = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.dudENGz = New System.Windows.Forms.DomainUpDown()
        Me.dudENGy = New System.Windows.Forms.DomainUpDown()
        Me.dudENGx = New System.Windows.Forms.DomainUpDown()
        Me.txtENGz = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblENGc = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblENGb = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtENGy = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblENGa = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtENGx = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblValoreB = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValoreA = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbIndirizzoVar = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.PanelMinMax = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnMassimo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.rbHEX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbDEC = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblMinimo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMassimo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDECHEX = New System.Windows.Forms.Label()
        Me.dudMinimo = New System.Windows.Forms.DomainUpDown()
        Me.txtMinimo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.dudMassimo = New System.Windows.Forms.DomainUpDown()
        Me.txtMassimo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtMinREM = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtMaxREM = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbMinREM = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbMaxREM = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumeroStrObj = New System.Windows.Forms.Label()
        Me.PanelIsto3D = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rb3D = New System.Windows.Forms.RadioButton()
        Me.rb2D = New System.Windows.Forms.RadioButton()
        Me.lblHelpDataRead = New System.Windows.Forms.Label()
        Me.lblUDM_UpdateTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxSCALE = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.GroupBoxScaleBit = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblBitZero = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtBitZero = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblDATAd = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDATAc = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtBitRef = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblBitRef = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxScaleVal = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblDATAb = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValZero = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtValRef = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblDATAa = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValRef = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtValZero = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelMovingOBJ = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblMovingMinX = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMovingMinX = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtMovingMaxX = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblMovingMaxX = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMovingMinY = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblMovingMinY = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMovingMaxY = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblMovingMaxY = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtVTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblVTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtVDelta = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblVDelta = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUdmTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.PanelVariabile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVariabile.SuspendLayout()
        CType(Me.GroupBoxIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxIndex.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxIndex.Panel.SuspendLayout()
        Me.GroupBoxIndex.SuspendLayout()
        CType(Me.cmbCopiaVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDivAsseY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDivAsseX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumCurve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbComPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIndPLC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBitIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDimensione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCifreDecimali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCifreIntere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpostazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpostazioni.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxImpostazioni.Panel.SuspendLayout()
        Me.GroupBoxImpostazioni.SuspendLayout()
        CType(Me.cmbAreaVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripVariabile.SuspendLayout()
        CType(Me.GroupBoxENG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxENG.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxENG.Panel.SuspendLayout()
        Me.GroupBoxENG.SuspendLayout()
        CType(Me.cmbIndirizzoVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelMinMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMinMax.SuspendLayout()
        CType(Me.PanelIsto3D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIsto3D.SuspendLayout()
        CType(Me.GroupBoxSCALE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxSCALE.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSCALE.Panel.SuspendLayout()
        Me.GroupBoxSCALE.SuspendLayout()
        CType(Me.GroupBoxScaleBit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxScaleBit.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxScaleBit.Panel.SuspendLayout()
        Me.GroupBoxScaleBit.SuspendLayout()
        CType(Me.GroupBoxScaleVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxScaleVal.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxScaleVal.Panel.SuspendLayout()
        Me.GroupBoxScaleVal.SuspendLayout()
        CType(Me.PanelMovingOBJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMovingOBJ.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelVariabile
        '
        Me.PanelVariabile.Controls.Add(Me.PanelMovingOBJ)
        Me.PanelVariabile.Controls.Add(Me.GroupBoxIndex)
        Me.PanelVariabile.Controls.Add(Me.chkHIDDEN)
        Me.PanelVariabile.Controls.Add(Me.btnSalvaComm)
        Me.PanelVariabile.Controls.Add(Me.lblIndirizzoVar)
        Me.PanelVariabile.Controls.Add(Me.lblSimbolico)
        Me.PanelVariabile.Controls.Add(Me.txtCommento)
        Me.PanelVariabile.Controls.Add(Me.lblCommento)
        Me.PanelVariabile.Controls.Add(Me.btnScriviSimb)
        Me.PanelVariabile.Controls.Add(Me.btnSfogliaData)
        Me.PanelVariabile.Controls.Add(Me.btnScriviNomeInSimbolico)
        Me.PanelVariabile.Controls.Add(Me.btnCopiaVar)
        Me.PanelVariabile.Controls.Add(Me.cmbCopiaVar)
        Me.PanelVariabile.Controls.Add(Me.lblCopiaVar)
        Me.PanelVariabile.Controls.Add(Me.lblPixel)
        Me.PanelVariabile.Controls.Add(Me.lblIndStrumento)
        Me.PanelVariabile.Controls.Add(Me.txtIndStrumento)
        Me.PanelVariabile.Controls.Add(Me.txtRef1)
        Me.PanelVariabile.Controls.Add(Me.txtRef0)
        Me.PanelVariabile.Controls.Add(Me.cmbDivAsseY)
        Me.PanelVariabile.Controls.Add(Me.cmbDivAsseX)
        Me.PanelVariabile.Controls.Add(Me.cmbNumRef)
        Me.PanelVariabile.Controls.Add(Me.cmbNumCurve)
        Me.PanelVariabile.Controls.Add(Me.cmbUpdateTime)
        Me.PanelVariabile.Controls.Add(Me.lblRef1)
        Me.PanelVariabile.Controls.Add(Me.lblRef0)
        Me.PanelVariabile.Controls.Add(Me.lblDivAsseY)
        Me.PanelVariabile.Controls.Add(Me.lblDivAsseX)
        Me.PanelVariabile.Controls.Add(Me.lblNumRef)
        Me.PanelVariabile.Controls.Add(Me.lblNumCurve)
        Me.PanelVariabile.Controls.Add(Me.lblUpdateTime)
        Me.PanelVariabile.Controls.Add(Me.cmbComPort)
        Me.PanelVariabile.Controls.Add(Me.cmbIndPLC)
        Me.PanelVariabile.Controls.Add(Me.cmbBitIndex)
        Me.PanelVariabile.Controls.Add(Me.cmbDimensione)
        Me.PanelVariabile.Controls.Add(Me.cmbCifreDecimali)
        Me.PanelVariabile.Controls.Add(Me.cmbCifreIntere)
        Me.PanelVariabile.Controls.Add(Me.lblComPort)
        Me.PanelVariabile.Controls.Add(Me.lblIndPLC)
        Me.PanelVariabile.Controls.Add(Me.lblBitIndex)
        Me.PanelVariabile.Controls.Add(Me.lblDimensione)
        Me.PanelVariabile.Controls.Add(Me.lblCifreDecimali)
        Me.PanelVariabile.Controls.Add(Me.lblCifreIntere)
        Me.PanelVariabile.Controls.Add(Me.lblVarExt)
        Me.PanelVariabile.Controls.Add(Me.GroupBoxImpostazioni)
        Me.PanelVariabile.Controls.Add(Me.cmbAreaVar)
        Me.PanelVariabile.Controls.Add(Me.cmbTipoVar)
        Me.PanelVariabile.Controls.Add(Me.txtIndirizzoVar)
        Me.PanelVariabile.Controls.Add(Me.txtNomeVar)
        Me.PanelVariabile.Controls.Add(Me.txtSimbolico)
        Me.PanelVariabile.Controls.Add(Me.txtDescrizione)
        Me.PanelVariabile.Controls.Add(Me.lblAreaVar)
        Me.PanelVariabile.Controls.Add(Me.lblTipoVar)
        Me.PanelVariabile.Controls.Add(Me.lblNomeVar)
        Me.PanelVariabile.Controls.Add(Me.lblDescrizione)
        Me.PanelVariabile.Controls.Add(Me.ToolStripVariabile)
        Me.PanelVariabile.Controls.Add(Me.rbINV)
        Me.PanelVariabile.Controls.Add(Me.rbNORM)
        Me.PanelVariabile.Controls.Add(Me.GroupBoxENG)
        Me.PanelVariabile.Controls.Add(Me.cmbIndirizzoVar)
        Me.PanelVariabile.Controls.Add(Me.PanelMinMax)
        Me.PanelVariabile.Controls.Add(Me.lblNumeroStrObj)
        Me.PanelVariabile.Controls.Add(Me.PanelIsto3D)
        Me.PanelVariabile.Controls.Add(Me.lblHelpDataRead)
        Me.PanelVariabile.Controls.Add(Me.lblUDM_UpdateTime)
        Me.PanelVariabile.Controls.Add(Me.GroupBoxSCALE)
        Me.PanelVariabile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVariabile.Location = New System.Drawing.Point(0, 0)
        Me.PanelVariabile.Name = "PanelVariabile"
        Me.PanelVariabile.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.PanelVariabile.Size = New System.Drawing.Size(764, 626)
        Me.PanelVariabile.TabIndex = 0
        '
        'GroupBoxIndex
        '
        Me.GroupBoxIndex.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.GroupBoxIndex.Location = New System.Drawing.Point(418, 376)
        Me.GroupBoxIndex.Name = "GroupBoxIndex"
        '
        'GroupBoxIndex.Panel
        '
        Me.GroupBoxIndex.Panel.Controls.Add(Me.txtNumElementi)
        Me.GroupBoxIndex.Panel.Controls.Add(Me.lblDATAIndex)
        Me.GroupBoxIndex.Panel.Controls.Add(Me.txtIndIndice)
        Me.GroupBoxIndex.Panel.Controls.Add(Me.lblNumElementi)
        Me.GroupBoxIndex.Panel.Controls.Add(Me.lblIndIndice)
        Me.GroupBoxIndex.Size = New System.Drawing.Size(339, 77)
        Me.GroupBoxIndex.TabIndex = 57
        Me.GroupBoxIndex.Text = "INDEX"
        Me.GroupBoxIndex.Values.Heading = "INDEX"
        '
        'txtNumElementi
        '
        Me.txtNumElementi.Location = New System.Drawing.Point(229, 30)
        Me.txtNumElementi.MaxLength = 5
        Me.txtNumElementi.Name = "txtNumElementi"
        Me.txtNumElementi.Size = New System.Drawing.Size(53, 20)
        Me.txtNumElementi.TabIndex = 4
        Me.txtNumElementi.Text = "0"
        Me.txtNumElementi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDATAIndex
        '
        Me.lblDATAIndex.AutoSize = False
        Me.lblDATAIndex.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDATAIndex.Location = New System.Drawing.Point(176, 4)
        Me.lblDATAIndex.Name = "lblDATAIndex"
        Me.lblDATAIndex.Size = New System.Drawing.Size(47, 21)
        Me.lblDATAIndex.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAIndex.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAIndex.TabIndex = 1
        Me.lblDATAIndex.Values.Text = "DATA"
        '
        'txtIndIndice
        '
        Me.txtIndIndice.Location = New System.Drawing.Point(229, 4)
        Me.txtIndIndice.MaxLength = 5
        Me.txtIndIndice.Name = "txtIndIndice"
        Me.txtIndIndice.Size = New System.Drawing.Size(53, 20)
        Me.txtIndIndice.TabIndex = 2
        Me.txtIndIndice.Text = "00"
        Me.txtIndIndice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNumElementi
        '
        Me.lblNumElementi.AutoSize = False
        Me.lblNumElementi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblNumElementi.Location = New System.Drawing.Point(52, 30)
        Me.lblNumElementi.Name = "lblNumElementi"
        Me.lblNumElementi.Size = New System.Drawing.Size(118, 21)
        Me.lblNumElementi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumElementi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumElementi.TabIndex = 3
        Me.lblNumElementi.Values.Text = "Num. Elementi :"
        '
        'lblIndIndice
        '
        Me.lblIndIndice.AutoSize = False
        Me.lblIndIndice.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblIndIndice.Location = New System.Drawing.Point(52, 4)
        Me.lblIndIndice.Name = "lblIndIndice"
        Me.lblIndIndice.Size = New System.Drawing.Size(118, 21)
        Me.lblIndIndice.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndIndice.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndIndice.TabIndex = 0
        Me.lblIndIndice.Values.Text = "Indirizzo Indice :"
        '
        'chkHIDDEN
        '
        Me.chkHIDDEN.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkHIDDEN.Location = New System.Drawing.Point(422, 349)
        Me.chkHIDDEN.Name = "chkHIDDEN"
        Me.chkHIDDEN.Size = New System.Drawing.Size(227, 16)
        Me.chkHIDDEN.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHIDDEN.TabIndex = 85
        Me.chkHIDDEN.Text = "HIDDEN : Valore nascosto da""*"""
        Me.chkHIDDEN.Values.Text = "HIDDEN : Valore nascosto da""*"""
        '
        'btnSalvaComm
        '
        Me.btnSalvaComm.Location = New System.Drawing.Point(422, 287)
        Me.btnSalvaComm.Name = "btnSalvaComm"
        Me.btnSalvaComm.Size = New System.Drawing.Size(174, 24)
        Me.btnSalvaComm.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.TabIndex = 53
        Me.btnSalvaComm.Values.Image = CType(resources.GetObject("btnSalvaComm.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm.Values.Text = "Salva Commento [F5]"
        '
        'lblIndirizzoVar
        '
        Me.lblIndirizzoVar.AutoSize = False
        Me.lblIndirizzoVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblIndirizzoVar.Location = New System.Drawing.Point(12, 237)
        Me.lblIndirizzoVar.Name = "lblIndirizzoVar"
        Me.lblIndirizzoVar.Size = New System.Drawing.Size(110, 21)
        Me.lblIndirizzoVar.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzoVar.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzoVar.TabIndex = 38
        Me.lblIndirizzoVar.Values.Image = CType(resources.GetObject("lblIndirizzoVar.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzoVar.Values.Text = "Indirizzo :"
        '
        'lblSimbolico
        '
        Me.lblSimbolico.AutoSize = False
        Me.lblSimbolico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblSimbolico.Location = New System.Drawing.Point(12, 265)
        Me.lblSimbolico.Name = "lblSimbolico"
        Me.lblSimbolico.Size = New System.Drawing.Size(110, 21)
        Me.lblSimbolico.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico.TabIndex = 46
        Me.lblSimbolico.Values.Image = CType(resources.GetObject("lblSimbolico.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico.Values.Text = "Simbolico : "
        '
        'txtCommento
        '
        Me.txtCommento.Location = New System.Drawing.Point(122, 291)
        Me.txtCommento.MaxLength = 40
        Me.txtCommento.Name = "txtCommento"
        Me.txtCommento.Size = New System.Drawing.Size(294, 20)
        Me.txtCommento.TabIndex = 52
        Me.txtCommento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCommento
        '
        Me.lblCommento.AutoSize = False
        Me.lblCommento.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblCommento.Location = New System.Drawing.Point(12, 292)
        Me.lblCommento.Name = "lblCommento"
        Me.lblCommento.Size = New System.Drawing.Size(110, 21)
        Me.lblCommento.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento.TabIndex = 51
        Me.lblCommento.Values.Image = CType(resources.GetObject("lblCommento.Values.Image"), System.Drawing.Image)
        Me.lblCommento.Values.Text = "Commento : "
        '
        'btnScriviSimb
        '
        Me.btnScriviSimb.Location = New System.Drawing.Point(242, 262)
        Me.btnScriviSimb.Name = "btnScriviSimb"
        Me.btnScriviSimb.Size = New System.Drawing.Size(174, 24)
        Me.btnScriviSimb.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.TabIndex = 48
        Me.btnScriviSimb.Values.Image = CType(resources.GetObject("btnScriviSimb.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb.Values.Text = "Scrivi Simbolico [F4]"
        '
        'btnSfogliaData
        '
        Me.btnSfogliaData.Location = New System.Drawing.Point(301, 236)
        Me.btnSfogliaData.Name = "btnSfogliaData"
        Me.btnSfogliaData.Size = New System.Drawing.Size(115, 24)
        Me.btnSfogliaData.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaData.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.TabIndex = 41
        Me.btnSfogliaData.Values.Image = CType(resources.GetObject("btnSfogliaData.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaData.Values.Text = "Sfoglia ... [F6]"
        '
        'btnScriviNomeInSimbolico
        '
        Me.btnScriviNomeInSimbolico.Location = New System.Drawing.Point(248, 101)
        Me.btnScriviNomeInSimbolico.Name = "btnScriviNomeInSimbolico"
        Me.btnScriviNomeInSimbolico.Size = New System.Drawing.Size(307, 24)
        Me.btnScriviNomeInSimbolico.TabIndex = 8
        Me.btnScriviNomeInSimbolico.Values.Image = CType(resources.GetObject("btnScriviNomeInSimbolico.Values.Image"), System.Drawing.Image)
        Me.btnScriviNomeInSimbolico.Values.Text = "Scrivi il ""Nome Variabile"" nel Simbolico"
        '
        'btnCopiaVar
        '
        Me.btnCopiaVar.Location = New System.Drawing.Point(561, 48)
        Me.btnCopiaVar.Name = "btnCopiaVar"
        Me.btnCopiaVar.Size = New System.Drawing.Size(128, 24)
        Me.btnCopiaVar.TabIndex = 3
        Me.btnCopiaVar.Values.Image = CType(resources.GetObject("btnCopiaVar.Values.Image"), System.Drawing.Image)
        Me.btnCopiaVar.Values.Text = "Copia"
        Me.btnCopiaVar.Visible = False
        '
        'cmbCopiaVar
        '
        Me.cmbCopiaVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCopiaVar.DropDownWidth = 194
        Me.cmbCopiaVar.Location = New System.Drawing.Point(248, 50)
        Me.cmbCopiaVar.Name = "cmbCopiaVar"
        Me.cmbCopiaVar.Size = New System.Drawing.Size(307, 21)
        Me.cmbCopiaVar.TabIndex = 2
        Me.cmbCopiaVar.Visible = False
        '
        'lblCopiaVar
        '
        Me.lblCopiaVar.AutoSize = False
        Me.lblCopiaVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblCopiaVar.Location = New System.Drawing.Point(12, 50)
        Me.lblCopiaVar.Name = "lblCopiaVar"
        Me.lblCopiaVar.Size = New System.Drawing.Size(230, 21)
        Me.lblCopiaVar.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCopiaVar.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCopiaVar.TabIndex = 1
        Me.lblCopiaVar.Values.Text = "Copia le impostazioni dalla variabile :"
        Me.lblCopiaVar.Visible = False
        '
        'lblPixel
        '
        Me.lblPixel.AutoSize = False
        Me.lblPixel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblPixel.Location = New System.Drawing.Point(584, 186)
        Me.lblPixel.Name = "lblPixel"
        Me.lblPixel.Size = New System.Drawing.Size(38, 21)
        Me.lblPixel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPixel.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPixel.TabIndex = 29
        Me.lblPixel.Values.Text = "Pixel"
        Me.lblPixel.Visible = False
        '
        'lblIndStrumento
        '
        Me.lblIndStrumento.AutoSize = False
        Me.lblIndStrumento.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblIndStrumento.Location = New System.Drawing.Point(545, 265)
        Me.lblIndStrumento.Name = "lblIndStrumento"
        Me.lblIndStrumento.Size = New System.Drawing.Size(110, 21)
        Me.lblIndStrumento.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndStrumento.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndStrumento.TabIndex = 49
        Me.lblIndStrumento.Values.Text = "Ind. Strumento :"
        Me.lblIndStrumento.Visible = False
        '
        'txtIndStrumento
        '
        Me.txtIndStrumento.Location = New System.Drawing.Point(655, 265)
        Me.txtIndStrumento.MaxLength = 5
        Me.txtIndStrumento.Name = "txtIndStrumento"
        Me.txtIndStrumento.Size = New System.Drawing.Size(63, 20)
        Me.txtIndStrumento.TabIndex = 50
        Me.txtIndStrumento.Text = "0"
        Me.txtIndStrumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIndStrumento.Visible = False
        '
        'txtRef1
        '
        Me.txtRef1.Location = New System.Drawing.Point(655, 240)
        Me.txtRef1.MaxLength = 5
        Me.txtRef1.Name = "txtRef1"
        Me.txtRef1.Size = New System.Drawing.Size(63, 20)
        Me.txtRef1.TabIndex = 45
        Me.txtRef1.Text = "0"
        Me.txtRef1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRef0
        '
        Me.txtRef0.Location = New System.Drawing.Point(655, 213)
        Me.txtRef0.MaxLength = 5
        Me.txtRef0.Name = "txtRef0"
        Me.txtRef0.Size = New System.Drawing.Size(63, 20)
        Me.txtRef0.TabIndex = 36
        Me.txtRef0.Text = "0"
        Me.txtRef0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbDivAsseY
        '
        Me.cmbDivAsseY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDivAsseY.DropDownWidth = 194
        Me.cmbDivAsseY.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cmbDivAsseY.Location = New System.Drawing.Point(521, 186)
        Me.cmbDivAsseY.Name = "cmbDivAsseY"
        Me.cmbDivAsseY.Size = New System.Drawing.Size(63, 21)
        Me.cmbDivAsseY.TabIndex = 28
        '
        'cmbDivAsseX
        '
        Me.cmbDivAsseX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDivAsseX.DropDownWidth = 194
        Me.cmbDivAsseX.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cmbDivAsseX.Location = New System.Drawing.Point(521, 159)
        Me.cmbDivAsseX.Name = "cmbDivAsseX"
        Me.cmbDivAsseX.Size = New System.Drawing.Size(63, 21)
        Me.cmbDivAsseX.TabIndex = 21
        '
        'cmbNumRef
        '
        Me.cmbNumRef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumRef.DropDownWidth = 194
        Me.cmbNumRef.Items.AddRange(New Object() {"0", "1", "2"})
        Me.cmbNumRef.Location = New System.Drawing.Point(521, 238)
        Me.cmbNumRef.Name = "cmbNumRef"
        Me.cmbNumRef.Size = New System.Drawing.Size(63, 21)
        Me.cmbNumRef.TabIndex = 43
        '
        'cmbNumCurve
        '
        Me.cmbNumCurve.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumCurve.DropDownWidth = 194
        Me.cmbNumCurve.Items.AddRange(New Object() {"1", "2"})
        Me.cmbNumCurve.Location = New System.Drawing.Point(521, 211)
        Me.cmbNumCurve.Name = "cmbNumCurve"
        Me.cmbNumCurve.Size = New System.Drawing.Size(63, 21)
        Me.cmbNumCurve.TabIndex = 35
        '
        'cmbUpdateTime
        '
        Me.cmbUpdateTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUpdateTime.DropDownWidth = 194
        Me.cmbUpdateTime.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cmbUpdateTime.Location = New System.Drawing.Point(521, 132)
        Me.cmbUpdateTime.Name = "cmbUpdateTime"
        Me.cmbUpdateTime.Size = New System.Drawing.Size(63, 21)
        Me.cmbUpdateTime.TabIndex = 14
        '
        'lblRef1
        '
        Me.lblRef1.AutoSize = False
        Me.lblRef1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblRef1.Location = New System.Drawing.Point(590, 238)
        Me.lblRef1.Name = "lblRef1"
        Me.lblRef1.Size = New System.Drawing.Size(65, 21)
        Me.lblRef1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblRef1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRef1.TabIndex = 44
        Me.lblRef1.Values.Text = "Ref. 1 :"
        '
        'lblRef0
        '
        Me.lblRef0.AutoSize = False
        Me.lblRef0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblRef0.Location = New System.Drawing.Point(590, 211)
        Me.lblRef0.Name = "lblRef0"
        Me.lblRef0.Size = New System.Drawing.Size(65, 21)
        Me.lblRef0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblRef0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRef0.TabIndex = 37
        Me.lblRef0.Values.Text = "Ref. 0 :"
        '
        'lblDivAsseY
        '
        Me.lblDivAsseY.AutoSize = False
        Me.lblDivAsseY.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDivAsseY.Location = New System.Drawing.Point(422, 186)
        Me.lblDivAsseY.Name = "lblDivAsseY"
        Me.lblDivAsseY.Size = New System.Drawing.Size(99, 21)
        Me.lblDivAsseY.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDivAsseY.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDivAsseY.TabIndex = 26
        Me.lblDivAsseY.Values.Text = "Div Asse Y :"
        '
        'lblDivAsseX
        '
        Me.lblDivAsseX.AutoSize = False
        Me.lblDivAsseX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDivAsseX.Location = New System.Drawing.Point(422, 159)
        Me.lblDivAsseX.Name = "lblDivAsseX"
        Me.lblDivAsseX.Size = New System.Drawing.Size(99, 21)
        Me.lblDivAsseX.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDivAsseX.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDivAsseX.TabIndex = 20
        Me.lblDivAsseX.Values.Text = "Div Asse X :"
        '
        'lblNumRef
        '
        Me.lblNumRef.AutoSize = False
        Me.lblNumRef.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblNumRef.Location = New System.Drawing.Point(422, 238)
        Me.lblNumRef.Name = "lblNumRef"
        Me.lblNumRef.Size = New System.Drawing.Size(99, 21)
        Me.lblNumRef.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumRef.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumRef.TabIndex = 42
        Me.lblNumRef.Values.Text = "Num Ref :"
        '
        'lblNumCurve
        '
        Me.lblNumCurve.AutoSize = False
        Me.lblNumCurve.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblNumCurve.Location = New System.Drawing.Point(422, 211)
        Me.lblNumCurve.Name = "lblNumCurve"
        Me.lblNumCurve.Size = New System.Drawing.Size(99, 21)
        Me.lblNumCurve.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumCurve.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumCurve.TabIndex = 34
        Me.lblNumCurve.Values.Text = "Num Curve :"
        '
        'lblUpdateTime
        '
        Me.lblUpdateTime.AutoSize = False
        Me.lblUpdateTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblUpdateTime.Location = New System.Drawing.Point(422, 132)
        Me.lblUpdateTime.Name = "lblUpdateTime"
        Me.lblUpdateTime.Size = New System.Drawing.Size(99, 21)
        Me.lblUpdateTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUpdateTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUpdateTime.TabIndex = 13
        Me.lblUpdateTime.Values.Text = "Update Time :"
        '
        'cmbComPort
        '
        Me.cmbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComPort.DropDownWidth = 194
        Me.cmbComPort.Location = New System.Drawing.Point(122, 211)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(114, 21)
        Me.cmbComPort.TabIndex = 31
        Me.cmbComPort.Visible = False
        '
        'cmbIndPLC
        '
        Me.cmbIndPLC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndPLC.DropDownWidth = 194
        Me.cmbIndPLC.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmbIndPLC.Location = New System.Drawing.Point(347, 212)
        Me.cmbIndPLC.Name = "cmbIndPLC"
        Me.cmbIndPLC.Size = New System.Drawing.Size(63, 21)
        Me.cmbIndPLC.TabIndex = 33
        Me.cmbIndPLC.Visible = False
        '
        'cmbBitIndex
        '
        Me.cmbBitIndex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitIndex.DropDownWidth = 194
        Me.cmbBitIndex.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbBitIndex.Location = New System.Drawing.Point(347, 186)
        Me.cmbBitIndex.Name = "cmbBitIndex"
        Me.cmbBitIndex.Size = New System.Drawing.Size(63, 21)
        Me.cmbBitIndex.TabIndex = 25
        '
        'cmbDimensione
        '
        Me.cmbDimensione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimensione.DropDownWidth = 194
        Me.cmbDimensione.Items.AddRange(New Object() {"WORD_WIDE", "LONG_WIDE"})
        Me.cmbDimensione.Location = New System.Drawing.Point(122, 184)
        Me.cmbDimensione.Name = "cmbDimensione"
        Me.cmbDimensione.Size = New System.Drawing.Size(114, 21)
        Me.cmbDimensione.TabIndex = 23
        '
        'cmbCifreDecimali
        '
        Me.cmbCifreDecimali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCifreDecimali.DropDownWidth = 194
        Me.cmbCifreDecimali.Location = New System.Drawing.Point(347, 159)
        Me.cmbCifreDecimali.Name = "cmbCifreDecimali"
        Me.cmbCifreDecimali.Size = New System.Drawing.Size(63, 21)
        Me.cmbCifreDecimali.TabIndex = 19
        '
        'cmbCifreIntere
        '
        Me.cmbCifreIntere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCifreIntere.DropDownWidth = 194
        Me.cmbCifreIntere.Location = New System.Drawing.Point(347, 132)
        Me.cmbCifreIntere.Name = "cmbCifreIntere"
        Me.cmbCifreIntere.Size = New System.Drawing.Size(63, 21)
        Me.cmbCifreIntere.TabIndex = 12
        '
        'lblComPort
        '
        Me.lblComPort.AutoSize = False
        Me.lblComPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblComPort.Location = New System.Drawing.Point(12, 211)
        Me.lblComPort.Name = "lblComPort"
        Me.lblComPort.Size = New System.Drawing.Size(110, 21)
        Me.lblComPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblComPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblComPort.TabIndex = 30
        Me.lblComPort.Values.Text = "COM :"
        Me.lblComPort.Visible = False
        '
        'lblIndPLC
        '
        Me.lblIndPLC.AutoSize = False
        Me.lblIndPLC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblIndPLC.Location = New System.Drawing.Point(248, 212)
        Me.lblIndPLC.Name = "lblIndPLC"
        Me.lblIndPLC.Size = New System.Drawing.Size(99, 21)
        Me.lblIndPLC.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndPLC.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndPLC.TabIndex = 32
        Me.lblIndPLC.Values.Text = "Indirizzo PLC :"
        Me.lblIndPLC.Visible = False
        '
        'lblBitIndex
        '
        Me.lblBitIndex.AutoSize = False
        Me.lblBitIndex.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblBitIndex.Location = New System.Drawing.Point(248, 186)
        Me.lblBitIndex.Name = "lblBitIndex"
        Me.lblBitIndex.Size = New System.Drawing.Size(99, 21)
        Me.lblBitIndex.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblBitIndex.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBitIndex.TabIndex = 24
        Me.lblBitIndex.Values.Text = "Bit Index :"
        '
        'lblDimensione
        '
        Me.lblDimensione.AutoSize = False
        Me.lblDimensione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDimensione.Location = New System.Drawing.Point(12, 184)
        Me.lblDimensione.Name = "lblDimensione"
        Me.lblDimensione.Size = New System.Drawing.Size(110, 21)
        Me.lblDimensione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimensione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimensione.TabIndex = 22
        Me.lblDimensione.Values.Text = "Dimensione :"
        '
        'lblCifreDecimali
        '
        Me.lblCifreDecimali.AutoSize = False
        Me.lblCifreDecimali.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblCifreDecimali.Location = New System.Drawing.Point(248, 159)
        Me.lblCifreDecimali.Name = "lblCifreDecimali"
        Me.lblCifreDecimali.Size = New System.Drawing.Size(99, 21)
        Me.lblCifreDecimali.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCifreDecimali.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCifreDecimali.TabIndex = 18
        Me.lblCifreDecimali.Values.Text = "Cifre Decimali :"
        '
        'lblCifreIntere
        '
        Me.lblCifreIntere.AutoSize = False
        Me.lblCifreIntere.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblCifreIntere.Location = New System.Drawing.Point(248, 132)
        Me.lblCifreIntere.Name = "lblCifreIntere"
        Me.lblCifreIntere.Size = New System.Drawing.Size(99, 21)
        Me.lblCifreIntere.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCifreIntere.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCifreIntere.TabIndex = 11
        Me.lblCifreIntere.Values.Text = "Cifre Intere :"
        '
        'lblVarExt
        '
        Me.lblVarExt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVarExt.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarExt.ForeColor = System.Drawing.Color.Black
        Me.lblVarExt.Location = New System.Drawing.Point(422, 315)
        Me.lblVarExt.Name = "lblVarExt"
        Me.lblVarExt.Size = New System.Drawing.Size(339, 29)
        Me.lblVarExt.TabIndex = 55
        Me.lblVarExt.Text = "Variabile Esterna"
        Me.lblVarExt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarExt.Visible = False
        '
        'GroupBoxImpostazioni
        '
        Me.GroupBoxImpostazioni.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.GroupBoxImpostazioni.Location = New System.Drawing.Point(8, 376)
        Me.GroupBoxImpostazioni.Name = "GroupBoxImpostazioni"
        '
        'GroupBoxImpostazioni.Panel
        '
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkSWAP)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkPWD)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkINIBIT)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkRIC)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkSCALE)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkINDEX)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkENG)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkOMR_HEX)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkIMM)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkREM)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkRFS)
        Me.GroupBoxImpostazioni.Panel.Controls.Add(Me.chkENA)
        Me.GroupBoxImpostazioni.Size = New System.Drawing.Size(404, 246)
        Me.GroupBoxImpostazioni.TabIndex = 56
        Me.GroupBoxImpostazioni.Text = "Impostazioni"
        Me.GroupBoxImpostazioni.Values.Heading = "Impostazioni"
        Me.GroupBoxImpostazioni.Values.Image = CType(resources.GetObject("GroupBoxImpostazioni.Values.Image"), System.Drawing.Image)
        '
        'chkSWAP
        '
        Me.chkSWAP.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkSWAP.Location = New System.Drawing.Point(13, 163)
        Me.chkSWAP.Name = "chkSWAP"
        Me.chkSWAP.Size = New System.Drawing.Size(302, 16)
        Me.chkSWAP.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSWAP.TabIndex = 8
        Me.chkSWAP.Text = "SWAP   : Se è LONG_WIDE inverte LSB e MSB"
        Me.chkSWAP.Values.Text = "SWAP   : Se è LONG_WIDE inverte LSB e MSB"
        '
        'chkPWD
        '
        Me.chkPWD.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkPWD.Location = New System.Drawing.Point(13, 203)
        Me.chkPWD.Name = "chkPWD"
        Me.chkPWD.Size = New System.Drawing.Size(288, 16)
        Me.chkPWD.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPWD.TabIndex = 10
        Me.chkPWD.Text = "PWD    : Scrittura protetta da Password"
        Me.chkPWD.Values.Text = "PWD    : Scrittura protetta da Password"
        '
        'chkINIBIT
        '
        Me.chkINIBIT.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkINIBIT.Location = New System.Drawing.Point(13, 183)
        Me.chkINIBIT.Name = "chkINIBIT"
        Me.chkINIBIT.Size = New System.Drawing.Size(343, 16)
        Me.chkINIBIT.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkINIBIT.TabIndex = 9
        Me.chkINIBIT.Text = "INIBIT : Scrittura protetta dal Bit11 - DATA 01"
        Me.chkINIBIT.Values.Text = "INIBIT : Scrittura protetta dal Bit11 - DATA 01"
        '
        'chkRIC
        '
        Me.chkRIC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkRIC.Location = New System.Drawing.Point(13, 163)
        Me.chkRIC.Name = "chkRIC"
        Me.chkRIC.Size = New System.Drawing.Size(132, 16)
        Me.chkRIC.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRIC.TabIndex = 9
        Me.chkRIC.Text = "RIC    : Ricetta"
        Me.chkRIC.Values.Text = "RIC    : Ricetta"
        '
        'chkSCALE
        '
        Me.chkSCALE.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkSCALE.Location = New System.Drawing.Point(13, 143)
        Me.chkSCALE.Name = "chkSCALE"
        Me.chkSCALE.Size = New System.Drawing.Size(227, 16)
        Me.chkSCALE.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSCALE.TabIndex = 7
        Me.chkSCALE.Text = "SCALE  : Valore messo in scala"
        Me.chkSCALE.Values.Text = "SCALE  : Valore messo in scala"
        '
        'chkINDEX
        '
        Me.chkINDEX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkINDEX.Location = New System.Drawing.Point(13, 103)
        Me.chkINDEX.Name = "chkINDEX"
        Me.chkINDEX.Size = New System.Drawing.Size(227, 16)
        Me.chkINDEX.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkINDEX.TabIndex = 5
        Me.chkINDEX.Text = "INDEX  : Variabile Indicizzata"
        Me.chkINDEX.Values.Text = "INDEX  : Variabile Indicizzata"
        '
        'chkENG
        '
        Me.chkENG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkENG.Location = New System.Drawing.Point(13, 123)
        Me.chkENG.Name = "chkENG"
        Me.chkENG.Size = New System.Drawing.Size(248, 16)
        Me.chkENG.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkENG.TabIndex = 6
        Me.chkENG.Text = "ENG    : Variabile Ingegneristica"
        Me.chkENG.Values.Text = "ENG    : Variabile Ingegneristica"
        '
        'chkOMR_HEX
        '
        Me.chkOMR_HEX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkOMR_HEX.Location = New System.Drawing.Point(13, 83)
        Me.chkOMR_HEX.Name = "chkOMR_HEX"
        Me.chkOMR_HEX.Size = New System.Drawing.Size(248, 16)
        Me.chkOMR_HEX.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOMR_HEX.TabIndex = 4
        Me.chkOMR_HEX.Text = "OMR_HEX: Variabile in BCD (OMRON)"
        Me.chkOMR_HEX.Values.Text = "OMR_HEX: Variabile in BCD (OMRON)"
        '
        'chkIMM
        '
        Me.chkIMM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkIMM.Location = New System.Drawing.Point(13, 63)
        Me.chkIMM.Name = "chkIMM"
        Me.chkIMM.Size = New System.Drawing.Size(241, 16)
        Me.chkIMM.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIMM.TabIndex = 3
        Me.chkIMM.Text = "IMM    : Cambio valore immediato"
        Me.chkIMM.Values.Text = "IMM    : Cambio valore immediato"
        '
        'chkREM
        '
        Me.chkREM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkREM.Location = New System.Drawing.Point(13, 43)
        Me.chkREM.Name = "chkREM"
        Me.chkREM.Size = New System.Drawing.Size(241, 16)
        Me.chkREM.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkREM.TabIndex = 2
        Me.chkREM.Text = "REM    : Minimo e Massimo REMOTI"
        Me.chkREM.Values.Text = "REM    : Minimo e Massimo REMOTI"
        '
        'chkRFS
        '
        Me.chkRFS.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkRFS.Location = New System.Drawing.Point(13, 23)
        Me.chkRFS.Name = "chkRFS"
        Me.chkRFS.Size = New System.Drawing.Size(336, 16)
        Me.chkRFS.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRFS.TabIndex = 1
        Me.chkRFS.Text = "RFS    : Refresh continuo del valore a display"
        Me.chkRFS.Values.Text = "RFS    : Refresh continuo del valore a display"
        '
        'chkENA
        '
        Me.chkENA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkENA.Location = New System.Drawing.Point(13, 3)
        Me.chkENA.Name = "chkENA"
        Me.chkENA.Size = New System.Drawing.Size(268, 16)
        Me.chkENA.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkENA.TabIndex = 0
        Me.chkENA.Text = "ENA    : Abilitazione alla scrittura"
        Me.chkENA.Values.Text = "ENA    : Abilitazione alla scrittura"
        '
        'cmbAreaVar
        '
        Me.cmbAreaVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAreaVar.DropDownWidth = 194
        Me.cmbAreaVar.Items.AddRange(New Object() {"None"})
        Me.cmbAreaVar.Location = New System.Drawing.Point(122, 157)
        Me.cmbAreaVar.Name = "cmbAreaVar"
        Me.cmbAreaVar.Size = New System.Drawing.Size(114, 21)
        Me.cmbAreaVar.TabIndex = 17
        '
        'cmbTipoVar
        '
        Me.cmbTipoVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoVar.DropDownWidth = 194
        Me.cmbTipoVar.Location = New System.Drawing.Point(122, 130)
        Me.cmbTipoVar.Name = "cmbTipoVar"
        Me.cmbTipoVar.Size = New System.Drawing.Size(114, 21)
        Me.cmbTipoVar.TabIndex = 10
        '
        'txtIndirizzoVar
        '
        Me.txtIndirizzoVar.Location = New System.Drawing.Point(242, 238)
        Me.txtIndirizzoVar.MaxLength = 5
        Me.txtIndirizzoVar.Name = "txtIndirizzoVar"
        Me.txtIndirizzoVar.Size = New System.Drawing.Size(53, 20)
        Me.txtIndirizzoVar.TabIndex = 40
        Me.txtIndirizzoVar.Text = "00"
        Me.txtIndirizzoVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeVar
        '
        Me.txtNomeVar.Location = New System.Drawing.Point(122, 103)
        Me.txtNomeVar.MaxLength = 12
        Me.txtNomeVar.Name = "txtNomeVar"
        Me.txtNomeVar.Size = New System.Drawing.Size(114, 20)
        Me.txtNomeVar.TabIndex = 7
        Me.txtNomeVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSimbolico
        '
        Me.txtSimbolico.Location = New System.Drawing.Point(122, 265)
        Me.txtSimbolico.MaxLength = 12
        Me.txtSimbolico.Name = "txtSimbolico"
        Me.txtSimbolico.Size = New System.Drawing.Size(114, 20)
        Me.txtSimbolico.TabIndex = 47
        Me.txtSimbolico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(122, 77)
        Me.txtDescrizione.MaxLength = 60
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(567, 20)
        Me.txtDescrizione.TabIndex = 5
        Me.txtDescrizione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAreaVar
        '
        Me.lblAreaVar.AutoSize = False
        Me.lblAreaVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblAreaVar.Location = New System.Drawing.Point(12, 157)
        Me.lblAreaVar.Name = "lblAreaVar"
        Me.lblAreaVar.Size = New System.Drawing.Size(110, 21)
        Me.lblAreaVar.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAreaVar.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAreaVar.TabIndex = 16
        Me.lblAreaVar.Values.Text = "Area :"
        '
        'lblTipoVar
        '
        Me.lblTipoVar.AutoSize = False
        Me.lblTipoVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblTipoVar.Location = New System.Drawing.Point(12, 130)
        Me.lblTipoVar.Name = "lblTipoVar"
        Me.lblTipoVar.Size = New System.Drawing.Size(110, 21)
        Me.lblTipoVar.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTipoVar.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTipoVar.TabIndex = 9
        Me.lblTipoVar.Values.Text = "Tipo :"
        '
        'lblNomeVar
        '
        Me.lblNomeVar.AutoSize = False
        Me.lblNomeVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblNomeVar.Location = New System.Drawing.Point(12, 103)
        Me.lblNomeVar.Name = "lblNomeVar"
        Me.lblNomeVar.Size = New System.Drawing.Size(110, 21)
        Me.lblNomeVar.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNomeVar.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNomeVar.TabIndex = 6
        Me.lblNomeVar.Values.Text = "Nome Variabile :"
        '
        'lblDescrizione
        '
        Me.lblDescrizione.AutoSize = False
        Me.lblDescrizione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDescrizione.Location = New System.Drawing.Point(12, 76)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(110, 21)
        Me.lblDescrizione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDescrizione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDescrizione.TabIndex = 4
        Me.lblDescrizione.Values.Text = "Descrizione :"
        '
        'ToolStripVariabile
        '
        Me.ToolStripVariabile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripVariabile.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripVariabile.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripVariabile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEsci, Me.tsbSalva, Me.ToolStripSeparator1, Me.tsbEditorStringhe, Me.tsbEditorImmagini, Me.ToolStripSeparator2, Me.tsbVarEsterne, Me.ToolStripSeparator3})
        Me.ToolStripVariabile.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripVariabile.Name = "ToolStripVariabile"
        Me.ToolStripVariabile.Size = New System.Drawing.Size(764, 39)
        Me.ToolStripVariabile.TabIndex = 0
        '
        'tsbEsci
        '
        Me.tsbEsci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsbEsci.Image = CType(resources.GetObject("tsbEsci.Image"), System.Drawing.Image)
        Me.tsbEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbEsci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEsci.Name = "tsbEsci"
        Me.tsbEsci.Size = New System.Drawing.Size(115, 36)
        Me.tsbEsci.Text = "Annulla [ESC]"
        '
        'tsbSalva
        '
        Me.tsbSalva.Image = CType(resources.GetObject("tsbSalva.Image"), System.Drawing.Image)
        Me.tsbSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalva.Name = "tsbSalva"
        Me.tsbSalva.Size = New System.Drawing.Size(115, 36)
        Me.tsbSalva.Text = "Salva [ENTER]"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'tsbEditorStringhe
        '
        Me.tsbEditorStringhe.Image = CType(resources.GetObject("tsbEditorStringhe.Image"), System.Drawing.Image)
        Me.tsbEditorStringhe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbEditorStringhe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditorStringhe.Name = "tsbEditorStringhe"
        Me.tsbEditorStringhe.Size = New System.Drawing.Size(144, 36)
        Me.tsbEditorStringhe.Text = "Editor Stringhe [F7]"
        '
        'tsbEditorImmagini
        '
        Me.tsbEditorImmagini.Image = CType(resources.GetObject("tsbEditorImmagini.Image"), System.Drawing.Image)
        Me.tsbEditorImmagini.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbEditorImmagini.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditorImmagini.Name = "tsbEditorImmagini"
        Me.tsbEditorImmagini.Size = New System.Drawing.Size(151, 36)
        Me.tsbEditorImmagini.Text = "Editor Immagini [F8]"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'tsbVarEsterne
        '
        Me.tsbVarEsterne.Image = CType(resources.GetObject("tsbVarEsterne.Image"), System.Drawing.Image)
        Me.tsbVarEsterne.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbVarEsterne.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVarEsterne.Name = "tsbVarEsterne"
        Me.tsbVarEsterne.Size = New System.Drawing.Size(148, 36)
        Me.tsbVarEsterne.Text = "Variabili Esterne [F9]"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'rbINV
        '
        Me.rbINV.BackColor = System.Drawing.SystemColors.Control
        Me.rbINV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbINV.Location = New System.Drawing.Point(342, 135)
        Me.rbINV.Name = "rbINV"
        Me.rbINV.Size = New System.Drawing.Size(68, 42)
        Me.rbINV.TabIndex = 28
        Me.rbINV.TabStop = True
        Me.rbINV.Text = "INV"
        Me.rbINV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbINV.UseVisualStyleBackColor = False
        Me.rbINV.Visible = False
        '
        'rbNORM
        '
        Me.rbNORM.BackColor = System.Drawing.SystemColors.Control
        Me.rbNORM.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNORM.Location = New System.Drawing.Point(255, 135)
        Me.rbNORM.Name = "rbNORM"
        Me.rbNORM.Size = New System.Drawing.Size(68, 42)
        Me.rbNORM.TabIndex = 26
        Me.rbNORM.TabStop = True
        Me.rbNORM.Text = "NORM"
        Me.rbNORM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbNORM.UseVisualStyleBackColor = False
        Me.rbNORM.Visible = False
        '
        'GroupBoxENG
        '
        Me.GroupBoxENG.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.GroupBoxENG.Location = New System.Drawing.Point(418, 465)
        Me.GroupBoxENG.Name = "GroupBoxENG"
        '
        'GroupBoxENG.Panel
        '
        Me.GroupBoxENG.Panel.Controls.Add(Me.dudENGz)
        Me.GroupBoxENG.Panel.Controls.Add(Me.dudENGy)
        Me.GroupBoxENG.Panel.Controls.Add(Me.dudENGx)
        Me.GroupBoxENG.Panel.Controls.Add(Me.txtENGz)
        Me.GroupBoxENG.Panel.Controls.Add(Me.lblENGc)
        Me.GroupBoxENG.Panel.Controls.Add(Me.lblENGb)
        Me.GroupBoxENG.Panel.Controls.Add(Me.txtENGy)
        Me.GroupBoxENG.Panel.Controls.Add(Me.lblENGa)
        Me.GroupBoxENG.Panel.Controls.Add(Me.txtENGx)
        Me.GroupBoxENG.Panel.Controls.Add(Me.lblValoreB)
        Me.GroupBoxENG.Panel.Controls.Add(Me.lblValoreA)
        Me.GroupBoxENG.Size = New System.Drawing.Size(339, 89)
        Me.GroupBoxENG.TabIndex = 59
        Me.GroupBoxENG.Text = "ENG"
        Me.GroupBoxENG.Values.Heading = "ENG"
        '
        'dudENGz
        '
        Me.dudENGz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudENGz.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudENGz.InterceptArrowKeys = False
        Me.dudENGz.Items.Add("+")
        Me.dudENGz.Items.Add("-")
        Me.dudENGz.Location = New System.Drawing.Point(258, 2)
        Me.dudENGz.Name = "dudENGz"
        Me.dudENGz.ReadOnly = True
        Me.dudENGz.Size = New System.Drawing.Size(32, 20)
        Me.dudENGz.TabIndex = 6
        Me.dudENGz.Text = "+"
        Me.dudENGz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dudENGz.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'dudENGy
        '
        Me.dudENGy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudENGy.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudENGy.InterceptArrowKeys = False
        Me.dudENGy.Items.Add("+")
        Me.dudENGy.Items.Add("-")
        Me.dudENGy.Location = New System.Drawing.Point(131, 2)
        Me.dudENGy.Name = "dudENGy"
        Me.dudENGy.ReadOnly = True
        Me.dudENGy.Size = New System.Drawing.Size(32, 20)
        Me.dudENGy.TabIndex = 3
        Me.dudENGy.Text = "+"
        Me.dudENGy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dudENGy.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'dudENGx
        '
        Me.dudENGx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudENGx.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudENGx.InterceptArrowKeys = False
        Me.dudENGx.Items.Add("+")
        Me.dudENGx.Items.Add("-")
        Me.dudENGx.Location = New System.Drawing.Point(38, 2)
        Me.dudENGx.Name = "dudENGx"
        Me.dudENGx.ReadOnly = True
        Me.dudENGx.Size = New System.Drawing.Size(32, 20)
        Me.dudENGx.TabIndex = 0
        Me.dudENGx.Text = "+"
        Me.dudENGx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dudENGx.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'txtENGz
        '
        Me.txtENGz.Location = New System.Drawing.Point(290, 2)
        Me.txtENGz.MaxLength = 5
        Me.txtENGz.Name = "txtENGz"
        Me.txtENGz.Size = New System.Drawing.Size(44, 20)
        Me.txtENGz.TabIndex = 7
        Me.txtENGz.Text = "0"
        Me.txtENGz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblENGc
        '
        Me.lblENGc.AutoSize = False
        Me.lblENGc.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblENGc.Location = New System.Drawing.Point(207, 2)
        Me.lblENGc.Name = "lblENGc"
        Me.lblENGc.Size = New System.Drawing.Size(51, 21)
        Me.lblENGc.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblENGc.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblENGc.TabIndex = 5
        Me.lblENGc.Values.Text = ") x B +"
        '
        'lblENGb
        '
        Me.lblENGb.AutoSize = False
        Me.lblENGb.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblENGb.Location = New System.Drawing.Point(114, 2)
        Me.lblENGb.Name = "lblENGb"
        Me.lblENGb.Size = New System.Drawing.Size(17, 21)
        Me.lblENGb.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblENGb.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblENGb.TabIndex = 2
        Me.lblENGb.Values.Text = "/"
        '
        'txtENGy
        '
        Me.txtENGy.Location = New System.Drawing.Point(163, 2)
        Me.txtENGy.MaxLength = 5
        Me.txtENGy.Name = "txtENGy"
        Me.txtENGy.Size = New System.Drawing.Size(44, 20)
        Me.txtENGy.TabIndex = 4
        Me.txtENGy.Text = "0"
        Me.txtENGy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblENGa
        '
        Me.lblENGa.AutoSize = False
        Me.lblENGa.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblENGa.Location = New System.Drawing.Point(1, 2)
        Me.lblENGa.Name = "lblENGa"
        Me.lblENGa.Size = New System.Drawing.Size(37, 21)
        Me.lblENGa.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblENGa.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblENGa.TabIndex = 0
        Me.lblENGa.Values.Text = "A = ( "
        '
        'txtENGx
        '
        Me.txtENGx.Location = New System.Drawing.Point(70, 2)
        Me.txtENGx.MaxLength = 5
        Me.txtENGx.Name = "txtENGx"
        Me.txtENGx.Size = New System.Drawing.Size(44, 20)
        Me.txtENGx.TabIndex = 1
        Me.txtENGx.Text = "0"
        Me.txtENGx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblValoreB
        '
        Me.lblValoreB.AutoSize = False
        Me.lblValoreB.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblValoreB.Location = New System.Drawing.Point(62, 43)
        Me.lblValoreB.Name = "lblValoreB"
        Me.lblValoreB.Size = New System.Drawing.Size(248, 21)
        Me.lblValoreB.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValoreB.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValoreB.TabIndex = 9
        Me.lblValoreB.Values.Text = "B = Valore scritto nel PLC"
        '
        'lblValoreA
        '
        Me.lblValoreA.AutoSize = False
        Me.lblValoreA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblValoreA.Location = New System.Drawing.Point(62, 25)
        Me.lblValoreA.Name = "lblValoreA"
        Me.lblValoreA.Size = New System.Drawing.Size(248, 21)
        Me.lblValoreA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValoreA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValoreA.TabIndex = 8
        Me.lblValoreA.Values.Text = "A = Valore visualizzato sul Terminale"
        '
        'cmbIndirizzoVar
        '
        Me.cmbIndirizzoVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndirizzoVar.DropDownWidth = 194
        Me.cmbIndirizzoVar.Location = New System.Drawing.Point(122, 238)
        Me.cmbIndirizzoVar.Name = "cmbIndirizzoVar"
        Me.cmbIndirizzoVar.Size = New System.Drawing.Size(114, 21)
        Me.cmbIndirizzoVar.TabIndex = 39
        '
        'PanelMinMax
        '
        Me.PanelMinMax.Controls.Add(Me.btnMassimo)
        Me.PanelMinMax.Controls.Add(Me.rbHEX)
        Me.PanelMinMax.Controls.Add(Me.rbDEC)
        Me.PanelMinMax.Controls.Add(Me.lblMinimo)
        Me.PanelMinMax.Controls.Add(Me.lblMassimo)
        Me.PanelMinMax.Controls.Add(Me.lblDECHEX)
        Me.PanelMinMax.Controls.Add(Me.dudMinimo)
        Me.PanelMinMax.Controls.Add(Me.txtMinimo)
        Me.PanelMinMax.Controls.Add(Me.dudMassimo)
        Me.PanelMinMax.Controls.Add(Me.txtMassimo)
        Me.PanelMinMax.Controls.Add(Me.txtMinREM)
        Me.PanelMinMax.Controls.Add(Me.txtMaxREM)
        Me.PanelMinMax.Controls.Add(Me.cmbMinREM)
        Me.PanelMinMax.Controls.Add(Me.cmbMaxREM)
        Me.PanelMinMax.Location = New System.Drawing.Point(12, 315)
        Me.PanelMinMax.Name = "PanelMinMax"
        Me.PanelMinMax.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.PanelMinMax.Size = New System.Drawing.Size(404, 55)
        Me.PanelMinMax.TabIndex = 54
        '
        'btnMassimo
        '
        Me.btnMassimo.Location = New System.Drawing.Point(230, 28)
        Me.btnMassimo.Name = "btnMassimo"
        Me.btnMassimo.Size = New System.Drawing.Size(166, 24)
        Me.btnMassimo.TabIndex = 9
        Me.btnMassimo.Values.Text = "Nuovo Valore [F3]"
        Me.btnMassimo.Visible = False
        '
        'rbHEX
        '
        Me.rbHEX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.rbHEX.Location = New System.Drawing.Point(351, 30)
        Me.rbHEX.Name = "rbHEX"
        Me.rbHEX.Size = New System.Drawing.Size(45, 20)
        Me.rbHEX.TabIndex = 11
        Me.rbHEX.Tag = "0"
        Me.rbHEX.Values.Text = "HEX"
        '
        'rbDEC
        '
        Me.rbDEC.Checked = True
        Me.rbDEC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.rbDEC.Location = New System.Drawing.Point(352, 5)
        Me.rbDEC.Name = "rbDEC"
        Me.rbDEC.Size = New System.Drawing.Size(45, 20)
        Me.rbDEC.TabIndex = 10
        Me.rbDEC.Tag = "0"
        Me.rbDEC.Values.Text = "DEC"
        '
        'lblMinimo
        '
        Me.lblMinimo.AutoSize = False
        Me.lblMinimo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblMinimo.Location = New System.Drawing.Point(3, 4)
        Me.lblMinimo.Name = "lblMinimo"
        Me.lblMinimo.Size = New System.Drawing.Size(107, 21)
        Me.lblMinimo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMinimo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMinimo.TabIndex = 0
        Me.lblMinimo.Values.Text = "Minimo :"
        '
        'lblMassimo
        '
        Me.lblMassimo.AutoSize = False
        Me.lblMassimo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblMassimo.Location = New System.Drawing.Point(3, 30)
        Me.lblMassimo.Name = "lblMassimo"
        Me.lblMassimo.Size = New System.Drawing.Size(107, 21)
        Me.lblMassimo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMassimo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMassimo.TabIndex = 1
        Me.lblMassimo.Values.Text = "Massimo : "
        '
        'lblDECHEX
        '
        Me.lblDECHEX.BackColor = System.Drawing.Color.FloralWhite
        Me.lblDECHEX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDECHEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDECHEX.ForeColor = System.Drawing.Color.Black
        Me.lblDECHEX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDECHEX.Location = New System.Drawing.Point(224, 4)
        Me.lblDECHEX.Name = "lblDECHEX"
        Me.lblDECHEX.Size = New System.Drawing.Size(122, 46)
        Me.lblDECHEX.TabIndex = 8
        Me.lblDECHEX.Tag = "0"
        Me.lblDECHEX.Text = "Scrivi Minimo e Massimo in :"
        Me.lblDECHEX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dudMinimo
        '
        Me.dudMinimo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudMinimo.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudMinimo.InterceptArrowKeys = False
        Me.dudMinimo.Items.Add("+")
        Me.dudMinimo.Items.Add("-")
        Me.dudMinimo.Location = New System.Drawing.Point(116, 4)
        Me.dudMinimo.Name = "dudMinimo"
        Me.dudMinimo.ReadOnly = True
        Me.dudMinimo.Size = New System.Drawing.Size(32, 20)
        Me.dudMinimo.TabIndex = 2
        Me.dudMinimo.Text = "+"
        Me.dudMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dudMinimo.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.dudMinimo.Visible = False
        '
        'txtMinimo
        '
        Me.txtMinimo.Location = New System.Drawing.Point(148, 4)
        Me.txtMinimo.MaxLength = 10
        Me.txtMinimo.Name = "txtMinimo"
        Me.txtMinimo.Size = New System.Drawing.Size(74, 20)
        Me.txtMinimo.TabIndex = 4
        Me.txtMinimo.Text = "0"
        Me.txtMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dudMassimo
        '
        Me.dudMassimo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudMassimo.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudMassimo.InterceptArrowKeys = False
        Me.dudMassimo.Items.Add("+")
        Me.dudMassimo.Items.Add("-")
        Me.dudMassimo.Location = New System.Drawing.Point(116, 30)
        Me.dudMassimo.Name = "dudMassimo"
        Me.dudMassimo.ReadOnly = True
        Me.dudMassimo.Size = New System.Drawing.Size(32, 20)
        Me.dudMassimo.TabIndex = 3
        Me.dudMassimo.Text = "+"
        Me.dudMassimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dudMassimo.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.dudMassimo.Visible = False
        '
        'txtMassimo
        '
        Me.txtMassimo.Location = New System.Drawing.Point(148, 30)
        Me.txtMassimo.MaxLength = 10
        Me.txtMassimo.Name = "txtMassimo"
        Me.txtMassimo.Size = New System.Drawing.Size(74, 20)
        Me.txtMassimo.TabIndex = 5
        Me.txtMassimo.Text = "0"
        Me.txtMassimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinREM
        '
        Me.txtMinREM.Location = New System.Drawing.Point(165, 4)
        Me.txtMinREM.MaxLength = 40
        Me.txtMinREM.Name = "txtMinREM"
        Me.txtMinREM.Size = New System.Drawing.Size(53, 20)
        Me.txtMinREM.TabIndex = 6
        Me.txtMinREM.Text = "00"
        Me.txtMinREM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMinREM.Visible = False
        '
        'txtMaxREM
        '
        Me.txtMaxREM.Location = New System.Drawing.Point(165, 30)
        Me.txtMaxREM.MaxLength = 40
        Me.txtMaxREM.Name = "txtMaxREM"
        Me.txtMaxREM.Size = New System.Drawing.Size(53, 20)
        Me.txtMaxREM.TabIndex = 7
        Me.txtMaxREM.Text = "00"
        Me.txtMaxREM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMaxREM.Visible = False
        '
        'cmbMinREM
        '
        Me.cmbMinREM.AutoSize = False
        Me.cmbMinREM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.cmbMinREM.Location = New System.Drawing.Point(116, 4)
        Me.cmbMinREM.Name = "cmbMinREM"
        Me.cmbMinREM.Size = New System.Drawing.Size(47, 21)
        Me.cmbMinREM.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.cmbMinREM.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.cmbMinREM.TabIndex = 15
        Me.cmbMinREM.Values.Text = "DATA"
        Me.cmbMinREM.Visible = False
        '
        'cmbMaxREM
        '
        Me.cmbMaxREM.AutoSize = False
        Me.cmbMaxREM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.cmbMaxREM.Location = New System.Drawing.Point(116, 30)
        Me.cmbMaxREM.Name = "cmbMaxREM"
        Me.cmbMaxREM.Size = New System.Drawing.Size(47, 21)
        Me.cmbMaxREM.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.cmbMaxREM.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.cmbMaxREM.TabIndex = 20
        Me.cmbMaxREM.Values.Text = "DATA"
        Me.cmbMaxREM.Visible = False
        '
        'lblNumeroStrObj
        '
        Me.lblNumeroStrObj.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblNumeroStrObj.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroStrObj.ForeColor = System.Drawing.Color.Black
        Me.lblNumeroStrObj.Location = New System.Drawing.Point(12, 315)
        Me.lblNumeroStrObj.Name = "lblNumeroStrObj"
        Me.lblNumeroStrObj.Size = New System.Drawing.Size(404, 29)
        Me.lblNumeroStrObj.TabIndex = 83
        Me.lblNumeroStrObj.Text = "Numero Immagini : x"
        Me.lblNumeroStrObj.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNumeroStrObj.Visible = False
        '
        'PanelIsto3D
        '
        Me.PanelIsto3D.Controls.Add(Me.rb3D)
        Me.PanelIsto3D.Controls.Add(Me.rb2D)
        Me.PanelIsto3D.Location = New System.Drawing.Point(587, 132)
        Me.PanelIsto3D.Name = "PanelIsto3D"
        Me.PanelIsto3D.Size = New System.Drawing.Size(149, 52)
        Me.PanelIsto3D.TabIndex = 84
        Me.PanelIsto3D.Visible = False
        '
        'rb3D
        '
        Me.rb3D.BackColor = System.Drawing.SystemColors.Control
        Me.rb3D.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb3D.Location = New System.Drawing.Point(77, 5)
        Me.rb3D.Name = "rb3D"
        Me.rb3D.Size = New System.Drawing.Size(68, 42)
        Me.rb3D.TabIndex = 28
        Me.rb3D.TabStop = True
        Me.rb3D.Text = "3D"
        Me.rb3D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb3D.UseVisualStyleBackColor = False
        '
        'rb2D
        '
        Me.rb2D.BackColor = System.Drawing.SystemColors.Control
        Me.rb2D.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb2D.Location = New System.Drawing.Point(3, 5)
        Me.rb2D.Name = "rb2D"
        Me.rb2D.Size = New System.Drawing.Size(68, 42)
        Me.rb2D.TabIndex = 27
        Me.rb2D.TabStop = True
        Me.rb2D.Text = "2D"
        Me.rb2D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb2D.UseVisualStyleBackColor = False
        '
        'lblHelpDataRead
        '
        Me.lblHelpDataRead.BackColor = System.Drawing.Color.Yellow
        Me.lblHelpDataRead.Image = My.Resources.Resources.Info16
        Me.lblHelpDataRead.Location = New System.Drawing.Point(587, 132)
        Me.lblHelpDataRead.Name = "lblHelpDataRead"
        Me.lblHelpDataRead.Size = New System.Drawing.Size(68, 21)
        Me.lblHelpDataRead.TabIndex = 136
        Me.lblHelpDataRead.Visible = False
        '
        'lblUDM_UpdateTime
        '
        Me.lblUDM_UpdateTime.AutoSize = False
        Me.lblUDM_UpdateTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblUDM_UpdateTime.Location = New System.Drawing.Point(584, 132)
        Me.lblUDM_UpdateTime.Name = "lblUDM_UpdateTime"
        Me.lblUDM_UpdateTime.Size = New System.Drawing.Size(71, 21)
        Me.lblUDM_UpdateTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDM_UpdateTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDM_UpdateTime.TabIndex = 15
        Me.lblUDM_UpdateTime.Values.Text = "1/10 sec."
        '
        'GroupBoxSCALE
        '
        Me.GroupBoxSCALE.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.GroupBoxSCALE.Location = New System.Drawing.Point(418, 465)
        Me.GroupBoxSCALE.Name = "GroupBoxSCALE"
        '
        'GroupBoxSCALE.Panel
        '
        Me.GroupBoxSCALE.Panel.Controls.Add(Me.GroupBoxScaleBit)
        Me.GroupBoxSCALE.Panel.Controls.Add(Me.GroupBoxScaleVal)
        Me.GroupBoxSCALE.Size = New System.Drawing.Size(339, 157)
        Me.GroupBoxSCALE.TabIndex = 58
        Me.GroupBoxSCALE.Text = "SCALE"
        Me.GroupBoxSCALE.Values.Heading = "SCALE"
        '
        'GroupBoxScaleBit
        '
        Me.GroupBoxScaleBit.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxScaleBit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBoxScaleBit.Location = New System.Drawing.Point(0, 72)
        Me.GroupBoxScaleBit.Name = "GroupBoxScaleBit"
        '
        'GroupBoxScaleBit.Panel
        '
        Me.GroupBoxScaleBit.Panel.Controls.Add(Me.lblBitZero)
        Me.GroupBoxScaleBit.Panel.Controls.Add(Me.txtBitZero)
        Me.GroupBoxScaleBit.Panel.Controls.Add(Me.lblDATAd)
        Me.GroupBoxScaleBit.Panel.Controls.Add(Me.lblDATAc)
        Me.GroupBoxScaleBit.Panel.Controls.Add(Me.txtBitRef)
        Me.GroupBoxScaleBit.Panel.Controls.Add(Me.lblBitRef)
        Me.GroupBoxScaleBit.Size = New System.Drawing.Size(335, 63)
        Me.GroupBoxScaleBit.TabIndex = 0
        Me.GroupBoxScaleBit.Text = "Range del valore memorizzato nel terminale..."
        Me.GroupBoxScaleBit.Values.Heading = "Range del valore memorizzato nel terminale..."
        '
        'lblBitZero
        '
        Me.lblBitZero.AutoSize = False
        Me.lblBitZero.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblBitZero.Location = New System.Drawing.Point(14, 10)
        Me.lblBitZero.Name = "lblBitZero"
        Me.lblBitZero.Size = New System.Drawing.Size(63, 21)
        Me.lblBitZero.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblBitZero.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBitZero.TabIndex = 0
        Me.lblBitZero.Values.Text = "Bit Zero :"
        '
        'txtBitZero
        '
        Me.txtBitZero.Location = New System.Drawing.Point(119, 10)
        Me.txtBitZero.MaxLength = 5
        Me.txtBitZero.Name = "txtBitZero"
        Me.txtBitZero.Size = New System.Drawing.Size(42, 20)
        Me.txtBitZero.TabIndex = 2
        Me.txtBitZero.Text = "00"
        Me.txtBitZero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDATAd
        '
        Me.lblDATAd.AutoSize = False
        Me.lblDATAd.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDATAd.Location = New System.Drawing.Point(232, 10)
        Me.lblDATAd.Name = "lblDATAd"
        Me.lblDATAd.Size = New System.Drawing.Size(42, 21)
        Me.lblDATAd.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAd.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAd.TabIndex = 4
        Me.lblDATAd.Values.Text = "DATA"
        '
        'lblDATAc
        '
        Me.lblDATAc.AutoSize = False
        Me.lblDATAc.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDATAc.Location = New System.Drawing.Point(77, 10)
        Me.lblDATAc.Name = "lblDATAc"
        Me.lblDATAc.Size = New System.Drawing.Size(42, 21)
        Me.lblDATAc.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAc.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAc.TabIndex = 1
        Me.lblDATAc.Values.Text = "DATA"
        '
        'txtBitRef
        '
        Me.txtBitRef.Location = New System.Drawing.Point(274, 10)
        Me.txtBitRef.MaxLength = 5
        Me.txtBitRef.Name = "txtBitRef"
        Me.txtBitRef.Size = New System.Drawing.Size(42, 20)
        Me.txtBitRef.TabIndex = 5
        Me.txtBitRef.Text = "00"
        Me.txtBitRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBitRef
        '
        Me.lblBitRef.AutoSize = False
        Me.lblBitRef.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblBitRef.Location = New System.Drawing.Point(169, 10)
        Me.lblBitRef.Name = "lblBitRef"
        Me.lblBitRef.Size = New System.Drawing.Size(63, 21)
        Me.lblBitRef.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblBitRef.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBitRef.TabIndex = 3
        Me.lblBitRef.Values.Text = "Bit Ref :"
        '
        'GroupBoxScaleVal
        '
        Me.GroupBoxScaleVal.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxScaleVal.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxScaleVal.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxScaleVal.Name = "GroupBoxScaleVal"
        '
        'GroupBoxScaleVal.Panel
        '
        Me.GroupBoxScaleVal.Panel.Controls.Add(Me.lblDATAb)
        Me.GroupBoxScaleVal.Panel.Controls.Add(Me.lblValZero)
        Me.GroupBoxScaleVal.Panel.Controls.Add(Me.txtValRef)
        Me.GroupBoxScaleVal.Panel.Controls.Add(Me.lblDATAa)
        Me.GroupBoxScaleVal.Panel.Controls.Add(Me.lblValRef)
        Me.GroupBoxScaleVal.Panel.Controls.Add(Me.txtValZero)
        Me.GroupBoxScaleVal.Size = New System.Drawing.Size(335, 63)
        Me.GroupBoxScaleVal.TabIndex = 1
        Me.GroupBoxScaleVal.Text = "Range del valore visualizzato a display..."
        Me.GroupBoxScaleVal.Values.Heading = "Range del valore visualizzato a display..."
        '
        'lblDATAb
        '
        Me.lblDATAb.AutoSize = False
        Me.lblDATAb.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDATAb.Location = New System.Drawing.Point(232, 10)
        Me.lblDATAb.Name = "lblDATAb"
        Me.lblDATAb.Size = New System.Drawing.Size(42, 21)
        Me.lblDATAb.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAb.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAb.TabIndex = 1
        Me.lblDATAb.Values.Text = "DATA"
        '
        'lblValZero
        '
        Me.lblValZero.AutoSize = False
        Me.lblValZero.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblValZero.Location = New System.Drawing.Point(14, 10)
        Me.lblValZero.Name = "lblValZero"
        Me.lblValZero.Size = New System.Drawing.Size(63, 21)
        Me.lblValZero.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValZero.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValZero.TabIndex = 1
        Me.lblValZero.Values.Text = "Val Zero :"
        '
        'txtValRef
        '
        Me.txtValRef.Location = New System.Drawing.Point(274, 10)
        Me.txtValRef.MaxLength = 5
        Me.txtValRef.Name = "txtValRef"
        Me.txtValRef.Size = New System.Drawing.Size(42, 20)
        Me.txtValRef.TabIndex = 2
        Me.txtValRef.Text = "00"
        Me.txtValRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDATAa
        '
        Me.lblDATAa.AutoSize = False
        Me.lblDATAa.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDATAa.Location = New System.Drawing.Point(77, 10)
        Me.lblDATAa.Name = "lblDATAa"
        Me.lblDATAa.Size = New System.Drawing.Size(42, 21)
        Me.lblDATAa.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAa.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATAa.TabIndex = 3
        Me.lblDATAa.Values.Text = "DATA"
        '
        'lblValRef
        '
        Me.lblValRef.AutoSize = False
        Me.lblValRef.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblValRef.Location = New System.Drawing.Point(169, 10)
        Me.lblValRef.Name = "lblValRef"
        Me.lblValRef.Size = New System.Drawing.Size(63, 21)
        Me.lblValRef.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValRef.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValRef.TabIndex = 5
        Me.lblValRef.Values.Text = "Val Ref :"
        '
        'txtValZero
        '
        Me.txtValZero.Location = New System.Drawing.Point(119, 10)
        Me.txtValZero.MaxLength = 5
        Me.txtValZero.Name = "txtValZero"
        Me.txtValZero.Size = New System.Drawing.Size(42, 20)
        Me.txtValZero.TabIndex = 4
        Me.txtValZero.Text = "00"
        Me.txtValZero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'PanelMovingOBJ
        '
        Me.PanelMovingOBJ.Controls.Add(Me.lblUdmTime)
        Me.PanelMovingOBJ.Controls.Add(Me.txtVDelta)
        Me.PanelMovingOBJ.Controls.Add(Me.lblVDelta)
        Me.PanelMovingOBJ.Controls.Add(Me.txtVTime)
        Me.PanelMovingOBJ.Controls.Add(Me.lblVTime)
        Me.PanelMovingOBJ.Controls.Add(Me.txtMovingMaxY)
        Me.PanelMovingOBJ.Controls.Add(Me.lblMovingMaxY)
        Me.PanelMovingOBJ.Controls.Add(Me.txtMovingMinY)
        Me.PanelMovingOBJ.Controls.Add(Me.lblMovingMinY)
        Me.PanelMovingOBJ.Controls.Add(Me.txtMovingMaxX)
        Me.PanelMovingOBJ.Controls.Add(Me.lblMovingMaxX)
        Me.PanelMovingOBJ.Controls.Add(Me.txtMovingMinX)
        Me.PanelMovingOBJ.Controls.Add(Me.lblMovingMinX)
        Me.PanelMovingOBJ.Location = New System.Drawing.Point(561, 103)
        Me.PanelMovingOBJ.Name = "PanelMovingOBJ"
        Me.PanelMovingOBJ.Size = New System.Drawing.Size(183, 157)
        Me.PanelMovingOBJ.TabIndex = 137
        Me.PanelMovingOBJ.Visible = False
        '
        'lblMovingMinX
        '
        Me.lblMovingMinX.AutoSize = False
        Me.lblMovingMinX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblMovingMinX.Location = New System.Drawing.Point(3, 5)
        Me.lblMovingMinX.Name = "lblMovingMinX"
        Me.lblMovingMinX.Size = New System.Drawing.Size(57, 21)
        Me.lblMovingMinX.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMovingMinX.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMovingMinX.TabIndex = 4
        Me.lblMovingMinX.Values.Text = "Min X :"
        '
        'txtMovingMinX
        '
        Me.txtMovingMinX.Location = New System.Drawing.Point(66, 5)
        Me.txtMovingMinX.MaxLength = 3
        Me.txtMovingMinX.Name = "txtMovingMinX"
        Me.txtMovingMinX.Size = New System.Drawing.Size(53, 20)
        Me.txtMovingMinX.TabIndex = 5
        Me.txtMovingMinX.Text = "0"
        Me.txtMovingMinX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMovingMaxX
        '
        Me.txtMovingMaxX.Location = New System.Drawing.Point(66, 30)
        Me.txtMovingMaxX.MaxLength = 3
        Me.txtMovingMaxX.Name = "txtMovingMaxX"
        Me.txtMovingMaxX.Size = New System.Drawing.Size(53, 20)
        Me.txtMovingMaxX.TabIndex = 7
        Me.txtMovingMaxX.Text = "0"
        Me.txtMovingMaxX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMovingMaxX
        '
        Me.lblMovingMaxX.AutoSize = False
        Me.lblMovingMaxX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblMovingMaxX.Location = New System.Drawing.Point(3, 30)
        Me.lblMovingMaxX.Name = "lblMovingMaxX"
        Me.lblMovingMaxX.Size = New System.Drawing.Size(57, 21)
        Me.lblMovingMaxX.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMovingMaxX.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMovingMaxX.TabIndex = 6
        Me.lblMovingMaxX.Values.Text = "Max X :"
        '
        'txtMovingMinY
        '
        Me.txtMovingMinY.Location = New System.Drawing.Point(66, 55)
        Me.txtMovingMinY.MaxLength = 3
        Me.txtMovingMinY.Name = "txtMovingMinY"
        Me.txtMovingMinY.Size = New System.Drawing.Size(53, 20)
        Me.txtMovingMinY.TabIndex = 9
        Me.txtMovingMinY.Text = "0"
        Me.txtMovingMinY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMovingMinY
        '
        Me.lblMovingMinY.AutoSize = False
        Me.lblMovingMinY.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblMovingMinY.Location = New System.Drawing.Point(3, 55)
        Me.lblMovingMinY.Name = "lblMovingMinY"
        Me.lblMovingMinY.Size = New System.Drawing.Size(57, 21)
        Me.lblMovingMinY.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMovingMinY.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMovingMinY.TabIndex = 8
        Me.lblMovingMinY.Values.Text = "Min Y :"
        '
        'txtMovingMaxY
        '
        Me.txtMovingMaxY.Location = New System.Drawing.Point(66, 80)
        Me.txtMovingMaxY.MaxLength = 3
        Me.txtMovingMaxY.Name = "txtMovingMaxY"
        Me.txtMovingMaxY.Size = New System.Drawing.Size(53, 20)
        Me.txtMovingMaxY.TabIndex = 11
        Me.txtMovingMaxY.Text = "0"
        Me.txtMovingMaxY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMovingMaxY
        '
        Me.lblMovingMaxY.AutoSize = False
        Me.lblMovingMaxY.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblMovingMaxY.Location = New System.Drawing.Point(3, 80)
        Me.lblMovingMaxY.Name = "lblMovingMaxY"
        Me.lblMovingMaxY.Size = New System.Drawing.Size(57, 21)
        Me.lblMovingMaxY.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMovingMaxY.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMovingMaxY.TabIndex = 10
        Me.lblMovingMaxY.Values.Text = "Max Y :"
        '
        'txtVTime
        '
        Me.txtVTime.Location = New System.Drawing.Point(66, 105)
        Me.txtVTime.MaxLength = 3
        Me.txtVTime.Name = "txtVTime"
        Me.txtVTime.Size = New System.Drawing.Size(53, 20)
        Me.txtVTime.TabIndex = 15
        Me.txtVTime.Text = "0"
        Me.txtVTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblVTime
        '
        Me.lblVTime.AutoSize = False
        Me.lblVTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblVTime.Location = New System.Drawing.Point(3, 105)
        Me.lblVTime.Name = "lblVTime"
        Me.lblVTime.Size = New System.Drawing.Size(57, 21)
        Me.lblVTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblVTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVTime.TabIndex = 14
        Me.lblVTime.Values.Text = "V.TIME :"
        '
        'txtVDelta
        '
        Me.txtVDelta.Location = New System.Drawing.Point(66, 130)
        Me.txtVDelta.MaxLength = 3
        Me.txtVDelta.Name = "txtVDelta"
        Me.txtVDelta.Size = New System.Drawing.Size(53, 20)
        Me.txtVDelta.TabIndex = 17
        Me.txtVDelta.Text = "0"
        Me.txtVDelta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblVDelta
        '
        Me.lblVDelta.AutoSize = False
        Me.lblVDelta.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblVDelta.Location = New System.Drawing.Point(3, 130)
        Me.lblVDelta.Name = "lblVDelta"
        Me.lblVDelta.Size = New System.Drawing.Size(57, 21)
        Me.lblVDelta.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblVDelta.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVDelta.TabIndex = 16
        Me.lblVDelta.Values.Text = "V.Delta :"
        '
        'lblUdmTime
        '
        Me.lblUdmTime.AutoSize = False
        Me.lblUdmTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblUdmTime.Location = New System.Drawing.Point(125, 105)
        Me.lblUdmTime.Name = "lblUdmTime"
        Me.lblUdmTime.Size = New System.Drawing.Size(54, 21)
        Me.lblUdmTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUdmTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdmTime.TabIndex = 18
        Me.lblUdmTime.Values.Text = "1/10 s."
        '
        'frmVariabile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 626)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelVariabile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariabile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni Variabile"
        CType(Me.PanelVariabile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVariabile.ResumeLayout(False)
        Me.PanelVariabile.PerformLayout()
        CType(Me.GroupBoxIndex.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxIndex.Panel.ResumeLayout(False)
        Me.GroupBoxIndex.Panel.PerformLayout()
        CType(Me.GroupBoxIndex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxIndex.ResumeLayout(False)
        CType(Me.cmbCopiaVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDivAsseY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDivAsseX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumCurve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbComPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIndPLC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBitIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDimensione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCifreDecimali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCifreIntere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxImpostazioni.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpostazioni.Panel.ResumeLayout(False)
        Me.GroupBoxImpostazioni.Panel.PerformLayout()
        CType(Me.GroupBoxImpostazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxImpostazioni.ResumeLayout(False)
        CType(Me.cmbAreaVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripVariabile.ResumeLayout(False)
        Me.ToolStripVariabile.PerformLayout()
        CType(Me.GroupBoxENG.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxENG.Panel.ResumeLayout(False)
        Me.GroupBoxENG.Panel.PerformLayout()
        CType(Me.GroupBoxENG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxENG.ResumeLayout(False)
        CType(Me.cmbIndirizzoVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelMinMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMinMax.ResumeLayout(False)
        Me.PanelMinMax.PerformLayout()
        CType(Me.PanelIsto3D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIsto3D.ResumeLayout(False)
        CType(Me.GroupBoxSCALE.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSCALE.Panel.ResumeLayout(False)
        CType(Me.GroupBoxSCALE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSCALE.ResumeLayout(False)
        CType(Me.GroupBoxScaleBit.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxScaleBit.Panel.ResumeLayout(False)
        Me.GroupBoxScaleBit.Panel.PerformLayout()
        CType(Me.GroupBoxScaleBit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxScaleBit.ResumeLayout(False)
        CType(Me.GroupBoxScaleVal.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxScaleVal.Panel.ResumeLayout(False)
        Me.GroupBoxScaleVal.Panel.PerformLayout()
        CType(Me.GroupBoxScaleVal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxScaleVal.ResumeLayout(False)
        CType(Me.PanelMovingOBJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMovingOBJ.ResumeLayout(False)
        Me.PanelMovingOBJ.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
