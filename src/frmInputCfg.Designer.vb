<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputCfg
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputCfg))
        Me.PanelConfigSerInp = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GroupBoxOffsetSerReer = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chkEnaCom1Reer = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblOffset = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOffsetCom1Reer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbIngresso_1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbIngresso_0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.GroupBoxInpSerAsinc4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblSerialOutput_5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpNum_5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSerInpNum_5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSerInpTim_5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpTim_5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBoxInpSerAsinc2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblSerialOutput_3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpNum_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSerInpNum_3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSerInpTim_3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpTim_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBoxInpSerAsinc3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblSerialOutput_4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpNum_4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSerInpNum_4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSerInpTim_4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpTim_4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBoxInpSerAsinc1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblSerialOutput_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpNum_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSerInpNum_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSerInpTim_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpTim_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBoxInpSerSinc2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblSerialOutput_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpNum_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSerInpNum_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSerInpTim_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpTim_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBoxInpSerSinc1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblSerialOutput_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpNum_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSerInpNum_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSerInpTim_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbSerInpTim_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNumInpSerSincroni = New System.Windows.Forms.Label()
        Me.lblNumInpSerAsincroni = New System.Windows.Forms.Label()
        Me.cmbInpSerSincroni = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbInpSerAsincroni = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelConfigSerInp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelConfigSerInp.SuspendLayout()
        CType(Me.GroupBoxOffsetSerReer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxOffsetSerReer.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxOffsetSerReer.Panel.SuspendLayout()
        Me.GroupBoxOffsetSerReer.SuspendLayout()
        CType(Me.cmbIngresso_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIngresso_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxInpSerAsinc4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxInpSerAsinc4.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInpSerAsinc4.Panel.SuspendLayout()
        Me.GroupBoxInpSerAsinc4.SuspendLayout()
        CType(Me.GroupBoxInpSerAsinc2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxInpSerAsinc2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInpSerAsinc2.Panel.SuspendLayout()
        Me.GroupBoxInpSerAsinc2.SuspendLayout()
        CType(Me.GroupBoxInpSerAsinc3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxInpSerAsinc3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInpSerAsinc3.Panel.SuspendLayout()
        Me.GroupBoxInpSerAsinc3.SuspendLayout()
        CType(Me.GroupBoxInpSerAsinc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxInpSerAsinc1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInpSerAsinc1.Panel.SuspendLayout()
        Me.GroupBoxInpSerAsinc1.SuspendLayout()
        CType(Me.GroupBoxInpSerSinc2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxInpSerSinc2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInpSerSinc2.Panel.SuspendLayout()
        Me.GroupBoxInpSerSinc2.SuspendLayout()
        CType(Me.GroupBoxInpSerSinc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxInpSerSinc1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInpSerSinc1.Panel.SuspendLayout()
        Me.GroupBoxInpSerSinc1.SuspendLayout()
        CType(Me.cmbInpSerSincroni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInpSerAsincroni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelConfigSerInp
        '
        Me.PanelConfigSerInp.Controls.Add(Me.GroupBoxOffsetSerReer)
        Me.PanelConfigSerInp.Controls.Add(Me.cmbIngresso_1)
        Me.PanelConfigSerInp.Controls.Add(Me.cmbIngresso_0)
        Me.PanelConfigSerInp.Controls.Add(Me.GroupBoxInpSerAsinc4)
        Me.PanelConfigSerInp.Controls.Add(Me.GroupBoxInpSerAsinc2)
        Me.PanelConfigSerInp.Controls.Add(Me.GroupBoxInpSerAsinc3)
        Me.PanelConfigSerInp.Controls.Add(Me.GroupBoxInpSerAsinc1)
        Me.PanelConfigSerInp.Controls.Add(Me.GroupBoxInpSerSinc2)
        Me.PanelConfigSerInp.Controls.Add(Me.GroupBoxInpSerSinc1)
        Me.PanelConfigSerInp.Controls.Add(Me.lblNumInpSerSincroni)
        Me.PanelConfigSerInp.Controls.Add(Me.lblNumInpSerAsincroni)
        Me.PanelConfigSerInp.Controls.Add(Me.cmbInpSerSincroni)
        Me.PanelConfigSerInp.Controls.Add(Me.cmbInpSerAsincroni)
        Me.PanelConfigSerInp.Controls.Add(Me.lblTitolo)
        Me.PanelConfigSerInp.Controls.Add(Me.btnAnnulla)
        Me.PanelConfigSerInp.Controls.Add(Me.btnOK)
        Me.PanelConfigSerInp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelConfigSerInp.Location = New System.Drawing.Point(0, 0)
        Me.PanelConfigSerInp.Name = "PanelConfigSerInp"
        Me.PanelConfigSerInp.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelMaterialForm
        Me.PanelConfigSerInp.Size = New System.Drawing.Size(630, 403)
        Me.PanelConfigSerInp.TabIndex = 0
        '
        'GroupBoxOffsetSerReer
        '
        Me.GroupBoxOffsetSerReer.Location = New System.Drawing.Point(25, 342)
        Me.GroupBoxOffsetSerReer.Name = "GroupBoxOffsetSerReer"
        '
        'GroupBoxOffsetSerReer.Panel
        '
        Me.GroupBoxOffsetSerReer.Panel.Controls.Add(Me.chkEnaCom1Reer)
        Me.GroupBoxOffsetSerReer.Panel.Controls.Add(Me.lblOffset)
        Me.GroupBoxOffsetSerReer.Panel.Controls.Add(Me.txtOffsetCom1Reer)
        Me.GroupBoxOffsetSerReer.Size = New System.Drawing.Size(307, 53)
        Me.GroupBoxOffsetSerReer.TabIndex = 139
        Me.GroupBoxOffsetSerReer.Text = "Seriale"
        Me.GroupBoxOffsetSerReer.Values.Heading = "Seriale"
        Me.GroupBoxOffsetSerReer.Values.Image = CType(resources.GetObject("GroupBoxOffsetSerReer.Values.Image"), System.Drawing.Image)
        '
        'chkEnaCom1Reer
        '
        Me.chkEnaCom1Reer.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkEnaCom1Reer.Location = New System.Drawing.Point(6, 4)
        Me.chkEnaCom1Reer.Name = "chkEnaCom1Reer"
        Me.chkEnaCom1Reer.Size = New System.Drawing.Size(129, 20)
        Me.chkEnaCom1Reer.TabIndex = 79
        Me.chkEnaCom1Reer.Text = "Abilitazione COM 1"
        Me.chkEnaCom1Reer.Values.Text = "Abilitazione COM 1"
        '
        'lblOffset
        '
        Me.lblOffset.AutoSize = False
        Me.lblOffset.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblOffset.Location = New System.Drawing.Point(141, 4)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(97, 21)
        Me.lblOffset.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblOffset.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblOffset.TabIndex = 78
        Me.lblOffset.Values.Text = "Offset COM 1 :"
        '
        'txtOffsetCom1Reer
        '
        Me.txtOffsetCom1Reer.Location = New System.Drawing.Point(238, 4)
        Me.txtOffsetCom1Reer.MaxLength = 40
        Me.txtOffsetCom1Reer.Name = "txtOffsetCom1Reer"
        Me.txtOffsetCom1Reer.Size = New System.Drawing.Size(59, 20)
        Me.txtOffsetCom1Reer.TabIndex = 71
        Me.txtOffsetCom1Reer.Tag = "1"
        Me.txtOffsetCom1Reer.Text = "0"
        Me.txtOffsetCom1Reer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbIngresso_1
        '
        Me.cmbIngresso_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbIngresso_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIngresso_1.DropDownWidth = 194
        Me.cmbIngresso_1.Location = New System.Drawing.Point(294, 95)
        Me.cmbIngresso_1.Name = "cmbIngresso_1"
        Me.cmbIngresso_1.Size = New System.Drawing.Size(272, 21)
        Me.cmbIngresso_1.TabIndex = 138
        '
        'cmbIngresso_0
        '
        Me.cmbIngresso_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbIngresso_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIngresso_0.DropDownWidth = 194
        Me.cmbIngresso_0.Location = New System.Drawing.Point(12, 95)
        Me.cmbIngresso_0.Name = "cmbIngresso_0"
        Me.cmbIngresso_0.Size = New System.Drawing.Size(211, 21)
        Me.cmbIngresso_0.TabIndex = 137
        '
        'GroupBoxInpSerAsinc4
        '
        Me.GroupBoxInpSerAsinc4.Location = New System.Drawing.Point(433, 231)
        Me.GroupBoxInpSerAsinc4.Name = "GroupBoxInpSerAsinc4"
        '
        'GroupBoxInpSerAsinc4.Panel
        '
        Me.GroupBoxInpSerAsinc4.Panel.Controls.Add(Me.lblSerialOutput_5)
        Me.GroupBoxInpSerAsinc4.Panel.Controls.Add(Me.cmbSerInpNum_5)
        Me.GroupBoxInpSerAsinc4.Panel.Controls.Add(Me.lblSerInpNum_5)
        Me.GroupBoxInpSerAsinc4.Panel.Controls.Add(Me.lblSerInpTim_5)
        Me.GroupBoxInpSerAsinc4.Panel.Controls.Add(Me.cmbSerInpTim_5)
        Me.GroupBoxInpSerAsinc4.Size = New System.Drawing.Size(185, 104)
        Me.GroupBoxInpSerAsinc4.TabIndex = 136
        Me.GroupBoxInpSerAsinc4.Text = "Ingresso Asincrono INP_3"
        Me.GroupBoxInpSerAsinc4.Values.Heading = "Ingresso Asincrono INP_3"
        '
        'lblSerialOutput_5
        '
        Me.lblSerialOutput_5.AutoSize = False
        Me.lblSerialOutput_5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSerialOutput_5.Location = New System.Drawing.Point(6, 30)
        Me.lblSerialOutput_5.Name = "lblSerialOutput_5"
        Me.lblSerialOutput_5.Size = New System.Drawing.Size(169, 21)
        Me.lblSerialOutput_5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_5.TabIndex = 72
        Me.lblSerialOutput_5.Values.Text = "SERIAL OUTPUT"
        '
        'cmbSerInpNum_5
        '
        Me.cmbSerInpNum_5.Location = New System.Drawing.Point(144, 51)
        Me.cmbSerInpNum_5.MaxLength = 1
        Me.cmbSerInpNum_5.Name = "cmbSerInpNum_5"
        Me.cmbSerInpNum_5.Size = New System.Drawing.Size(31, 20)
        Me.cmbSerInpNum_5.TabIndex = 70
        Me.cmbSerInpNum_5.Text = "0"
        Me.cmbSerInpNum_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSerInpNum_5
        '
        Me.lblSerInpNum_5.AutoSize = False
        Me.lblSerInpNum_5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpNum_5.Location = New System.Drawing.Point(6, 51)
        Me.lblSerInpNum_5.Name = "lblSerInpNum_5"
        Me.lblSerInpNum_5.Size = New System.Drawing.Size(132, 21)
        Me.lblSerInpNum_5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpNum_5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpNum_5.TabIndex = 69
        Me.lblSerInpNum_5.Values.Text = "Numero di Ingressi :"
        '
        'lblSerInpTim_5
        '
        Me.lblSerInpTim_5.AutoSize = False
        Me.lblSerInpTim_5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpTim_5.Location = New System.Drawing.Point(6, 6)
        Me.lblSerInpTim_5.Name = "lblSerInpTim_5"
        Me.lblSerInpTim_5.Size = New System.Drawing.Size(112, 21)
        Me.lblSerInpTim_5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpTim_5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpTim_5.TabIndex = 68
        Me.lblSerInpTim_5.Values.Text = "Durata Bit [ms] :"
        '
        'cmbSerInpTim_5
        '
        Me.cmbSerInpTim_5.Location = New System.Drawing.Point(124, 6)
        Me.cmbSerInpTim_5.MaxLength = 3
        Me.cmbSerInpTim_5.Name = "cmbSerInpTim_5"
        Me.cmbSerInpTim_5.Size = New System.Drawing.Size(51, 20)
        Me.cmbSerInpTim_5.TabIndex = 65
        Me.cmbSerInpTim_5.Text = "0"
        Me.cmbSerInpTim_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxInpSerAsinc2
        '
        Me.GroupBoxInpSerAsinc2.Location = New System.Drawing.Point(433, 121)
        Me.GroupBoxInpSerAsinc2.Name = "GroupBoxInpSerAsinc2"
        '
        'GroupBoxInpSerAsinc2.Panel
        '
        Me.GroupBoxInpSerAsinc2.Panel.Controls.Add(Me.lblSerialOutput_3)
        Me.GroupBoxInpSerAsinc2.Panel.Controls.Add(Me.cmbSerInpNum_3)
        Me.GroupBoxInpSerAsinc2.Panel.Controls.Add(Me.lblSerInpNum_3)
        Me.GroupBoxInpSerAsinc2.Panel.Controls.Add(Me.lblSerInpTim_3)
        Me.GroupBoxInpSerAsinc2.Panel.Controls.Add(Me.cmbSerInpTim_3)
        Me.GroupBoxInpSerAsinc2.Size = New System.Drawing.Size(185, 104)
        Me.GroupBoxInpSerAsinc2.TabIndex = 135
        Me.GroupBoxInpSerAsinc2.Text = "Ingresso Asincrono INP_1"
        Me.GroupBoxInpSerAsinc2.Values.Heading = "Ingresso Asincrono INP_1"
        '
        'lblSerialOutput_3
        '
        Me.lblSerialOutput_3.AutoSize = False
        Me.lblSerialOutput_3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSerialOutput_3.Location = New System.Drawing.Point(6, 30)
        Me.lblSerialOutput_3.Name = "lblSerialOutput_3"
        Me.lblSerialOutput_3.Size = New System.Drawing.Size(169, 21)
        Me.lblSerialOutput_3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_3.TabIndex = 72
        Me.lblSerialOutput_3.Values.Text = "SERIAL OUTPUT"
        '
        'cmbSerInpNum_3
        '
        Me.cmbSerInpNum_3.Location = New System.Drawing.Point(144, 51)
        Me.cmbSerInpNum_3.MaxLength = 1
        Me.cmbSerInpNum_3.Name = "cmbSerInpNum_3"
        Me.cmbSerInpNum_3.Size = New System.Drawing.Size(31, 20)
        Me.cmbSerInpNum_3.TabIndex = 70
        Me.cmbSerInpNum_3.Text = "0"
        Me.cmbSerInpNum_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSerInpNum_3
        '
        Me.lblSerInpNum_3.AutoSize = False
        Me.lblSerInpNum_3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpNum_3.Location = New System.Drawing.Point(6, 51)
        Me.lblSerInpNum_3.Name = "lblSerInpNum_3"
        Me.lblSerInpNum_3.Size = New System.Drawing.Size(132, 21)
        Me.lblSerInpNum_3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpNum_3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpNum_3.TabIndex = 69
        Me.lblSerInpNum_3.Values.Text = "Numero di Ingressi :"
        '
        'lblSerInpTim_3
        '
        Me.lblSerInpTim_3.AutoSize = False
        Me.lblSerInpTim_3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpTim_3.Location = New System.Drawing.Point(6, 6)
        Me.lblSerInpTim_3.Name = "lblSerInpTim_3"
        Me.lblSerInpTim_3.Size = New System.Drawing.Size(112, 21)
        Me.lblSerInpTim_3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpTim_3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpTim_3.TabIndex = 68
        Me.lblSerInpTim_3.Values.Text = "Durata Bit [ms] :"
        '
        'cmbSerInpTim_3
        '
        Me.cmbSerInpTim_3.Location = New System.Drawing.Point(124, 6)
        Me.cmbSerInpTim_3.MaxLength = 3
        Me.cmbSerInpTim_3.Name = "cmbSerInpTim_3"
        Me.cmbSerInpTim_3.Size = New System.Drawing.Size(51, 20)
        Me.cmbSerInpTim_3.TabIndex = 65
        Me.cmbSerInpTim_3.Text = "0"
        Me.cmbSerInpTim_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxInpSerAsinc3
        '
        Me.GroupBoxInpSerAsinc3.Location = New System.Drawing.Point(242, 231)
        Me.GroupBoxInpSerAsinc3.Name = "GroupBoxInpSerAsinc3"
        '
        'GroupBoxInpSerAsinc3.Panel
        '
        Me.GroupBoxInpSerAsinc3.Panel.Controls.Add(Me.lblSerialOutput_4)
        Me.GroupBoxInpSerAsinc3.Panel.Controls.Add(Me.cmbSerInpNum_4)
        Me.GroupBoxInpSerAsinc3.Panel.Controls.Add(Me.lblSerInpNum_4)
        Me.GroupBoxInpSerAsinc3.Panel.Controls.Add(Me.lblSerInpTim_4)
        Me.GroupBoxInpSerAsinc3.Panel.Controls.Add(Me.cmbSerInpTim_4)
        Me.GroupBoxInpSerAsinc3.Size = New System.Drawing.Size(185, 104)
        Me.GroupBoxInpSerAsinc3.TabIndex = 134
        Me.GroupBoxInpSerAsinc3.Text = "Ingresso Asincrono INP_2"
        Me.GroupBoxInpSerAsinc3.Values.Heading = "Ingresso Asincrono INP_2"
        '
        'lblSerialOutput_4
        '
        Me.lblSerialOutput_4.AutoSize = False
        Me.lblSerialOutput_4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSerialOutput_4.Location = New System.Drawing.Point(6, 30)
        Me.lblSerialOutput_4.Name = "lblSerialOutput_4"
        Me.lblSerialOutput_4.Size = New System.Drawing.Size(169, 21)
        Me.lblSerialOutput_4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_4.TabIndex = 72
        Me.lblSerialOutput_4.Values.Text = "SERIAL OUTPUT"
        '
        'cmbSerInpNum_4
        '
        Me.cmbSerInpNum_4.Location = New System.Drawing.Point(144, 51)
        Me.cmbSerInpNum_4.MaxLength = 1
        Me.cmbSerInpNum_4.Name = "cmbSerInpNum_4"
        Me.cmbSerInpNum_4.Size = New System.Drawing.Size(31, 20)
        Me.cmbSerInpNum_4.TabIndex = 70
        Me.cmbSerInpNum_4.Text = "0"
        Me.cmbSerInpNum_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSerInpNum_4
        '
        Me.lblSerInpNum_4.AutoSize = False
        Me.lblSerInpNum_4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpNum_4.Location = New System.Drawing.Point(6, 51)
        Me.lblSerInpNum_4.Name = "lblSerInpNum_4"
        Me.lblSerInpNum_4.Size = New System.Drawing.Size(132, 21)
        Me.lblSerInpNum_4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpNum_4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpNum_4.TabIndex = 69
        Me.lblSerInpNum_4.Values.Text = "Numero di Ingressi :"
        '
        'lblSerInpTim_4
        '
        Me.lblSerInpTim_4.AutoSize = False
        Me.lblSerInpTim_4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpTim_4.Location = New System.Drawing.Point(6, 6)
        Me.lblSerInpTim_4.Name = "lblSerInpTim_4"
        Me.lblSerInpTim_4.Size = New System.Drawing.Size(112, 21)
        Me.lblSerInpTim_4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpTim_4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpTim_4.TabIndex = 68
        Me.lblSerInpTim_4.Values.Text = "Durata Bit [ms] :"
        '
        'cmbSerInpTim_4
        '
        Me.cmbSerInpTim_4.Location = New System.Drawing.Point(124, 6)
        Me.cmbSerInpTim_4.MaxLength = 3
        Me.cmbSerInpTim_4.Name = "cmbSerInpTim_4"
        Me.cmbSerInpTim_4.Size = New System.Drawing.Size(51, 20)
        Me.cmbSerInpTim_4.TabIndex = 65
        Me.cmbSerInpTim_4.Text = "0"
        Me.cmbSerInpTim_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxInpSerAsinc1
        '
        Me.GroupBoxInpSerAsinc1.Location = New System.Drawing.Point(242, 121)
        Me.GroupBoxInpSerAsinc1.Name = "GroupBoxInpSerAsinc1"
        '
        'GroupBoxInpSerAsinc1.Panel
        '
        Me.GroupBoxInpSerAsinc1.Panel.Controls.Add(Me.lblSerialOutput_2)
        Me.GroupBoxInpSerAsinc1.Panel.Controls.Add(Me.cmbSerInpNum_2)
        Me.GroupBoxInpSerAsinc1.Panel.Controls.Add(Me.lblSerInpNum_2)
        Me.GroupBoxInpSerAsinc1.Panel.Controls.Add(Me.lblSerInpTim_2)
        Me.GroupBoxInpSerAsinc1.Panel.Controls.Add(Me.cmbSerInpTim_2)
        Me.GroupBoxInpSerAsinc1.Size = New System.Drawing.Size(185, 104)
        Me.GroupBoxInpSerAsinc1.TabIndex = 133
        Me.GroupBoxInpSerAsinc1.Text = "Ingresso Asincrono INP_0"
        Me.GroupBoxInpSerAsinc1.Values.Heading = "Ingresso Asincrono INP_0"
        '
        'lblSerialOutput_2
        '
        Me.lblSerialOutput_2.AutoSize = False
        Me.lblSerialOutput_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSerialOutput_2.Location = New System.Drawing.Point(6, 30)
        Me.lblSerialOutput_2.Name = "lblSerialOutput_2"
        Me.lblSerialOutput_2.Size = New System.Drawing.Size(169, 21)
        Me.lblSerialOutput_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_2.TabIndex = 72
        Me.lblSerialOutput_2.Values.Text = "SERIAL OUTPUT"
        '
        'cmbSerInpNum_2
        '
        Me.cmbSerInpNum_2.Location = New System.Drawing.Point(144, 51)
        Me.cmbSerInpNum_2.MaxLength = 1
        Me.cmbSerInpNum_2.Name = "cmbSerInpNum_2"
        Me.cmbSerInpNum_2.Size = New System.Drawing.Size(31, 20)
        Me.cmbSerInpNum_2.TabIndex = 70
        Me.cmbSerInpNum_2.Text = "0"
        Me.cmbSerInpNum_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSerInpNum_2
        '
        Me.lblSerInpNum_2.AutoSize = False
        Me.lblSerInpNum_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpNum_2.Location = New System.Drawing.Point(6, 51)
        Me.lblSerInpNum_2.Name = "lblSerInpNum_2"
        Me.lblSerInpNum_2.Size = New System.Drawing.Size(132, 21)
        Me.lblSerInpNum_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpNum_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpNum_2.TabIndex = 69
        Me.lblSerInpNum_2.Values.Text = "Numero di Ingressi :"
        '
        'lblSerInpTim_2
        '
        Me.lblSerInpTim_2.AutoSize = False
        Me.lblSerInpTim_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpTim_2.Location = New System.Drawing.Point(6, 6)
        Me.lblSerInpTim_2.Name = "lblSerInpTim_2"
        Me.lblSerInpTim_2.Size = New System.Drawing.Size(112, 21)
        Me.lblSerInpTim_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpTim_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpTim_2.TabIndex = 68
        Me.lblSerInpTim_2.Values.Text = "Durata Bit [ms] :"
        '
        'cmbSerInpTim_2
        '
        Me.cmbSerInpTim_2.Location = New System.Drawing.Point(124, 6)
        Me.cmbSerInpTim_2.MaxLength = 3
        Me.cmbSerInpTim_2.Name = "cmbSerInpTim_2"
        Me.cmbSerInpTim_2.Size = New System.Drawing.Size(51, 20)
        Me.cmbSerInpTim_2.TabIndex = 65
        Me.cmbSerInpTim_2.Text = "0"
        Me.cmbSerInpTim_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxInpSerSinc2
        '
        Me.GroupBoxInpSerSinc2.Location = New System.Drawing.Point(25, 231)
        Me.GroupBoxInpSerSinc2.Name = "GroupBoxInpSerSinc2"
        '
        'GroupBoxInpSerSinc2.Panel
        '
        Me.GroupBoxInpSerSinc2.Panel.Controls.Add(Me.lblSerialOutput_1)
        Me.GroupBoxInpSerSinc2.Panel.Controls.Add(Me.cmbSerInpNum_1)
        Me.GroupBoxInpSerSinc2.Panel.Controls.Add(Me.lblSerInpNum_1)
        Me.GroupBoxInpSerSinc2.Panel.Controls.Add(Me.lblSerInpTim_1)
        Me.GroupBoxInpSerSinc2.Panel.Controls.Add(Me.cmbSerInpTim_1)
        Me.GroupBoxInpSerSinc2.Size = New System.Drawing.Size(185, 104)
        Me.GroupBoxInpSerSinc2.TabIndex = 132
        Me.GroupBoxInpSerSinc2.Text = "Ingresso Sincrono IN_2+IN_3"
        Me.GroupBoxInpSerSinc2.Values.Heading = "Ingresso Sincrono IN_2+IN_3"
        '
        'lblSerialOutput_1
        '
        Me.lblSerialOutput_1.AutoSize = False
        Me.lblSerialOutput_1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSerialOutput_1.Location = New System.Drawing.Point(6, 30)
        Me.lblSerialOutput_1.Name = "lblSerialOutput_1"
        Me.lblSerialOutput_1.Size = New System.Drawing.Size(169, 21)
        Me.lblSerialOutput_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_1.TabIndex = 72
        Me.lblSerialOutput_1.Values.Text = "SERIAL OUTPUT"
        '
        'cmbSerInpNum_1
        '
        Me.cmbSerInpNum_1.Location = New System.Drawing.Point(144, 51)
        Me.cmbSerInpNum_1.MaxLength = 1
        Me.cmbSerInpNum_1.Name = "cmbSerInpNum_1"
        Me.cmbSerInpNum_1.Size = New System.Drawing.Size(31, 20)
        Me.cmbSerInpNum_1.TabIndex = 70
        Me.cmbSerInpNum_1.Text = "0"
        Me.cmbSerInpNum_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSerInpNum_1
        '
        Me.lblSerInpNum_1.AutoSize = False
        Me.lblSerInpNum_1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpNum_1.Location = New System.Drawing.Point(6, 51)
        Me.lblSerInpNum_1.Name = "lblSerInpNum_1"
        Me.lblSerInpNum_1.Size = New System.Drawing.Size(132, 21)
        Me.lblSerInpNum_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpNum_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpNum_1.TabIndex = 69
        Me.lblSerInpNum_1.Values.Text = "Numero di Ingressi :"
        '
        'lblSerInpTim_1
        '
        Me.lblSerInpTim_1.AutoSize = False
        Me.lblSerInpTim_1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpTim_1.Location = New System.Drawing.Point(6, 6)
        Me.lblSerInpTim_1.Name = "lblSerInpTim_1"
        Me.lblSerInpTim_1.Size = New System.Drawing.Size(112, 21)
        Me.lblSerInpTim_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpTim_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpTim_1.TabIndex = 68
        Me.lblSerInpTim_1.Values.Text = "Durata Bit [ms] :"
        '
        'cmbSerInpTim_1
        '
        Me.cmbSerInpTim_1.Location = New System.Drawing.Point(124, 6)
        Me.cmbSerInpTim_1.MaxLength = 3
        Me.cmbSerInpTim_1.Name = "cmbSerInpTim_1"
        Me.cmbSerInpTim_1.Size = New System.Drawing.Size(51, 20)
        Me.cmbSerInpTim_1.TabIndex = 65
        Me.cmbSerInpTim_1.Text = "0"
        Me.cmbSerInpTim_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxInpSerSinc1
        '
        Me.GroupBoxInpSerSinc1.Location = New System.Drawing.Point(25, 121)
        Me.GroupBoxInpSerSinc1.Name = "GroupBoxInpSerSinc1"
        '
        'GroupBoxInpSerSinc1.Panel
        '
        Me.GroupBoxInpSerSinc1.Panel.Controls.Add(Me.lblSerialOutput_0)
        Me.GroupBoxInpSerSinc1.Panel.Controls.Add(Me.cmbSerInpNum_0)
        Me.GroupBoxInpSerSinc1.Panel.Controls.Add(Me.lblSerInpNum_0)
        Me.GroupBoxInpSerSinc1.Panel.Controls.Add(Me.lblSerInpTim_0)
        Me.GroupBoxInpSerSinc1.Panel.Controls.Add(Me.cmbSerInpTim_0)
        Me.GroupBoxInpSerSinc1.Size = New System.Drawing.Size(185, 104)
        Me.GroupBoxInpSerSinc1.TabIndex = 131
        Me.GroupBoxInpSerSinc1.Text = "Ingresso Sincrono IN_0+IN_1"
        Me.GroupBoxInpSerSinc1.Values.Heading = "Ingresso Sincrono IN_0+IN_1"
        '
        'lblSerialOutput_0
        '
        Me.lblSerialOutput_0.AutoSize = False
        Me.lblSerialOutput_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblSerialOutput_0.Location = New System.Drawing.Point(6, 30)
        Me.lblSerialOutput_0.Name = "lblSerialOutput_0"
        Me.lblSerialOutput_0.Size = New System.Drawing.Size(169, 21)
        Me.lblSerialOutput_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerialOutput_0.TabIndex = 71
        Me.lblSerialOutput_0.Values.Text = "SERIAL OUTPUT"
        '
        'cmbSerInpNum_0
        '
        Me.cmbSerInpNum_0.Location = New System.Drawing.Point(144, 51)
        Me.cmbSerInpNum_0.MaxLength = 1
        Me.cmbSerInpNum_0.Name = "cmbSerInpNum_0"
        Me.cmbSerInpNum_0.Size = New System.Drawing.Size(31, 20)
        Me.cmbSerInpNum_0.TabIndex = 70
        Me.cmbSerInpNum_0.Text = "0"
        Me.cmbSerInpNum_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSerInpNum_0
        '
        Me.lblSerInpNum_0.AutoSize = False
        Me.lblSerInpNum_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpNum_0.Location = New System.Drawing.Point(6, 51)
        Me.lblSerInpNum_0.Name = "lblSerInpNum_0"
        Me.lblSerInpNum_0.Size = New System.Drawing.Size(132, 21)
        Me.lblSerInpNum_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpNum_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpNum_0.TabIndex = 69
        Me.lblSerInpNum_0.Values.Text = "Numero di Ingressi :"
        '
        'lblSerInpTim_0
        '
        Me.lblSerInpTim_0.AutoSize = False
        Me.lblSerInpTim_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSerInpTim_0.Location = New System.Drawing.Point(6, 9)
        Me.lblSerInpTim_0.Name = "lblSerInpTim_0"
        Me.lblSerInpTim_0.Size = New System.Drawing.Size(112, 21)
        Me.lblSerInpTim_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSerInpTim_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSerInpTim_0.TabIndex = 68
        Me.lblSerInpTim_0.Values.Text = "Durata Bit [ms] :"
        '
        'cmbSerInpTim_0
        '
        Me.cmbSerInpTim_0.Location = New System.Drawing.Point(124, 9)
        Me.cmbSerInpTim_0.MaxLength = 3
        Me.cmbSerInpTim_0.Name = "cmbSerInpTim_0"
        Me.cmbSerInpTim_0.Size = New System.Drawing.Size(51, 20)
        Me.cmbSerInpTim_0.TabIndex = 65
        Me.cmbSerInpTim_0.Text = "0"
        Me.cmbSerInpTim_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNumInpSerSincroni
        '
        Me.lblNumInpSerSincroni.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblNumInpSerSincroni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumInpSerSincroni.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumInpSerSincroni.ForeColor = System.Drawing.Color.Black
        Me.lblNumInpSerSincroni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNumInpSerSincroni.Location = New System.Drawing.Point(12, 45)
        Me.lblNumInpSerSincroni.Name = "lblNumInpSerSincroni"
        Me.lblNumInpSerSincroni.Size = New System.Drawing.Size(211, 21)
        Me.lblNumInpSerSincroni.TabIndex = 130
        Me.lblNumInpSerSincroni.Text = "Numero Ingressi Seriali Sincroni"
        Me.lblNumInpSerSincroni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumInpSerAsincroni
        '
        Me.lblNumInpSerAsincroni.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblNumInpSerAsincroni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumInpSerAsincroni.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumInpSerAsincroni.ForeColor = System.Drawing.Color.Black
        Me.lblNumInpSerAsincroni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNumInpSerAsincroni.Location = New System.Drawing.Point(242, 45)
        Me.lblNumInpSerAsincroni.Name = "lblNumInpSerAsincroni"
        Me.lblNumInpSerAsincroni.Size = New System.Drawing.Size(376, 21)
        Me.lblNumInpSerAsincroni.TabIndex = 129
        Me.lblNumInpSerAsincroni.Text = "Numero Ingressi Seriali Asincroni"
        Me.lblNumInpSerAsincroni.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbInpSerSincroni
        '
        Me.cmbInpSerSincroni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbInpSerSincroni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInpSerSincroni.DropDownWidth = 340
        Me.cmbInpSerSincroni.Items.AddRange(New Object() {"0", "1", "2"})
        Me.cmbInpSerSincroni.Location = New System.Drawing.Point(68, 70)
        Me.cmbInpSerSincroni.Name = "cmbInpSerSincroni"
        Me.cmbInpSerSincroni.Size = New System.Drawing.Size(98, 21)
        Me.cmbInpSerSincroni.TabIndex = 128
        '
        'cmbInpSerAsincroni
        '
        Me.cmbInpSerAsincroni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbInpSerAsincroni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInpSerAsincroni.DropDownWidth = 98
        Me.cmbInpSerAsincroni.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbInpSerAsincroni.Location = New System.Drawing.Point(381, 70)
        Me.cmbInpSerAsincroni.Name = "cmbInpSerAsincroni"
        Me.cmbInpSerAsincroni.Size = New System.Drawing.Size(98, 21)
        Me.cmbInpSerAsincroni.TabIndex = 127
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(630, 32)
        Me.lblTitolo.TabIndex = 118
        Me.lblTitolo.Text = "Configurazione Ingressi Seriali"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(524, 346)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 109
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(424, 346)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 108
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmInputCfg
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(630, 403)
        Me.Controls.Add(Me.PanelConfigSerInp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputCfg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione Ingressi Seriali"
        CType(Me.PanelConfigSerInp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelConfigSerInp.ResumeLayout(False)
        CType(Me.GroupBoxOffsetSerReer.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxOffsetSerReer.Panel.ResumeLayout(False)
        Me.GroupBoxOffsetSerReer.Panel.PerformLayout()
        CType(Me.GroupBoxOffsetSerReer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxOffsetSerReer.ResumeLayout(False)
        CType(Me.cmbIngresso_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIngresso_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxInpSerAsinc4.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerAsinc4.Panel.ResumeLayout(False)
        Me.GroupBoxInpSerAsinc4.Panel.PerformLayout()
        CType(Me.GroupBoxInpSerAsinc4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerAsinc4.ResumeLayout(False)
        CType(Me.GroupBoxInpSerAsinc2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerAsinc2.Panel.ResumeLayout(False)
        Me.GroupBoxInpSerAsinc2.Panel.PerformLayout()
        CType(Me.GroupBoxInpSerAsinc2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerAsinc2.ResumeLayout(False)
        CType(Me.GroupBoxInpSerAsinc3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerAsinc3.Panel.ResumeLayout(False)
        Me.GroupBoxInpSerAsinc3.Panel.PerformLayout()
        CType(Me.GroupBoxInpSerAsinc3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerAsinc3.ResumeLayout(False)
        CType(Me.GroupBoxInpSerAsinc1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerAsinc1.Panel.ResumeLayout(False)
        Me.GroupBoxInpSerAsinc1.Panel.PerformLayout()
        CType(Me.GroupBoxInpSerAsinc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerAsinc1.ResumeLayout(False)
        CType(Me.GroupBoxInpSerSinc2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerSinc2.Panel.ResumeLayout(False)
        Me.GroupBoxInpSerSinc2.Panel.PerformLayout()
        CType(Me.GroupBoxInpSerSinc2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerSinc2.ResumeLayout(False)
        CType(Me.GroupBoxInpSerSinc1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerSinc1.Panel.ResumeLayout(False)
        Me.GroupBoxInpSerSinc1.Panel.PerformLayout()
        CType(Me.GroupBoxInpSerSinc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInpSerSinc1.ResumeLayout(False)
        CType(Me.cmbInpSerSincroni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInpSerAsincroni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelConfigSerInp As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents GroupBoxInpSerSinc1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Private WithEvents lblNumInpSerSincroni As System.Windows.Forms.Label
    Private WithEvents lblNumInpSerAsincroni As System.Windows.Forms.Label
    Friend WithEvents cmbInpSerSincroni As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbInpSerAsincroni As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbSerInpNum_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSerInpNum_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerInpTim_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSerInpTim_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxInpSerSinc2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbSerInpNum_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSerInpNum_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerInpTim_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSerInpTim_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxInpSerAsinc4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbSerInpNum_5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSerInpNum_5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerInpTim_5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSerInpTim_5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxInpSerAsinc2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbSerInpNum_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSerInpNum_3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerInpTim_3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSerInpTim_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxInpSerAsinc3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbSerInpNum_4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSerInpNum_4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerInpTim_4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSerInpTim_4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxInpSerAsinc1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbSerInpNum_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSerInpNum_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerInpTim_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSerInpTim_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbIngresso_1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbIngresso_0 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblSerialOutput_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerialOutput_5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerialOutput_3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerialOutput_4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerialOutput_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSerialOutput_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBoxOffsetSerReer As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblOffset As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOffsetCom1Reer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkEnaCom1Reer As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
