<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTcpClient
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTcpClient))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.picTcpClient = New System.Windows.Forms.PictureBox
        Me.txtTcpClientCmdToken = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUguale_D = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTcpClientPCmdToken = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTcpClientPlantToken = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUguale_C = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUguale_B = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTcpClientPlantToken = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTcpClientPlantId = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUguale_A = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTcpClientDeviceId = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnCancellaXSlots = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiXSlots = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancellaSlot = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiSlot = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.gbImpSlotTcpClient = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.txtVarId = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblVarId = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnVarIdConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtMemAddr = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtE_Mode = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnMemTypeConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnEnabledConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnMemAddrConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnTimerSecConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnE_ModeConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSensorIdConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblMemAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimerSec = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblMemType = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimerSec = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblE_Mode = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSensorId = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblEnabled = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbEnabled = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtMemType = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtSensorId = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.dgvSlotsTcpClient = New System.Windows.Forms.DataGridView
        Me.txtTcpClientPlantId = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtTcpClientDeviceId = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnTcpClientPort = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblValTcpClientPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTcpClientPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnTcpClientAddr = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblValTcpClientAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTcpClientAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ColVarIdSlot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNomeSlot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColEnaSlot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColIndVarSlot = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.picTcpClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbImpSlotTcpClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbImpSlotTcpClient.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpSlotTcpClient.Panel.SuspendLayout()
        Me.gbImpSlotTcpClient.SuspendLayout()
        CType(Me.cmbEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSlotsTcpClient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.picTcpClient)
        Me.KryptonPanel.Controls.Add(Me.txtTcpClientCmdToken)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_D)
        Me.KryptonPanel.Controls.Add(Me.lblTcpClientPCmdToken)
        Me.KryptonPanel.Controls.Add(Me.txtTcpClientPlantToken)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_C)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_B)
        Me.KryptonPanel.Controls.Add(Me.lblTcpClientPlantToken)
        Me.KryptonPanel.Controls.Add(Me.lblTcpClientPlantId)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_A)
        Me.KryptonPanel.Controls.Add(Me.lblTcpClientDeviceId)
        Me.KryptonPanel.Controls.Add(Me.btnCancellaXSlots)
        Me.KryptonPanel.Controls.Add(Me.btnAggiungiXSlots)
        Me.KryptonPanel.Controls.Add(Me.btnCancellaSlot)
        Me.KryptonPanel.Controls.Add(Me.btnAggiungiSlot)
        Me.KryptonPanel.Controls.Add(Me.gbImpSlotTcpClient)
        Me.KryptonPanel.Controls.Add(Me.dgvSlotsTcpClient)
        Me.KryptonPanel.Controls.Add(Me.txtTcpClientPlantId)
        Me.KryptonPanel.Controls.Add(Me.txtTcpClientDeviceId)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnTcpClientPort)
        Me.KryptonPanel.Controls.Add(Me.lblValTcpClientPort)
        Me.KryptonPanel.Controls.Add(Me.lblTcpClientPort)
        Me.KryptonPanel.Controls.Add(Me.btnTcpClientAddr)
        Me.KryptonPanel.Controls.Add(Me.lblValTcpClientAddr)
        Me.KryptonPanel.Controls.Add(Me.lblTcpClientAddr)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(827, 451)
        Me.KryptonPanel.TabIndex = 0
        '
        'picTcpClient
        '
        Me.picTcpClient.BackColor = System.Drawing.Color.Transparent
        Me.picTcpClient.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picTcpClient.Image = CType(resources.GetObject("picTcpClient.Image"), System.Drawing.Image)
        Me.picTcpClient.Location = New System.Drawing.Point(569, 12)
        Me.picTcpClient.Name = "picTcpClient"
        Me.picTcpClient.Size = New System.Drawing.Size(242, 142)
        Me.picTcpClient.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picTcpClient.TabIndex = 162
        Me.picTcpClient.TabStop = False
        '
        'txtTcpClientCmdToken
        '
        Me.txtTcpClientCmdToken.Location = New System.Drawing.Point(183, 164)
        Me.txtTcpClientCmdToken.MaxLength = 40
        Me.txtTcpClientCmdToken.Name = "txtTcpClientCmdToken"
        Me.txtTcpClientCmdToken.Size = New System.Drawing.Size(359, 20)
        Me.txtTcpClientCmdToken.TabIndex = 161
        Me.txtTcpClientCmdToken.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUguale_D
        '
        Me.lblUguale_D.AutoSize = False
        Me.lblUguale_D.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_D.Location = New System.Drawing.Point(151, 162)
        Me.lblUguale_D.Name = "lblUguale_D"
        Me.lblUguale_D.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_D.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_D.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_D.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_D.TabIndex = 160
        Me.lblUguale_D.Values.Text = "="
        '
        'lblTcpClientPCmdToken
        '
        Me.lblTcpClientPCmdToken.AutoSize = False
        Me.lblTcpClientPCmdToken.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTcpClientPCmdToken.Location = New System.Drawing.Point(12, 162)
        Me.lblTcpClientPCmdToken.Name = "lblTcpClientPCmdToken"
        Me.lblTcpClientPCmdToken.Size = New System.Drawing.Size(139, 24)
        Me.lblTcpClientPCmdToken.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTcpClientPCmdToken.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTcpClientPCmdToken.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTcpClientPCmdToken.TabIndex = 159
        Me.lblTcpClientPCmdToken.Values.Text = "CMD Token"
        '
        'txtTcpClientPlantToken
        '
        Me.txtTcpClientPlantToken.Location = New System.Drawing.Point(183, 134)
        Me.txtTcpClientPlantToken.MaxLength = 40
        Me.txtTcpClientPlantToken.Name = "txtTcpClientPlantToken"
        Me.txtTcpClientPlantToken.Size = New System.Drawing.Size(359, 20)
        Me.txtTcpClientPlantToken.TabIndex = 158
        Me.txtTcpClientPlantToken.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUguale_C
        '
        Me.lblUguale_C.AutoSize = False
        Me.lblUguale_C.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_C.Location = New System.Drawing.Point(151, 132)
        Me.lblUguale_C.Name = "lblUguale_C"
        Me.lblUguale_C.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_C.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_C.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_C.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_C.TabIndex = 157
        Me.lblUguale_C.Values.Text = "="
        '
        'lblUguale_B
        '
        Me.lblUguale_B.AutoSize = False
        Me.lblUguale_B.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_B.Location = New System.Drawing.Point(151, 102)
        Me.lblUguale_B.Name = "lblUguale_B"
        Me.lblUguale_B.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_B.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_B.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_B.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_B.TabIndex = 156
        Me.lblUguale_B.Values.Text = "="
        '
        'lblTcpClientPlantToken
        '
        Me.lblTcpClientPlantToken.AutoSize = False
        Me.lblTcpClientPlantToken.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTcpClientPlantToken.Location = New System.Drawing.Point(12, 132)
        Me.lblTcpClientPlantToken.Name = "lblTcpClientPlantToken"
        Me.lblTcpClientPlantToken.Size = New System.Drawing.Size(139, 24)
        Me.lblTcpClientPlantToken.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTcpClientPlantToken.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTcpClientPlantToken.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTcpClientPlantToken.TabIndex = 155
        Me.lblTcpClientPlantToken.Values.Text = "Plant Token"
        '
        'lblTcpClientPlantId
        '
        Me.lblTcpClientPlantId.AutoSize = False
        Me.lblTcpClientPlantId.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTcpClientPlantId.Location = New System.Drawing.Point(12, 102)
        Me.lblTcpClientPlantId.Name = "lblTcpClientPlantId"
        Me.lblTcpClientPlantId.Size = New System.Drawing.Size(139, 24)
        Me.lblTcpClientPlantId.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTcpClientPlantId.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTcpClientPlantId.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTcpClientPlantId.TabIndex = 154
        Me.lblTcpClientPlantId.Values.Text = "Plant Id"
        '
        'lblUguale_A
        '
        Me.lblUguale_A.AutoSize = False
        Me.lblUguale_A.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_A.Location = New System.Drawing.Point(151, 72)
        Me.lblUguale_A.Name = "lblUguale_A"
        Me.lblUguale_A.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_A.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_A.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_A.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_A.TabIndex = 153
        Me.lblUguale_A.Values.Text = "="
        '
        'lblTcpClientDeviceId
        '
        Me.lblTcpClientDeviceId.AutoSize = False
        Me.lblTcpClientDeviceId.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTcpClientDeviceId.Location = New System.Drawing.Point(12, 72)
        Me.lblTcpClientDeviceId.Name = "lblTcpClientDeviceId"
        Me.lblTcpClientDeviceId.Size = New System.Drawing.Size(139, 24)
        Me.lblTcpClientDeviceId.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTcpClientDeviceId.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTcpClientDeviceId.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTcpClientDeviceId.TabIndex = 152
        Me.lblTcpClientDeviceId.Values.Text = "Device Id"
        '
        'btnCancellaXSlots
        '
        Me.btnCancellaXSlots.Enabled = False
        Me.btnCancellaXSlots.Location = New System.Drawing.Point(414, 395)
        Me.btnCancellaXSlots.Name = "btnCancellaXSlots"
        Me.btnCancellaXSlots.Size = New System.Drawing.Size(128, 44)
        Me.btnCancellaXSlots.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaXSlots.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaXSlots.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaXSlots.TabIndex = 151
        Me.btnCancellaXSlots.Values.Image = CType(resources.GetObject("btnCancellaXSlots.Values.Image"), System.Drawing.Image)
        Me.btnCancellaXSlots.Values.Text = "Cancella X Slots"
        '
        'btnAggiungiXSlots
        '
        Me.btnAggiungiXSlots.Location = New System.Drawing.Point(146, 395)
        Me.btnAggiungiXSlots.Name = "btnAggiungiXSlots"
        Me.btnAggiungiXSlots.Size = New System.Drawing.Size(128, 44)
        Me.btnAggiungiXSlots.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiXSlots.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiXSlots.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiXSlots.TabIndex = 150
        Me.btnAggiungiXSlots.Values.Image = CType(resources.GetObject("btnAggiungiXSlots.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiXSlots.Values.Text = "Aggiungi X Slots"
        '
        'btnCancellaSlot
        '
        Me.btnCancellaSlot.Enabled = False
        Me.btnCancellaSlot.Location = New System.Drawing.Point(280, 394)
        Me.btnCancellaSlot.Name = "btnCancellaSlot"
        Me.btnCancellaSlot.Size = New System.Drawing.Size(128, 44)
        Me.btnCancellaSlot.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaSlot.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaSlot.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaSlot.TabIndex = 149
        Me.btnCancellaSlot.Values.Image = CType(resources.GetObject("btnCancellaSlot.Values.Image"), System.Drawing.Image)
        Me.btnCancellaSlot.Values.Text = "Cancella Slot"
        '
        'btnAggiungiSlot
        '
        Me.btnAggiungiSlot.Location = New System.Drawing.Point(12, 395)
        Me.btnAggiungiSlot.Name = "btnAggiungiSlot"
        Me.btnAggiungiSlot.Size = New System.Drawing.Size(128, 44)
        Me.btnAggiungiSlot.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiSlot.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiSlot.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiSlot.TabIndex = 148
        Me.btnAggiungiSlot.Values.Image = CType(resources.GetObject("btnAggiungiSlot.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiSlot.Values.Text = "Aggiungi Slot"
        '
        'gbImpSlotTcpClient
        '
        Me.gbImpSlotTcpClient.Location = New System.Drawing.Point(548, 160)
        Me.gbImpSlotTcpClient.Name = "gbImpSlotTcpClient"
        '
        'gbImpSlotTcpClient.Panel
        '
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.txtVarId)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.lblVarId)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.btnVarIdConsecutivi)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.txtMemAddr)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.txtE_Mode)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.btnMemTypeConsecutivi)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.btnEnabledConsecutivi)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.btnMemAddrConsecutivi)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.btnTimerSecConsecutivi)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.btnE_ModeConsecutivi)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.btnSensorIdConsecutivi)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.lblMemAddr)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.txtTimerSec)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.lblMemType)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.lblTimerSec)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.lblE_Mode)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.lblSensorId)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.lblEnabled)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.cmbEnabled)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.txtMemType)
        Me.gbImpSlotTcpClient.Panel.Controls.Add(Me.txtSensorId)
        Me.gbImpSlotTcpClient.Size = New System.Drawing.Size(271, 228)
        Me.gbImpSlotTcpClient.TabIndex = 147
        Me.gbImpSlotTcpClient.Text = "Impostazioni"
        Me.gbImpSlotTcpClient.Values.Heading = "Impostazioni"
        Me.gbImpSlotTcpClient.Values.Image = CType(resources.GetObject("gbImpSlotTcpClient.Values.Image"), System.Drawing.Image)
        '
        'txtVarId
        '
        Me.txtVarId.Location = New System.Drawing.Point(162, 34)
        Me.txtVarId.MaxLength = 40
        Me.txtVarId.Name = "txtVarId"
        Me.txtVarId.Size = New System.Drawing.Size(99, 20)
        Me.txtVarId.TabIndex = 128
        Me.txtVarId.Text = "0"
        Me.txtVarId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblVarId
        '
        Me.lblVarId.AutoSize = False
        Me.lblVarId.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblVarId.Location = New System.Drawing.Point(41, 34)
        Me.lblVarId.Name = "lblVarId"
        Me.lblVarId.Size = New System.Drawing.Size(119, 21)
        Me.lblVarId.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblVarId.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVarId.TabIndex = 127
        Me.lblVarId.Values.Text = "Var Id : "
        '
        'btnVarIdConsecutivi
        '
        Me.btnVarIdConsecutivi.Location = New System.Drawing.Point(3, 30)
        Me.btnVarIdConsecutivi.Name = "btnVarIdConsecutivi"
        Me.btnVarIdConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnVarIdConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnVarIdConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnVarIdConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnVarIdConsecutivi.TabIndex = 126
        Me.btnVarIdConsecutivi.Values.Image = CType(resources.GetObject("btnVarIdConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnVarIdConsecutivi.Values.Text = ""
        '
        'txtMemAddr
        '
        Me.txtMemAddr.Location = New System.Drawing.Point(162, 146)
        Me.txtMemAddr.MaxLength = 40
        Me.txtMemAddr.Name = "txtMemAddr"
        Me.txtMemAddr.Size = New System.Drawing.Size(99, 20)
        Me.txtMemAddr.TabIndex = 125
        Me.txtMemAddr.Text = "0"
        Me.txtMemAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtE_Mode
        '
        Me.txtE_Mode.Location = New System.Drawing.Point(162, 90)
        Me.txtE_Mode.MaxLength = 40
        Me.txtE_Mode.Name = "txtE_Mode"
        Me.txtE_Mode.Size = New System.Drawing.Size(99, 20)
        Me.txtE_Mode.TabIndex = 124
        Me.txtE_Mode.Text = "0"
        Me.txtE_Mode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnMemTypeConsecutivi
        '
        Me.btnMemTypeConsecutivi.Location = New System.Drawing.Point(3, 170)
        Me.btnMemTypeConsecutivi.Name = "btnMemTypeConsecutivi"
        Me.btnMemTypeConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnMemTypeConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMemTypeConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMemTypeConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnMemTypeConsecutivi.TabIndex = 123
        Me.btnMemTypeConsecutivi.Values.Image = CType(resources.GetObject("btnMemTypeConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnMemTypeConsecutivi.Values.Text = ""
        '
        'btnEnabledConsecutivi
        '
        Me.btnEnabledConsecutivi.Location = New System.Drawing.Point(3, 2)
        Me.btnEnabledConsecutivi.Name = "btnEnabledConsecutivi"
        Me.btnEnabledConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnEnabledConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEnabledConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEnabledConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnEnabledConsecutivi.TabIndex = 122
        Me.btnEnabledConsecutivi.Values.Image = CType(resources.GetObject("btnEnabledConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnEnabledConsecutivi.Values.Text = ""
        '
        'btnMemAddrConsecutivi
        '
        Me.btnMemAddrConsecutivi.Location = New System.Drawing.Point(3, 142)
        Me.btnMemAddrConsecutivi.Name = "btnMemAddrConsecutivi"
        Me.btnMemAddrConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnMemAddrConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMemAddrConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMemAddrConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnMemAddrConsecutivi.TabIndex = 121
        Me.btnMemAddrConsecutivi.Values.Image = CType(resources.GetObject("btnMemAddrConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnMemAddrConsecutivi.Values.Text = ""
        '
        'btnTimerSecConsecutivi
        '
        Me.btnTimerSecConsecutivi.Location = New System.Drawing.Point(3, 114)
        Me.btnTimerSecConsecutivi.Name = "btnTimerSecConsecutivi"
        Me.btnTimerSecConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnTimerSecConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTimerSecConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTimerSecConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnTimerSecConsecutivi.TabIndex = 120
        Me.btnTimerSecConsecutivi.Values.Image = CType(resources.GetObject("btnTimerSecConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnTimerSecConsecutivi.Values.Text = ""
        '
        'btnE_ModeConsecutivi
        '
        Me.btnE_ModeConsecutivi.Location = New System.Drawing.Point(3, 86)
        Me.btnE_ModeConsecutivi.Name = "btnE_ModeConsecutivi"
        Me.btnE_ModeConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnE_ModeConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnE_ModeConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnE_ModeConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnE_ModeConsecutivi.TabIndex = 119
        Me.btnE_ModeConsecutivi.Values.Image = CType(resources.GetObject("btnE_ModeConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnE_ModeConsecutivi.Values.Text = ""
        '
        'btnSensorIdConsecutivi
        '
        Me.btnSensorIdConsecutivi.Location = New System.Drawing.Point(3, 58)
        Me.btnSensorIdConsecutivi.Name = "btnSensorIdConsecutivi"
        Me.btnSensorIdConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnSensorIdConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSensorIdConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSensorIdConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSensorIdConsecutivi.TabIndex = 118
        Me.btnSensorIdConsecutivi.Values.Image = CType(resources.GetObject("btnSensorIdConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnSensorIdConsecutivi.Values.Text = ""
        '
        'lblMemAddr
        '
        Me.lblMemAddr.AutoSize = False
        Me.lblMemAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMemAddr.Location = New System.Drawing.Point(41, 146)
        Me.lblMemAddr.Name = "lblMemAddr"
        Me.lblMemAddr.Size = New System.Drawing.Size(119, 21)
        Me.lblMemAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMemAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMemAddr.TabIndex = 112
        Me.lblMemAddr.Values.Text = "Mem Addr : DATA"
        '
        'txtTimerSec
        '
        Me.txtTimerSec.Location = New System.Drawing.Point(162, 118)
        Me.txtTimerSec.MaxLength = 40
        Me.txtTimerSec.Name = "txtTimerSec"
        Me.txtTimerSec.Size = New System.Drawing.Size(99, 20)
        Me.txtTimerSec.TabIndex = 104
        Me.txtTimerSec.Text = "0"
        Me.txtTimerSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMemType
        '
        Me.lblMemType.AutoSize = False
        Me.lblMemType.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMemType.Location = New System.Drawing.Point(41, 174)
        Me.lblMemType.Name = "lblMemType"
        Me.lblMemType.Size = New System.Drawing.Size(119, 21)
        Me.lblMemType.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMemType.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMemType.TabIndex = 101
        Me.lblMemType.Values.Text = "Mem Type : "
        '
        'lblTimerSec
        '
        Me.lblTimerSec.AutoSize = False
        Me.lblTimerSec.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimerSec.Location = New System.Drawing.Point(41, 118)
        Me.lblTimerSec.Name = "lblTimerSec"
        Me.lblTimerSec.Size = New System.Drawing.Size(119, 21)
        Me.lblTimerSec.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimerSec.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimerSec.TabIndex = 100
        Me.lblTimerSec.Values.Text = "Timer Sec : "
        '
        'lblE_Mode
        '
        Me.lblE_Mode.AutoSize = False
        Me.lblE_Mode.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblE_Mode.Location = New System.Drawing.Point(41, 90)
        Me.lblE_Mode.Name = "lblE_Mode"
        Me.lblE_Mode.Size = New System.Drawing.Size(119, 21)
        Me.lblE_Mode.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblE_Mode.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblE_Mode.TabIndex = 98
        Me.lblE_Mode.Values.Text = "E Mode : "
        '
        'lblSensorId
        '
        Me.lblSensorId.AutoSize = False
        Me.lblSensorId.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSensorId.Location = New System.Drawing.Point(41, 62)
        Me.lblSensorId.Name = "lblSensorId"
        Me.lblSensorId.Size = New System.Drawing.Size(119, 21)
        Me.lblSensorId.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSensorId.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSensorId.TabIndex = 97
        Me.lblSensorId.Values.Text = "Sensor Id : "
        '
        'lblEnabled
        '
        Me.lblEnabled.AutoSize = False
        Me.lblEnabled.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblEnabled.Location = New System.Drawing.Point(41, 6)
        Me.lblEnabled.Name = "lblEnabled"
        Me.lblEnabled.Size = New System.Drawing.Size(119, 21)
        Me.lblEnabled.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblEnabled.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblEnabled.TabIndex = 96
        Me.lblEnabled.Values.Text = "Enabled : "
        '
        'cmbEnabled
        '
        Me.cmbEnabled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnabled.DropDownWidth = 194
        Me.cmbEnabled.Location = New System.Drawing.Point(162, 6)
        Me.cmbEnabled.Name = "cmbEnabled"
        Me.cmbEnabled.Size = New System.Drawing.Size(99, 21)
        Me.cmbEnabled.TabIndex = 95
        '
        'txtMemType
        '
        Me.txtMemType.Location = New System.Drawing.Point(162, 174)
        Me.txtMemType.MaxLength = 40
        Me.txtMemType.Name = "txtMemType"
        Me.txtMemType.Size = New System.Drawing.Size(99, 20)
        Me.txtMemType.TabIndex = 92
        Me.txtMemType.Text = "0"
        Me.txtMemType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSensorId
        '
        Me.txtSensorId.Location = New System.Drawing.Point(162, 62)
        Me.txtSensorId.MaxLength = 40
        Me.txtSensorId.Name = "txtSensorId"
        Me.txtSensorId.Size = New System.Drawing.Size(99, 20)
        Me.txtSensorId.TabIndex = 81
        Me.txtSensorId.Text = "0"
        Me.txtSensorId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvSlotsTcpClient
        '
        Me.dgvSlotsTcpClient.AllowUserToAddRows = False
        Me.dgvSlotsTcpClient.AllowUserToDeleteRows = False
        Me.dgvSlotsTcpClient.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvSlotsTcpClient.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSlotsTcpClient.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSlotsTcpClient.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColVarIdSlot, Me.ColNomeSlot, Me.ColEnaSlot, Me.ColIndVarSlot})
        Me.dgvSlotsTcpClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvSlotsTcpClient.Location = New System.Drawing.Point(12, 201)
        Me.dgvSlotsTcpClient.MultiSelect = False
        Me.dgvSlotsTcpClient.Name = "dgvSlotsTcpClient"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSlotsTcpClient.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvSlotsTcpClient.RowHeadersVisible = False
        Me.dgvSlotsTcpClient.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvSlotsTcpClient.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSlotsTcpClient.Size = New System.Drawing.Size(530, 187)
        Me.dgvSlotsTcpClient.TabIndex = 145
        '
        'txtTcpClientPlantId
        '
        Me.txtTcpClientPlantId.Location = New System.Drawing.Point(183, 104)
        Me.txtTcpClientPlantId.MaxLength = 40
        Me.txtTcpClientPlantId.Name = "txtTcpClientPlantId"
        Me.txtTcpClientPlantId.Size = New System.Drawing.Size(359, 20)
        Me.txtTcpClientPlantId.TabIndex = 65
        Me.txtTcpClientPlantId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTcpClientDeviceId
        '
        Me.txtTcpClientDeviceId.Location = New System.Drawing.Point(183, 74)
        Me.txtTcpClientDeviceId.MaxLength = 5
        Me.txtTcpClientDeviceId.Name = "txtTcpClientDeviceId"
        Me.txtTcpClientDeviceId.Size = New System.Drawing.Size(97, 20)
        Me.txtTcpClientDeviceId.TabIndex = 62
        Me.txtTcpClientDeviceId.Text = "0"
        Me.txtTcpClientDeviceId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(717, 395)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 38
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Chiudi"
        '
        'btnTcpClientPort
        '
        Me.btnTcpClientPort.Location = New System.Drawing.Point(312, 42)
        Me.btnTcpClientPort.Name = "btnTcpClientPort"
        Me.btnTcpClientPort.Size = New System.Drawing.Size(230, 24)
        Me.btnTcpClientPort.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTcpClientPort.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTcpClientPort.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTcpClientPort.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTcpClientPort.TabIndex = 37
        Me.btnTcpClientPort.Values.Image = CType(resources.GetObject("btnTcpClientPort.Values.Image"), System.Drawing.Image)
        Me.btnTcpClientPort.Values.Text = "Modifica [F8]"
        '
        'lblValTcpClientPort
        '
        Me.lblValTcpClientPort.AutoSize = False
        Me.lblValTcpClientPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValTcpClientPort.Location = New System.Drawing.Point(151, 42)
        Me.lblValTcpClientPort.Name = "lblValTcpClientPort"
        Me.lblValTcpClientPort.Size = New System.Drawing.Size(155, 24)
        Me.lblValTcpClientPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValTcpClientPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValTcpClientPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValTcpClientPort.TabIndex = 36
        Me.lblValTcpClientPort.Values.Text = "= 80"
        '
        'lblTcpClientPort
        '
        Me.lblTcpClientPort.AutoSize = False
        Me.lblTcpClientPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTcpClientPort.Location = New System.Drawing.Point(12, 42)
        Me.lblTcpClientPort.Name = "lblTcpClientPort"
        Me.lblTcpClientPort.Size = New System.Drawing.Size(139, 24)
        Me.lblTcpClientPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTcpClientPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTcpClientPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTcpClientPort.TabIndex = 35
        Me.lblTcpClientPort.Values.Text = "Port"
        '
        'btnTcpClientAddr
        '
        Me.btnTcpClientAddr.Location = New System.Drawing.Point(312, 12)
        Me.btnTcpClientAddr.Name = "btnTcpClientAddr"
        Me.btnTcpClientAddr.Size = New System.Drawing.Size(230, 24)
        Me.btnTcpClientAddr.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnTcpClientAddr.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTcpClientAddr.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTcpClientAddr.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnTcpClientAddr.TabIndex = 34
        Me.btnTcpClientAddr.Values.Image = CType(resources.GetObject("btnTcpClientAddr.Values.Image"), System.Drawing.Image)
        Me.btnTcpClientAddr.Values.Text = "Modifica [F7]"
        '
        'lblValTcpClientAddr
        '
        Me.lblValTcpClientAddr.AutoSize = False
        Me.lblValTcpClientAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValTcpClientAddr.Location = New System.Drawing.Point(151, 12)
        Me.lblValTcpClientAddr.Name = "lblValTcpClientAddr"
        Me.lblValTcpClientAddr.Size = New System.Drawing.Size(155, 24)
        Me.lblValTcpClientAddr.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValTcpClientAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValTcpClientAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValTcpClientAddr.TabIndex = 33
        Me.lblValTcpClientAddr.Values.Text = "= 192.168.1.120"
        '
        'lblTcpClientAddr
        '
        Me.lblTcpClientAddr.AutoSize = False
        Me.lblTcpClientAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTcpClientAddr.Location = New System.Drawing.Point(12, 12)
        Me.lblTcpClientAddr.Name = "lblTcpClientAddr"
        Me.lblTcpClientAddr.Size = New System.Drawing.Size(139, 24)
        Me.lblTcpClientAddr.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTcpClientAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTcpClientAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTcpClientAddr.TabIndex = 32
        Me.lblTcpClientAddr.Values.Text = "Address"
        '
        'ColVarIdSlot
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColVarIdSlot.DefaultCellStyle = DataGridViewCellStyle9
        Me.ColVarIdSlot.HeaderText = "Var Id"
        Me.ColVarIdSlot.Name = "ColVarIdSlot"
        Me.ColVarIdSlot.ReadOnly = True
        Me.ColVarIdSlot.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColVarIdSlot.Width = 50
        '
        'ColNomeSlot
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColNomeSlot.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColNomeSlot.HeaderText = "Nome Slot"
        Me.ColNomeSlot.MaxInputLength = 20
        Me.ColNomeSlot.Name = "ColNomeSlot"
        Me.ColNomeSlot.Width = 185
        '
        'ColEnaSlot
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColEnaSlot.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColEnaSlot.HeaderText = "Enabled"
        Me.ColEnaSlot.MaxInputLength = 5
        Me.ColEnaSlot.Name = "ColEnaSlot"
        Me.ColEnaSlot.ReadOnly = True
        Me.ColEnaSlot.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColEnaSlot.Width = 125
        '
        'ColIndVarSlot
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIndVarSlot.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColIndVarSlot.HeaderText = "Indirizzo"
        Me.ColIndVarSlot.MaxInputLength = 5
        Me.ColIndVarSlot.Name = "ColIndVarSlot"
        Me.ColIndVarSlot.ReadOnly = True
        '
        'frmTcpClient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(827, 451)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTcpClient"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione TCP Client"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.picTcpClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbImpSlotTcpClient.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpSlotTcpClient.Panel.ResumeLayout(False)
        Me.gbImpSlotTcpClient.Panel.PerformLayout()
        CType(Me.gbImpSlotTcpClient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpSlotTcpClient.ResumeLayout(False)
        CType(Me.cmbEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSlotsTcpClient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnTcpClientPort As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblValTcpClientPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTcpClientPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnTcpClientAddr As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblValTcpClientAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTcpClientAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtTcpClientDeviceId As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTcpClientPlantId As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents dgvSlotsTcpClient As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancellaXSlots As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiXSlots As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancellaSlot As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiSlot As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents gbImpSlotTcpClient As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnMemTypeConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEnabledConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnMemAddrConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnTimerSecConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnE_ModeConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSensorIdConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblMemAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimerSec As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblMemType As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimerSec As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblE_Mode As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSensorId As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblEnabled As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbEnabled As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtMemType As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtSensorId As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUguale_A As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTcpClientDeviceId As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTcpClientCmdToken As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUguale_D As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTcpClientPCmdToken As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTcpClientPlantToken As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUguale_C As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUguale_B As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTcpClientPlantToken As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTcpClientPlantId As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picTcpClient As System.Windows.Forms.PictureBox
    Friend WithEvents txtE_Mode As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtMemAddr As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtVarId As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblVarId As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnVarIdConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ColVarIdSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNomeSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEnaSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIndVarSlot As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
