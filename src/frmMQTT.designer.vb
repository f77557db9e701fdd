<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMQTT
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMQTT))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txtMqttResponse = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblUguale_I = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMqttResponse = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMqttSubscribe = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUguale_H = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMqttSubscribe = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblTimeZone = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMqttKeepAlive = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblUguale_G = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMqttKeepAlive = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMqttTimer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblUguale_F = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMqttTimer = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMqttTopic = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblUguale_E = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMqttTopic = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.gbImpListaMqtt = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblHelpLogTimer = New System.Windows.Forms.Label()
        Me.btnDecConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDigConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbCifreDecimali = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbCifreIntere = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblCifreDecimali = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblCifreIntere = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnDataWideConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbDimensione = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblDimensione = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTesto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblTesto = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDataTimer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnLogTimerConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDataTimerConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDataAddrConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtLogTimer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblLogTimer = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDataTimer = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDataAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDataAddr = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCancellaXSlots = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAggiungiXSlots = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancellaSlot = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAggiungiSlot = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgvSlotsMqtt = New System.Windows.Forms.DataGridView()
        Me.ColVarIdSlot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNomeSlot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEnaSlot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIndVarSlot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtMqttPass = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblMqttIpAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUguale_D = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValMqttIpAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMqttPass = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnMqttIpAddr = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtMqttAccessToken = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblMqttPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUguale_C = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValMqttPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUguale_B = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnMqttPort = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblMqttAccessToken = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblMqttClient = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMqttClient = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtMqttRequest = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblUguale_L = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMqttRequest = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.gbImpListaMqtt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbImpListaMqtt.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpListaMqtt.Panel.SuspendLayout()
        Me.gbImpListaMqtt.SuspendLayout()
        CType(Me.cmbCifreDecimali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCifreIntere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDimensione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSlotsMqtt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lblMqttRequest)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_L)
        Me.KryptonPanel.Controls.Add(Me.txtMqttRequest)
        Me.KryptonPanel.Controls.Add(Me.txtMqttResponse)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_I)
        Me.KryptonPanel.Controls.Add(Me.lblMqttResponse)
        Me.KryptonPanel.Controls.Add(Me.lblMqttSubscribe)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_H)
        Me.KryptonPanel.Controls.Add(Me.txtMqttSubscribe)
        Me.KryptonPanel.Controls.Add(Me.lblTimeZone)
        Me.KryptonPanel.Controls.Add(Me.txtMqttKeepAlive)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_G)
        Me.KryptonPanel.Controls.Add(Me.lblMqttKeepAlive)
        Me.KryptonPanel.Controls.Add(Me.txtMqttTimer)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_F)
        Me.KryptonPanel.Controls.Add(Me.lblMqttTimer)
        Me.KryptonPanel.Controls.Add(Me.txtMqttTopic)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_E)
        Me.KryptonPanel.Controls.Add(Me.lblMqttTopic)
        Me.KryptonPanel.Controls.Add(Me.gbImpListaMqtt)
        Me.KryptonPanel.Controls.Add(Me.btnCancellaXSlots)
        Me.KryptonPanel.Controls.Add(Me.btnAggiungiXSlots)
        Me.KryptonPanel.Controls.Add(Me.btnCancellaSlot)
        Me.KryptonPanel.Controls.Add(Me.btnAggiungiSlot)
        Me.KryptonPanel.Controls.Add(Me.dgvSlotsMqtt)
        Me.KryptonPanel.Controls.Add(Me.txtMqttPass)
        Me.KryptonPanel.Controls.Add(Me.lblMqttIpAddr)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_D)
        Me.KryptonPanel.Controls.Add(Me.lblValMqttIpAddr)
        Me.KryptonPanel.Controls.Add(Me.lblMqttPass)
        Me.KryptonPanel.Controls.Add(Me.btnMqttIpAddr)
        Me.KryptonPanel.Controls.Add(Me.txtMqttAccessToken)
        Me.KryptonPanel.Controls.Add(Me.lblMqttPort)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_C)
        Me.KryptonPanel.Controls.Add(Me.lblValMqttPort)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_B)
        Me.KryptonPanel.Controls.Add(Me.btnMqttPort)
        Me.KryptonPanel.Controls.Add(Me.lblMqttAccessToken)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.lblMqttClient)
        Me.KryptonPanel.Controls.Add(Me.txtMqttClient)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(835, 475)
        Me.KryptonPanel.TabIndex = 0
        '
        'txtMqttResponse
        '
        Me.txtMqttResponse.Location = New System.Drawing.Point(183, 212)
        Me.txtMqttResponse.MaxLength = 80
        Me.txtMqttResponse.Name = "txtMqttResponse"
        Me.txtMqttResponse.Size = New System.Drawing.Size(359, 20)
        Me.txtMqttResponse.TabIndex = 23
        Me.txtMqttResponse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUguale_I
        '
        Me.lblUguale_I.AutoSize = False
        Me.lblUguale_I.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_I.Location = New System.Drawing.Point(151, 182)
        Me.lblUguale_I.Name = "lblUguale_I"
        Me.lblUguale_I.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_I.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_I.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_I.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_I.TabIndex = 22
        Me.lblUguale_I.Values.Text = "="
        '
        'lblMqttResponse
        '
        Me.lblMqttResponse.AutoSize = False
        Me.lblMqttResponse.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttResponse.Location = New System.Drawing.Point(12, 210)
        Me.lblMqttResponse.Name = "lblMqttResponse"
        Me.lblMqttResponse.Size = New System.Drawing.Size(139, 24)
        Me.lblMqttResponse.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttResponse.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttResponse.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttResponse.TabIndex = 21
        Me.lblMqttResponse.Values.Text = "Response"
        '
        'lblMqttSubscribe
        '
        Me.lblMqttSubscribe.AutoSize = False
        Me.lblMqttSubscribe.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttSubscribe.Location = New System.Drawing.Point(12, 154)
        Me.lblMqttSubscribe.Name = "lblMqttSubscribe"
        Me.lblMqttSubscribe.Size = New System.Drawing.Size(139, 24)
        Me.lblMqttSubscribe.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttSubscribe.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttSubscribe.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttSubscribe.TabIndex = 18
        Me.lblMqttSubscribe.Values.Text = "Subscribe"
        '
        'lblUguale_H
        '
        Me.lblUguale_H.AutoSize = False
        Me.lblUguale_H.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_H.Location = New System.Drawing.Point(151, 154)
        Me.lblUguale_H.Name = "lblUguale_H"
        Me.lblUguale_H.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_H.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_H.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_H.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_H.TabIndex = 19
        Me.lblUguale_H.Values.Text = "="
        '
        'txtMqttSubscribe
        '
        Me.txtMqttSubscribe.Location = New System.Drawing.Point(183, 156)
        Me.txtMqttSubscribe.MaxLength = 80
        Me.txtMqttSubscribe.Name = "txtMqttSubscribe"
        Me.txtMqttSubscribe.Size = New System.Drawing.Size(359, 20)
        Me.txtMqttSubscribe.TabIndex = 20
        Me.txtMqttSubscribe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTimeZone
        '
        Me.lblTimeZone.AutoSize = False
        Me.lblTimeZone.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimeZone.Location = New System.Drawing.Point(549, 100)
        Me.lblTimeZone.Name = "lblTimeZone"
        Me.lblTimeZone.Size = New System.Drawing.Size(234, 24)
        Me.lblTimeZone.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeZone.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimeZone.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimeZone.TabIndex = 30
        Me.lblTimeZone.Values.Text = "Time Zone = Europe/Rome"
        '
        'txtMqttKeepAlive
        '
        Me.txtMqttKeepAlive.Location = New System.Drawing.Point(704, 73)
        Me.txtMqttKeepAlive.MaxLength = 5
        Me.txtMqttKeepAlive.Name = "txtMqttKeepAlive"
        Me.txtMqttKeepAlive.Size = New System.Drawing.Size(99, 20)
        Me.txtMqttKeepAlive.TabIndex = 29
        Me.txtMqttKeepAlive.Text = "0"
        Me.txtMqttKeepAlive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUguale_G
        '
        Me.lblUguale_G.AutoSize = False
        Me.lblUguale_G.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_G.Location = New System.Drawing.Point(672, 71)
        Me.lblUguale_G.Name = "lblUguale_G"
        Me.lblUguale_G.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_G.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_G.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_G.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_G.TabIndex = 28
        Me.lblUguale_G.Values.Text = "="
        '
        'lblMqttKeepAlive
        '
        Me.lblMqttKeepAlive.AutoSize = False
        Me.lblMqttKeepAlive.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttKeepAlive.Location = New System.Drawing.Point(549, 71)
        Me.lblMqttKeepAlive.Name = "lblMqttKeepAlive"
        Me.lblMqttKeepAlive.Size = New System.Drawing.Size(117, 24)
        Me.lblMqttKeepAlive.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttKeepAlive.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttKeepAlive.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttKeepAlive.TabIndex = 27
        Me.lblMqttKeepAlive.Values.Text = "KeepAlive [s]"
        '
        'txtMqttTimer
        '
        Me.txtMqttTimer.Location = New System.Drawing.Point(704, 44)
        Me.txtMqttTimer.MaxLength = 5
        Me.txtMqttTimer.Name = "txtMqttTimer"
        Me.txtMqttTimer.Size = New System.Drawing.Size(99, 20)
        Me.txtMqttTimer.TabIndex = 26
        Me.txtMqttTimer.Text = "0"
        Me.txtMqttTimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUguale_F
        '
        Me.lblUguale_F.AutoSize = False
        Me.lblUguale_F.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_F.Location = New System.Drawing.Point(672, 42)
        Me.lblUguale_F.Name = "lblUguale_F"
        Me.lblUguale_F.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_F.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_F.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_F.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_F.TabIndex = 25
        Me.lblUguale_F.Values.Text = "="
        '
        'lblMqttTimer
        '
        Me.lblMqttTimer.AutoSize = False
        Me.lblMqttTimer.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttTimer.Location = New System.Drawing.Point(549, 42)
        Me.lblMqttTimer.Name = "lblMqttTimer"
        Me.lblMqttTimer.Size = New System.Drawing.Size(117, 24)
        Me.lblMqttTimer.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttTimer.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttTimer.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttTimer.TabIndex = 24
        Me.lblMqttTimer.Values.Text = "Timer [sec]"
        '
        'txtMqttTopic
        '
        Me.txtMqttTopic.Location = New System.Drawing.Point(183, 128)
        Me.txtMqttTopic.MaxLength = 80
        Me.txtMqttTopic.Name = "txtMqttTopic"
        Me.txtMqttTopic.Size = New System.Drawing.Size(359, 20)
        Me.txtMqttTopic.TabIndex = 17
        Me.txtMqttTopic.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUguale_E
        '
        Me.lblUguale_E.AutoSize = False
        Me.lblUguale_E.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_E.Location = New System.Drawing.Point(151, 126)
        Me.lblUguale_E.Name = "lblUguale_E"
        Me.lblUguale_E.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_E.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_E.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_E.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_E.TabIndex = 16
        Me.lblUguale_E.Values.Text = "="
        '
        'lblMqttTopic
        '
        Me.lblMqttTopic.AutoSize = False
        Me.lblMqttTopic.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttTopic.Location = New System.Drawing.Point(12, 126)
        Me.lblMqttTopic.Name = "lblMqttTopic"
        Me.lblMqttTopic.Size = New System.Drawing.Size(139, 24)
        Me.lblMqttTopic.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttTopic.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttTopic.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttTopic.TabIndex = 15
        Me.lblMqttTopic.Values.Text = "Topic"
        '
        'gbImpListaMqtt
        '
        Me.gbImpListaMqtt.Location = New System.Drawing.Point(548, 131)
        Me.gbImpListaMqtt.Name = "gbImpListaMqtt"
        '
        'gbImpListaMqtt.Panel
        '
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.lblHelpLogTimer)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.btnDecConsecutivi)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.btnDigConsecutivi)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.cmbCifreDecimali)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.cmbCifreIntere)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.lblCifreDecimali)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.lblCifreIntere)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.btnDataWideConsecutivi)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.cmbDimensione)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.lblDimensione)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.txtTesto)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.lblTesto)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.txtDataTimer)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.btnLogTimerConsecutivi)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.btnDataTimerConsecutivi)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.btnDataAddrConsecutivi)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.txtLogTimer)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.lblLogTimer)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.lblDataTimer)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.lblDataAddr)
        Me.gbImpListaMqtt.Panel.Controls.Add(Me.txtDataAddr)
        Me.gbImpListaMqtt.Size = New System.Drawing.Size(280, 282)
        Me.gbImpListaMqtt.TabIndex = 32
        Me.gbImpListaMqtt.Text = "Impostazioni"
        Me.gbImpListaMqtt.Values.Heading = "Impostazioni"
        Me.gbImpListaMqtt.Values.Image = CType(resources.GetObject("gbImpListaMqtt.Values.Image"), System.Drawing.Image)
        '
        'lblHelpLogTimer
        '
        Me.lblHelpLogTimer.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblHelpLogTimer.ForeColor = System.Drawing.Color.White
        Me.lblHelpLogTimer.Image = My.Resources.Resources.Info16
        Me.lblHelpLogTimer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpLogTimer.Location = New System.Drawing.Point(6, 120)
        Me.lblHelpLogTimer.Name = "lblHelpLogTimer"
        Me.lblHelpLogTimer.Size = New System.Drawing.Size(262, 46)
        Me.lblHelpLogTimer.TabIndex = 137
        Me.lblHelpLogTimer.Text = "Log Timer = 0 >> Lo SLOT viene aggiornato solamente quando cambia valore!"
        Me.lblHelpLogTimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDecConsecutivi
        '
        Me.btnDecConsecutivi.Location = New System.Drawing.Point(6, 200)
        Me.btnDecConsecutivi.Name = "btnDecConsecutivi"
        Me.btnDecConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnDecConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDecConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDecConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDecConsecutivi.TabIndex = 14
        Me.btnDecConsecutivi.Values.Image = CType(resources.GetObject("btnDecConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnDecConsecutivi.Values.Text = ""
        '
        'btnDigConsecutivi
        '
        Me.btnDigConsecutivi.Location = New System.Drawing.Point(6, 173)
        Me.btnDigConsecutivi.Name = "btnDigConsecutivi"
        Me.btnDigConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnDigConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDigConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDigConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDigConsecutivi.TabIndex = 11
        Me.btnDigConsecutivi.Values.Image = CType(resources.GetObject("btnDigConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnDigConsecutivi.Values.Text = ""
        '
        'cmbCifreDecimali
        '
        Me.cmbCifreDecimali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCifreDecimali.DropDownWidth = 194
        Me.cmbCifreDecimali.Location = New System.Drawing.Point(187, 204)
        Me.cmbCifreDecimali.Name = "cmbCifreDecimali"
        Me.cmbCifreDecimali.Size = New System.Drawing.Size(83, 21)
        Me.cmbCifreDecimali.TabIndex = 16
        '
        'cmbCifreIntere
        '
        Me.cmbCifreIntere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCifreIntere.DropDownWidth = 194
        Me.cmbCifreIntere.Location = New System.Drawing.Point(187, 177)
        Me.cmbCifreIntere.Name = "cmbCifreIntere"
        Me.cmbCifreIntere.Size = New System.Drawing.Size(83, 21)
        Me.cmbCifreIntere.TabIndex = 13
        '
        'lblCifreDecimali
        '
        Me.lblCifreDecimali.AutoSize = False
        Me.lblCifreDecimali.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCifreDecimali.Location = New System.Drawing.Point(45, 204)
        Me.lblCifreDecimali.Name = "lblCifreDecimali"
        Me.lblCifreDecimali.Size = New System.Drawing.Size(136, 21)
        Me.lblCifreDecimali.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCifreDecimali.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCifreDecimali.TabIndex = 15
        Me.lblCifreDecimali.Values.Text = "Cifre Decimali :"
        '
        'lblCifreIntere
        '
        Me.lblCifreIntere.AutoSize = False
        Me.lblCifreIntere.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCifreIntere.Location = New System.Drawing.Point(45, 177)
        Me.lblCifreIntere.Name = "lblCifreIntere"
        Me.lblCifreIntere.Size = New System.Drawing.Size(136, 21)
        Me.lblCifreIntere.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCifreIntere.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCifreIntere.TabIndex = 12
        Me.lblCifreIntere.Values.Text = "Cifre Intere :"
        '
        'btnDataWideConsecutivi
        '
        Me.btnDataWideConsecutivi.Location = New System.Drawing.Point(6, 227)
        Me.btnDataWideConsecutivi.Name = "btnDataWideConsecutivi"
        Me.btnDataWideConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnDataWideConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDataWideConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDataWideConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDataWideConsecutivi.TabIndex = 17
        Me.btnDataWideConsecutivi.Values.Image = CType(resources.GetObject("btnDataWideConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnDataWideConsecutivi.Values.Text = ""
        '
        'cmbDimensione
        '
        Me.cmbDimensione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimensione.DropDownWidth = 194
        Me.cmbDimensione.Items.AddRange(New Object() {"WORD_WIDE", "LONG_WIDE", "BOOL_WIDE"})
        Me.cmbDimensione.Location = New System.Drawing.Point(156, 231)
        Me.cmbDimensione.Name = "cmbDimensione"
        Me.cmbDimensione.Size = New System.Drawing.Size(114, 21)
        Me.cmbDimensione.TabIndex = 19
        '
        'lblDimensione
        '
        Me.lblDimensione.AutoSize = False
        Me.lblDimensione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDimensione.Location = New System.Drawing.Point(45, 231)
        Me.lblDimensione.Name = "lblDimensione"
        Me.lblDimensione.Size = New System.Drawing.Size(110, 21)
        Me.lblDimensione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimensione.TabIndex = 18
        Me.lblDimensione.Values.Text = "Dimensione :"
        '
        'txtTesto
        '
        Me.txtTesto.Location = New System.Drawing.Point(59, 9)
        Me.txtTesto.MaxLength = 30
        Me.txtTesto.Name = "txtTesto"
        Me.txtTesto.Size = New System.Drawing.Size(205, 20)
        Me.txtTesto.TabIndex = 1
        Me.txtTesto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTesto
        '
        Me.lblTesto.AutoSize = False
        Me.lblTesto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTesto.Location = New System.Drawing.Point(6, 9)
        Me.lblTesto.Name = "lblTesto"
        Me.lblTesto.Size = New System.Drawing.Size(47, 21)
        Me.lblTesto.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTesto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTesto.TabIndex = 0
        Me.lblTesto.Values.Text = "Testo :"
        '
        'txtDataTimer
        '
        Me.txtDataTimer.Location = New System.Drawing.Point(154, 66)
        Me.txtDataTimer.MaxLength = 5
        Me.txtDataTimer.Name = "txtDataTimer"
        Me.txtDataTimer.Size = New System.Drawing.Size(114, 20)
        Me.txtDataTimer.TabIndex = 7
        Me.txtDataTimer.Text = "0"
        Me.txtDataTimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnLogTimerConsecutivi
        '
        Me.btnLogTimerConsecutivi.Location = New System.Drawing.Point(6, 89)
        Me.btnLogTimerConsecutivi.Name = "btnLogTimerConsecutivi"
        Me.btnLogTimerConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnLogTimerConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnLogTimerConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnLogTimerConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnLogTimerConsecutivi.TabIndex = 8
        Me.btnLogTimerConsecutivi.Values.Image = CType(resources.GetObject("btnLogTimerConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnLogTimerConsecutivi.Values.Text = ""
        '
        'btnDataTimerConsecutivi
        '
        Me.btnDataTimerConsecutivi.Location = New System.Drawing.Point(6, 62)
        Me.btnDataTimerConsecutivi.Name = "btnDataTimerConsecutivi"
        Me.btnDataTimerConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnDataTimerConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDataTimerConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDataTimerConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDataTimerConsecutivi.TabIndex = 5
        Me.btnDataTimerConsecutivi.Values.Image = CType(resources.GetObject("btnDataTimerConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnDataTimerConsecutivi.Values.Text = ""
        '
        'btnDataAddrConsecutivi
        '
        Me.btnDataAddrConsecutivi.Location = New System.Drawing.Point(6, 35)
        Me.btnDataAddrConsecutivi.Name = "btnDataAddrConsecutivi"
        Me.btnDataAddrConsecutivi.Size = New System.Drawing.Size(38, 28)
        Me.btnDataAddrConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDataAddrConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDataAddrConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDataAddrConsecutivi.TabIndex = 2
        Me.btnDataAddrConsecutivi.Values.Image = CType(resources.GetObject("btnDataAddrConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnDataAddrConsecutivi.Values.Text = ""
        '
        'txtLogTimer
        '
        Me.txtLogTimer.Location = New System.Drawing.Point(154, 93)
        Me.txtLogTimer.MaxLength = 5
        Me.txtLogTimer.Name = "txtLogTimer"
        Me.txtLogTimer.Size = New System.Drawing.Size(114, 20)
        Me.txtLogTimer.TabIndex = 10
        Me.txtLogTimer.Text = "0"
        Me.txtLogTimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLogTimer
        '
        Me.lblLogTimer.AutoSize = False
        Me.lblLogTimer.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLogTimer.Location = New System.Drawing.Point(45, 93)
        Me.lblLogTimer.Name = "lblLogTimer"
        Me.lblLogTimer.Size = New System.Drawing.Size(110, 21)
        Me.lblLogTimer.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLogTimer.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLogTimer.TabIndex = 9
        Me.lblLogTimer.Values.Text = "Log Timer : "
        '
        'lblDataTimer
        '
        Me.lblDataTimer.AutoSize = False
        Me.lblDataTimer.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataTimer.Location = New System.Drawing.Point(45, 66)
        Me.lblDataTimer.Name = "lblDataTimer"
        Me.lblDataTimer.Size = New System.Drawing.Size(110, 21)
        Me.lblDataTimer.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataTimer.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataTimer.TabIndex = 6
        Me.lblDataTimer.Values.Text = "Timer : DATA. "
        '
        'lblDataAddr
        '
        Me.lblDataAddr.AutoSize = False
        Me.lblDataAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataAddr.Location = New System.Drawing.Point(45, 39)
        Me.lblDataAddr.Name = "lblDataAddr"
        Me.lblDataAddr.Size = New System.Drawing.Size(110, 21)
        Me.lblDataAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataAddr.TabIndex = 3
        Me.lblDataAddr.Values.Text = "Data : DATA."
        '
        'txtDataAddr
        '
        Me.txtDataAddr.Location = New System.Drawing.Point(154, 39)
        Me.txtDataAddr.MaxLength = 5
        Me.txtDataAddr.Name = "txtDataAddr"
        Me.txtDataAddr.Size = New System.Drawing.Size(114, 20)
        Me.txtDataAddr.TabIndex = 4
        Me.txtDataAddr.Text = "0"
        Me.txtDataAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCancellaXSlots
        '
        Me.btnCancellaXSlots.Enabled = False
        Me.btnCancellaXSlots.Location = New System.Drawing.Point(414, 419)
        Me.btnCancellaXSlots.Name = "btnCancellaXSlots"
        Me.btnCancellaXSlots.Size = New System.Drawing.Size(128, 44)
        Me.btnCancellaXSlots.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaXSlots.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaXSlots.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaXSlots.TabIndex = 36
        Me.btnCancellaXSlots.Values.Image = CType(resources.GetObject("btnCancellaXSlots.Values.Image"), System.Drawing.Image)
        Me.btnCancellaXSlots.Values.Text = "Cancella X Slots"
        '
        'btnAggiungiXSlots
        '
        Me.btnAggiungiXSlots.Location = New System.Drawing.Point(146, 419)
        Me.btnAggiungiXSlots.Name = "btnAggiungiXSlots"
        Me.btnAggiungiXSlots.Size = New System.Drawing.Size(128, 44)
        Me.btnAggiungiXSlots.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiXSlots.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiXSlots.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiXSlots.TabIndex = 34
        Me.btnAggiungiXSlots.Values.Image = CType(resources.GetObject("btnAggiungiXSlots.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiXSlots.Values.Text = "Aggiungi X Slots"
        '
        'btnCancellaSlot
        '
        Me.btnCancellaSlot.Enabled = False
        Me.btnCancellaSlot.Location = New System.Drawing.Point(280, 419)
        Me.btnCancellaSlot.Name = "btnCancellaSlot"
        Me.btnCancellaSlot.Size = New System.Drawing.Size(128, 44)
        Me.btnCancellaSlot.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaSlot.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaSlot.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaSlot.TabIndex = 35
        Me.btnCancellaSlot.Values.Image = CType(resources.GetObject("btnCancellaSlot.Values.Image"), System.Drawing.Image)
        Me.btnCancellaSlot.Values.Text = "Cancella Slot"
        '
        'btnAggiungiSlot
        '
        Me.btnAggiungiSlot.Location = New System.Drawing.Point(12, 419)
        Me.btnAggiungiSlot.Name = "btnAggiungiSlot"
        Me.btnAggiungiSlot.Size = New System.Drawing.Size(128, 44)
        Me.btnAggiungiSlot.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiSlot.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiSlot.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiSlot.TabIndex = 33
        Me.btnAggiungiSlot.Values.Image = CType(resources.GetObject("btnAggiungiSlot.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiSlot.Values.Text = "Aggiungi Slot"
        '
        'dgvSlotsMqtt
        '
        Me.dgvSlotsMqtt.AllowUserToAddRows = False
        Me.dgvSlotsMqtt.AllowUserToDeleteRows = False
        Me.dgvSlotsMqtt.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvSlotsMqtt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSlotsMqtt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSlotsMqtt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColVarIdSlot, Me.ColNomeSlot, Me.ColEnaSlot, Me.ColIndVarSlot})
        Me.dgvSlotsMqtt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvSlotsMqtt.Location = New System.Drawing.Point(12, 246)
        Me.dgvSlotsMqtt.MultiSelect = False
        Me.dgvSlotsMqtt.Name = "dgvSlotsMqtt"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSlotsMqtt.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSlotsMqtt.RowHeadersVisible = False
        Me.dgvSlotsMqtt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvSlotsMqtt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSlotsMqtt.Size = New System.Drawing.Size(530, 167)
        Me.dgvSlotsMqtt.TabIndex = 31
        '
        'ColVarIdSlot
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColVarIdSlot.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColVarIdSlot.HeaderText = "Var Id"
        Me.ColVarIdSlot.Name = "ColVarIdSlot"
        Me.ColVarIdSlot.ReadOnly = True
        Me.ColVarIdSlot.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColVarIdSlot.Width = 50
        '
        'ColNomeSlot
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColNomeSlot.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColNomeSlot.HeaderText = "Nome Slot"
        Me.ColNomeSlot.MaxInputLength = 20
        Me.ColNomeSlot.Name = "ColNomeSlot"
        Me.ColNomeSlot.Width = 175
        '
        'ColEnaSlot
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColEnaSlot.DefaultCellStyle = DataGridViewCellStyle5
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
        'txtMqttPass
        '
        Me.txtMqttPass.Location = New System.Drawing.Point(183, 100)
        Me.txtMqttPass.MaxLength = 80
        Me.txtMqttPass.Name = "txtMqttPass"
        Me.txtMqttPass.Size = New System.Drawing.Size(359, 20)
        Me.txtMqttPass.TabIndex = 14
        Me.txtMqttPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMqttIpAddr
        '
        Me.lblMqttIpAddr.AutoSize = False
        Me.lblMqttIpAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttIpAddr.Location = New System.Drawing.Point(12, 12)
        Me.lblMqttIpAddr.Name = "lblMqttIpAddr"
        Me.lblMqttIpAddr.Size = New System.Drawing.Size(139, 24)
        Me.lblMqttIpAddr.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttIpAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttIpAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttIpAddr.TabIndex = 0
        Me.lblMqttIpAddr.Values.Text = "Address"
        '
        'lblUguale_D
        '
        Me.lblUguale_D.AutoSize = False
        Me.lblUguale_D.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_D.Location = New System.Drawing.Point(151, 98)
        Me.lblUguale_D.Name = "lblUguale_D"
        Me.lblUguale_D.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_D.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_D.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_D.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_D.TabIndex = 13
        Me.lblUguale_D.Values.Text = "="
        '
        'lblValMqttIpAddr
        '
        Me.lblValMqttIpAddr.AutoSize = False
        Me.lblValMqttIpAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValMqttIpAddr.Location = New System.Drawing.Point(151, 12)
        Me.lblValMqttIpAddr.Name = "lblValMqttIpAddr"
        Me.lblValMqttIpAddr.Size = New System.Drawing.Size(155, 24)
        Me.lblValMqttIpAddr.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValMqttIpAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValMqttIpAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValMqttIpAddr.TabIndex = 1
        Me.lblValMqttIpAddr.Values.Text = "= 192.168.1.120"
        '
        'lblMqttPass
        '
        Me.lblMqttPass.AutoSize = False
        Me.lblMqttPass.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttPass.Location = New System.Drawing.Point(12, 98)
        Me.lblMqttPass.Name = "lblMqttPass"
        Me.lblMqttPass.Size = New System.Drawing.Size(139, 24)
        Me.lblMqttPass.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttPass.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttPass.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttPass.TabIndex = 12
        Me.lblMqttPass.Values.Text = "Password"
        '
        'btnMqttIpAddr
        '
        Me.btnMqttIpAddr.Location = New System.Drawing.Point(306, 12)
        Me.btnMqttIpAddr.Name = "btnMqttIpAddr"
        Me.btnMqttIpAddr.Size = New System.Drawing.Size(162, 24)
        Me.btnMqttIpAddr.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnMqttIpAddr.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMqttIpAddr.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMqttIpAddr.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMqttIpAddr.TabIndex = 2
        Me.btnMqttIpAddr.Values.Image = CType(resources.GetObject("btnMqttIpAddr.Values.Image"), System.Drawing.Image)
        Me.btnMqttIpAddr.Values.Text = "Modifica [F7]"
        '
        'txtMqttAccessToken
        '
        Me.txtMqttAccessToken.Location = New System.Drawing.Point(183, 72)
        Me.txtMqttAccessToken.MaxLength = 80
        Me.txtMqttAccessToken.Name = "txtMqttAccessToken"
        Me.txtMqttAccessToken.Size = New System.Drawing.Size(359, 20)
        Me.txtMqttAccessToken.TabIndex = 11
        Me.txtMqttAccessToken.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMqttPort
        '
        Me.lblMqttPort.AutoSize = False
        Me.lblMqttPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttPort.Location = New System.Drawing.Point(531, 12)
        Me.lblMqttPort.Name = "lblMqttPort"
        Me.lblMqttPort.Size = New System.Drawing.Size(62, 24)
        Me.lblMqttPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttPort.TabIndex = 3
        Me.lblMqttPort.Values.Text = "Port"
        '
        'lblUguale_C
        '
        Me.lblUguale_C.AutoSize = False
        Me.lblUguale_C.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_C.Location = New System.Drawing.Point(151, 70)
        Me.lblUguale_C.Name = "lblUguale_C"
        Me.lblUguale_C.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_C.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_C.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_C.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_C.TabIndex = 10
        Me.lblUguale_C.Values.Text = "="
        '
        'lblValMqttPort
        '
        Me.lblValMqttPort.AutoSize = False
        Me.lblValMqttPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValMqttPort.Location = New System.Drawing.Point(593, 12)
        Me.lblValMqttPort.Name = "lblValMqttPort"
        Me.lblValMqttPort.Size = New System.Drawing.Size(73, 24)
        Me.lblValMqttPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValMqttPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValMqttPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValMqttPort.TabIndex = 4
        Me.lblValMqttPort.Values.Text = "= 80"
        '
        'lblUguale_B
        '
        Me.lblUguale_B.AutoSize = False
        Me.lblUguale_B.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_B.Location = New System.Drawing.Point(151, 42)
        Me.lblUguale_B.Name = "lblUguale_B"
        Me.lblUguale_B.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_B.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_B.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_B.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_B.TabIndex = 7
        Me.lblUguale_B.Values.Text = "="
        '
        'btnMqttPort
        '
        Me.btnMqttPort.Location = New System.Drawing.Point(666, 12)
        Me.btnMqttPort.Name = "btnMqttPort"
        Me.btnMqttPort.Size = New System.Drawing.Size(162, 24)
        Me.btnMqttPort.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnMqttPort.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMqttPort.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMqttPort.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnMqttPort.TabIndex = 5
        Me.btnMqttPort.Values.Image = CType(resources.GetObject("btnMqttPort.Values.Image"), System.Drawing.Image)
        Me.btnMqttPort.Values.Text = "Modifica [F8]"
        '
        'lblMqttAccessToken
        '
        Me.lblMqttAccessToken.AutoSize = False
        Me.lblMqttAccessToken.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttAccessToken.Location = New System.Drawing.Point(12, 70)
        Me.lblMqttAccessToken.Name = "lblMqttAccessToken"
        Me.lblMqttAccessToken.Size = New System.Drawing.Size(139, 24)
        Me.lblMqttAccessToken.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttAccessToken.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttAccessToken.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttAccessToken.TabIndex = 9
        Me.lblMqttAccessToken.Values.Text = "Access Token"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(726, 419)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 37
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Chiudi"
        '
        'lblMqttClient
        '
        Me.lblMqttClient.AutoSize = False
        Me.lblMqttClient.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttClient.Location = New System.Drawing.Point(12, 42)
        Me.lblMqttClient.Name = "lblMqttClient"
        Me.lblMqttClient.Size = New System.Drawing.Size(139, 24)
        Me.lblMqttClient.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttClient.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttClient.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttClient.TabIndex = 6
        Me.lblMqttClient.Values.Text = "Client"
        '
        'txtMqttClient
        '
        Me.txtMqttClient.Location = New System.Drawing.Point(183, 44)
        Me.txtMqttClient.MaxLength = 80
        Me.txtMqttClient.Name = "txtMqttClient"
        Me.txtMqttClient.Size = New System.Drawing.Size(359, 20)
        Me.txtMqttClient.TabIndex = 8
        Me.txtMqttClient.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMqttRequest
        '
        Me.txtMqttRequest.Location = New System.Drawing.Point(183, 184)
        Me.txtMqttRequest.MaxLength = 80
        Me.txtMqttRequest.Name = "txtMqttRequest"
        Me.txtMqttRequest.Size = New System.Drawing.Size(359, 20)
        Me.txtMqttRequest.TabIndex = 38
        Me.txtMqttRequest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUguale_L
        '
        Me.lblUguale_L.AutoSize = False
        Me.lblUguale_L.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUguale_L.Location = New System.Drawing.Point(151, 210)
        Me.lblUguale_L.Name = "lblUguale_L"
        Me.lblUguale_L.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_L.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_L.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_L.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_L.TabIndex = 39
        Me.lblUguale_L.Values.Text = "="
        '
        'lblMqttRequest
        '
        Me.lblMqttRequest.AutoSize = False
        Me.lblMqttRequest.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMqttRequest.Location = New System.Drawing.Point(12, 182)
        Me.lblMqttRequest.Name = "lblMqttRequest"
        Me.lblMqttRequest.Size = New System.Drawing.Size(139, 24)
        Me.lblMqttRequest.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMqttRequest.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMqttRequest.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMqttRequest.TabIndex = 40
        Me.lblMqttRequest.Values.Text = "Request"
        '
        'frmMQTT
        '
        Me.AcceptButton = Me.btnAnnulla
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(835, 475)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMQTT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione MQTT"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.gbImpListaMqtt.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpListaMqtt.Panel.ResumeLayout(False)
        Me.gbImpListaMqtt.Panel.PerformLayout()
        CType(Me.gbImpListaMqtt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpListaMqtt.ResumeLayout(False)
        CType(Me.cmbCifreDecimali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCifreIntere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDimensione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSlotsMqtt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtMqttPass As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblMqttIpAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUguale_D As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValMqttIpAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMqttPass As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnMqttIpAddr As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtMqttAccessToken As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblMqttPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUguale_C As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValMqttPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUguale_B As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnMqttPort As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblMqttAccessToken As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblMqttClient As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMqttClient As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents dgvSlotsMqtt As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancellaXSlots As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiXSlots As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancellaSlot As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiSlot As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents gbImpListaMqtt As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtTesto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTesto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDataTimer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnLogTimerConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDataTimerConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDataAddrConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtLogTimer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblLogTimer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataTimer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDataAddr As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtMqttTopic As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUguale_E As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMqttTopic As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMqttTimer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUguale_F As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMqttTimer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnDataWideConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbDimensione As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblDimensione As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMqttKeepAlive As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUguale_G As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMqttKeepAlive As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimeZone As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbCifreDecimali As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbCifreIntere As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblCifreDecimali As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCifreIntere As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMqttSubscribe As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUguale_H As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMqttSubscribe As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnDecConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDigConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtMqttResponse As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUguale_I As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMqttResponse As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblHelpLogTimer As System.Windows.Forms.Label
    Friend WithEvents ColVarIdSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNomeSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEnaSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIndVarSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblMqttRequest As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUguale_L As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMqttRequest As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
