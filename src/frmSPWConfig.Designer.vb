<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSPWConfig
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSPWConfig))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbDATAOff = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbDATAON = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lbl_Uguale_G = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDATA = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.txtPass_4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPass_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPass_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPass_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPass_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbSafety = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.rbWiFiON = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbWiFiOFF = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtHostName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtSSID = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_Uguale_F = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblHostName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_E = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_D = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_C = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSSID = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPass = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSafety = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_B = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblEnaWiFi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_A = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMode = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_Port = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_DNSAddress = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_Gateway = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_Subnet = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_IP = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblValPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValDNSAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValGateway = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValSubnetMask = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValIPAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDNSAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblGateway = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIPAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSubnetMask = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbMode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.cmbSafety, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_G)
        Me.KryptonPanel.Controls.Add(Me.lblDATA)
        Me.KryptonPanel.Controls.Add(Me.lblTitolo)
        Me.KryptonPanel.Controls.Add(Me.txtPass_4)
        Me.KryptonPanel.Controls.Add(Me.txtPass_3)
        Me.KryptonPanel.Controls.Add(Me.txtPass_2)
        Me.KryptonPanel.Controls.Add(Me.txtPass_1)
        Me.KryptonPanel.Controls.Add(Me.txtPass_0)
        Me.KryptonPanel.Controls.Add(Me.cmbSafety)
        Me.KryptonPanel.Controls.Add(Me.rbWiFiON)
        Me.KryptonPanel.Controls.Add(Me.rbWiFiOFF)
        Me.KryptonPanel.Controls.Add(Me.txtHostName)
        Me.KryptonPanel.Controls.Add(Me.txtSSID)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_F)
        Me.KryptonPanel.Controls.Add(Me.lblHostName)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_E)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_D)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_C)
        Me.KryptonPanel.Controls.Add(Me.lblSSID)
        Me.KryptonPanel.Controls.Add(Me.lblPass)
        Me.KryptonPanel.Controls.Add(Me.lblSafety)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_B)
        Me.KryptonPanel.Controls.Add(Me.lblEnaWiFi)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_A)
        Me.KryptonPanel.Controls.Add(Me.lblMode)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Controls.Add(Me.btnModifica_Port)
        Me.KryptonPanel.Controls.Add(Me.btnModifica_DNSAddress)
        Me.KryptonPanel.Controls.Add(Me.btnModifica_Gateway)
        Me.KryptonPanel.Controls.Add(Me.btnModifica_Subnet)
        Me.KryptonPanel.Controls.Add(Me.btnModifica_IP)
        Me.KryptonPanel.Controls.Add(Me.lblValPort)
        Me.KryptonPanel.Controls.Add(Me.lblValDNSAddress)
        Me.KryptonPanel.Controls.Add(Me.lblPort)
        Me.KryptonPanel.Controls.Add(Me.lblValGateway)
        Me.KryptonPanel.Controls.Add(Me.lblValSubnetMask)
        Me.KryptonPanel.Controls.Add(Me.lblValIPAddress)
        Me.KryptonPanel.Controls.Add(Me.lblDNSAddress)
        Me.KryptonPanel.Controls.Add(Me.lblGateway)
        Me.KryptonPanel.Controls.Add(Me.lblIPAddress)
        Me.KryptonPanel.Controls.Add(Me.lblSubnetMask)
        Me.KryptonPanel.Controls.Add(Me.cmbMode)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(522, 441)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.rbDATAOff)
        Me.KryptonPanel1.Controls.Add(Me.rbDATAON)
        Me.KryptonPanel1.Location = New System.Drawing.Point(295, 60)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(215, 26)
        Me.KryptonPanel1.TabIndex = 45
        '
        'rbDATAOff
        '
        Me.rbDATAOff.AutoSize = False
        Me.rbDATAOff.Checked = True
        Me.rbDATAOff.Images.CheckedNormal = CType(resources.GetObject("rbDATAOff.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDATAOff.Images.CheckedPressed = CType(resources.GetObject("rbDATAOff.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDATAOff.Images.CheckedTracking = CType(resources.GetObject("rbDATAOff.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDATAOff.Images.UncheckedNormal = CType(resources.GetObject("rbDATAOff.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDATAOff.Images.UncheckedPressed = CType(resources.GetObject("rbDATAOff.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDATAOff.Images.UncheckedTracking = CType(resources.GetObject("rbDATAOff.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDATAOff.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbDATAOff.Location = New System.Drawing.Point(34, 1)
        Me.rbDATAOff.Name = "rbDATAOff"
        Me.rbDATAOff.Size = New System.Drawing.Size(67, 24)
        Me.rbDATAOff.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDATAOff.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDATAOff.TabIndex = 43
        Me.rbDATAOff.Values.Text = "OFF"
        '
        'rbDATAON
        '
        Me.rbDATAON.AutoSize = False
        Me.rbDATAON.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbDATAON.Images.CheckedNormal = CType(resources.GetObject("rbDATAON.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDATAON.Images.CheckedPressed = CType(resources.GetObject("rbDATAON.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDATAON.Images.CheckedTracking = CType(resources.GetObject("rbDATAON.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDATAON.Images.UncheckedNormal = CType(resources.GetObject("rbDATAON.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDATAON.Images.UncheckedPressed = CType(resources.GetObject("rbDATAON.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDATAON.Images.UncheckedTracking = CType(resources.GetObject("rbDATAON.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDATAON.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbDATAON.Location = New System.Drawing.Point(139, 1)
        Me.rbDATAON.Name = "rbDATAON"
        Me.rbDATAON.Size = New System.Drawing.Size(64, 24)
        Me.rbDATAON.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDATAON.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDATAON.TabIndex = 44
        Me.rbDATAON.Values.Text = "ON"
        '
        'lbl_Uguale_G
        '
        Me.lbl_Uguale_G.AutoSize = False
        Me.lbl_Uguale_G.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_G.Location = New System.Drawing.Point(173, 61)
        Me.lbl_Uguale_G.Name = "lbl_Uguale_G"
        Me.lbl_Uguale_G.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_G.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_G.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_G.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_G.TabIndex = 42
        Me.lbl_Uguale_G.Values.Text = "= "
        '
        'lblDATA
        '
        Me.lblDATA.AutoSize = False
        Me.lblDATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDATA.Location = New System.Drawing.Point(24, 61)
        Me.lblDATA.Name = "lblDATA"
        Me.lblDATA.Size = New System.Drawing.Size(143, 24)
        Me.lblDATA.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDATA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDATA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATA.TabIndex = 41
        Me.lblDATA.Values.Text = "Values from DATA"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(522, 27)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "WiFi - SPW Configuration"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPass_4
        '
        Me.txtPass_4.Location = New System.Drawing.Point(437, 148)
        Me.txtPass_4.MaxLength = 8
        Me.txtPass_4.Name = "txtPass_4"
        Me.txtPass_4.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_4.TabIndex = 31
        Me.txtPass_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPass_3
        '
        Me.txtPass_3.Location = New System.Drawing.Point(377, 148)
        Me.txtPass_3.MaxLength = 8
        Me.txtPass_3.Name = "txtPass_3"
        Me.txtPass_3.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_3.TabIndex = 30
        Me.txtPass_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPass_2
        '
        Me.txtPass_2.Location = New System.Drawing.Point(317, 148)
        Me.txtPass_2.MaxLength = 8
        Me.txtPass_2.Name = "txtPass_2"
        Me.txtPass_2.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_2.TabIndex = 29
        Me.txtPass_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPass_1
        '
        Me.txtPass_1.Location = New System.Drawing.Point(257, 148)
        Me.txtPass_1.MaxLength = 8
        Me.txtPass_1.Name = "txtPass_1"
        Me.txtPass_1.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_1.TabIndex = 28
        Me.txtPass_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPass_0
        '
        Me.txtPass_0.Location = New System.Drawing.Point(197, 148)
        Me.txtPass_0.MaxLength = 8
        Me.txtPass_0.Name = "txtPass_0"
        Me.txtPass_0.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_0.TabIndex = 27
        Me.txtPass_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbSafety
        '
        Me.cmbSafety.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSafety.DropDownWidth = 194
        Me.cmbSafety.Items.AddRange(New Object() {"WEP", "None"})
        Me.cmbSafety.Location = New System.Drawing.Point(198, 120)
        Me.cmbSafety.Name = "cmbSafety"
        Me.cmbSafety.Size = New System.Drawing.Size(299, 21)
        Me.cmbSafety.TabIndex = 26
        '
        'rbWiFiON
        '
        Me.rbWiFiON.AutoSize = False
        Me.rbWiFiON.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbWiFiON.Images.CheckedNormal = CType(resources.GetObject("rbWiFiON.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbWiFiON.Images.CheckedPressed = CType(resources.GetObject("rbWiFiON.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbWiFiON.Images.CheckedTracking = CType(resources.GetObject("rbWiFiON.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbWiFiON.Images.UncheckedNormal = CType(resources.GetObject("rbWiFiON.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbWiFiON.Images.UncheckedPressed = CType(resources.GetObject("rbWiFiON.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbWiFiON.Images.UncheckedTracking = CType(resources.GetObject("rbWiFiON.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbWiFiON.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbWiFiON.Location = New System.Drawing.Point(434, 30)
        Me.rbWiFiON.Name = "rbWiFiON"
        Me.rbWiFiON.Size = New System.Drawing.Size(64, 24)
        Me.rbWiFiON.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWiFiON.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWiFiON.TabIndex = 24
        Me.rbWiFiON.Values.Text = "ON"
        '
        'rbWiFiOFF
        '
        Me.rbWiFiOFF.AutoSize = False
        Me.rbWiFiOFF.Checked = True
        Me.rbWiFiOFF.Images.CheckedNormal = CType(resources.GetObject("rbWiFiOFF.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbWiFiOFF.Images.CheckedPressed = CType(resources.GetObject("rbWiFiOFF.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbWiFiOFF.Images.CheckedTracking = CType(resources.GetObject("rbWiFiOFF.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbWiFiOFF.Images.UncheckedNormal = CType(resources.GetObject("rbWiFiOFF.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbWiFiOFF.Images.UncheckedPressed = CType(resources.GetObject("rbWiFiOFF.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbWiFiOFF.Images.UncheckedTracking = CType(resources.GetObject("rbWiFiOFF.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbWiFiOFF.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbWiFiOFF.Location = New System.Drawing.Point(329, 30)
        Me.rbWiFiOFF.Name = "rbWiFiOFF"
        Me.rbWiFiOFF.Size = New System.Drawing.Size(67, 24)
        Me.rbWiFiOFF.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWiFiOFF.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWiFiOFF.TabIndex = 23
        Me.rbWiFiOFF.Values.Text = "OFF"
        '
        'txtHostName
        '
        Me.txtHostName.Location = New System.Drawing.Point(198, 357)
        Me.txtHostName.MaxLength = 18
        Me.txtHostName.Name = "txtHostName"
        Me.txtHostName.Size = New System.Drawing.Size(299, 20)
        Me.txtHostName.TabIndex = 38
        Me.txtHostName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(198, 330)
        Me.txtSSID.MaxLength = 18
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(299, 20)
        Me.txtSSID.TabIndex = 37
        Me.txtSSID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Uguale_F
        '
        Me.lbl_Uguale_F.AutoSize = False
        Me.lbl_Uguale_F.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_F.Location = New System.Drawing.Point(173, 355)
        Me.lbl_Uguale_F.Name = "lbl_Uguale_F"
        Me.lbl_Uguale_F.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_F.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_F.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_F.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_F.TabIndex = 22
        Me.lbl_Uguale_F.Values.Text = "= "
        '
        'lblHostName
        '
        Me.lblHostName.AutoSize = False
        Me.lblHostName.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblHostName.Location = New System.Drawing.Point(24, 355)
        Me.lblHostName.Name = "lblHostName"
        Me.lblHostName.Size = New System.Drawing.Size(143, 24)
        Me.lblHostName.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHostName.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblHostName.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblHostName.TabIndex = 11
        Me.lblHostName.Values.Text = "Host Name"
        '
        'lbl_Uguale_E
        '
        Me.lbl_Uguale_E.AutoSize = False
        Me.lbl_Uguale_E.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_E.Location = New System.Drawing.Point(173, 328)
        Me.lbl_Uguale_E.Name = "lbl_Uguale_E"
        Me.lbl_Uguale_E.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_E.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_E.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_E.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_E.TabIndex = 21
        Me.lbl_Uguale_E.Values.Text = "= "
        '
        'lbl_Uguale_D
        '
        Me.lbl_Uguale_D.AutoSize = False
        Me.lbl_Uguale_D.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_D.Location = New System.Drawing.Point(173, 146)
        Me.lbl_Uguale_D.Name = "lbl_Uguale_D"
        Me.lbl_Uguale_D.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_D.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_D.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_D.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_D.TabIndex = 15
        Me.lbl_Uguale_D.Values.Text = "= "
        '
        'lbl_Uguale_C
        '
        Me.lbl_Uguale_C.AutoSize = False
        Me.lbl_Uguale_C.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_C.Location = New System.Drawing.Point(173, 118)
        Me.lbl_Uguale_C.Name = "lbl_Uguale_C"
        Me.lbl_Uguale_C.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_C.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_C.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_C.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_C.TabIndex = 14
        Me.lbl_Uguale_C.Values.Text = "= "
        '
        'lblSSID
        '
        Me.lblSSID.AutoSize = False
        Me.lblSSID.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSSID.Location = New System.Drawing.Point(24, 328)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(143, 24)
        Me.lblSSID.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSID.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSSID.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSSID.TabIndex = 10
        Me.lblSSID.Values.Text = "Net. Name (SSID)"
        '
        'lblPass
        '
        Me.lblPass.AutoSize = False
        Me.lblPass.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPass.Location = New System.Drawing.Point(24, 146)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(108, 24)
        Me.lblPass.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPass.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPass.TabIndex = 4
        Me.lblPass.Values.Text = "Password"
        '
        'lblSafety
        '
        Me.lblSafety.AutoSize = False
        Me.lblSafety.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSafety.Location = New System.Drawing.Point(24, 118)
        Me.lblSafety.Name = "lblSafety"
        Me.lblSafety.Size = New System.Drawing.Size(143, 24)
        Me.lblSafety.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSafety.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSafety.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSafety.TabIndex = 3
        Me.lblSafety.Values.Text = "Security Mode"
        '
        'lbl_Uguale_B
        '
        Me.lbl_Uguale_B.AutoSize = False
        Me.lbl_Uguale_B.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_B.Location = New System.Drawing.Point(173, 90)
        Me.lbl_Uguale_B.Name = "lbl_Uguale_B"
        Me.lbl_Uguale_B.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_B.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_B.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_B.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_B.TabIndex = 13
        Me.lbl_Uguale_B.Values.Text = "= "
        '
        'lblEnaWiFi
        '
        Me.lblEnaWiFi.AutoSize = False
        Me.lblEnaWiFi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblEnaWiFi.Location = New System.Drawing.Point(24, 30)
        Me.lblEnaWiFi.Name = "lblEnaWiFi"
        Me.lblEnaWiFi.Size = New System.Drawing.Size(143, 24)
        Me.lblEnaWiFi.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnaWiFi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblEnaWiFi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblEnaWiFi.TabIndex = 1
        Me.lblEnaWiFi.Values.Text = "Enable"
        '
        'lbl_Uguale_A
        '
        Me.lbl_Uguale_A.AutoSize = False
        Me.lbl_Uguale_A.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_A.Location = New System.Drawing.Point(173, 30)
        Me.lbl_Uguale_A.Name = "lbl_Uguale_A"
        Me.lbl_Uguale_A.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_A.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_A.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_A.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_A.TabIndex = 12
        Me.lbl_Uguale_A.Values.Text = "= "
        '
        'lblMode
        '
        Me.lblMode.AutoSize = False
        Me.lblMode.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMode.Location = New System.Drawing.Point(24, 90)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(143, 24)
        Me.lblMode.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMode.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMode.TabIndex = 2
        Me.lblMode.Values.Text = "Mode"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(264, 385)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(92, 44)
        Me.btnAnnulla.TabIndex = 40
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(166, 385)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(92, 44)
        Me.btnOK.TabIndex = 39
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'btnModifica_Port
        '
        Me.btnModifica_Port.Location = New System.Drawing.Point(344, 299)
        Me.btnModifica_Port.Name = "btnModifica_Port"
        Me.btnModifica_Port.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_Port.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_Port.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Port.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Port.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Port.TabIndex = 36
        Me.btnModifica_Port.Values.Image = CType(resources.GetObject("btnModifica_Port.Values.Image"), System.Drawing.Image)
        Me.btnModifica_Port.Values.Text = "Modifica [F5]"
        '
        'btnModifica_DNSAddress
        '
        Me.btnModifica_DNSAddress.Location = New System.Drawing.Point(344, 268)
        Me.btnModifica_DNSAddress.Name = "btnModifica_DNSAddress"
        Me.btnModifica_DNSAddress.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_DNSAddress.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_DNSAddress.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_DNSAddress.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_DNSAddress.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_DNSAddress.TabIndex = 35
        Me.btnModifica_DNSAddress.Values.Image = CType(resources.GetObject("btnModifica_DNSAddress.Values.Image"), System.Drawing.Image)
        Me.btnModifica_DNSAddress.Values.Text = "Modifica [F4]"
        '
        'btnModifica_Gateway
        '
        Me.btnModifica_Gateway.Location = New System.Drawing.Point(344, 237)
        Me.btnModifica_Gateway.Name = "btnModifica_Gateway"
        Me.btnModifica_Gateway.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_Gateway.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_Gateway.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.TabIndex = 34
        Me.btnModifica_Gateway.Values.Image = CType(resources.GetObject("btnModifica_Gateway.Values.Image"), System.Drawing.Image)
        Me.btnModifica_Gateway.Values.Text = "Modifica [F3]"
        '
        'btnModifica_Subnet
        '
        Me.btnModifica_Subnet.Location = New System.Drawing.Point(344, 206)
        Me.btnModifica_Subnet.Name = "btnModifica_Subnet"
        Me.btnModifica_Subnet.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_Subnet.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_Subnet.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.TabIndex = 33
        Me.btnModifica_Subnet.Values.Image = CType(resources.GetObject("btnModifica_Subnet.Values.Image"), System.Drawing.Image)
        Me.btnModifica_Subnet.Values.Text = "Modifica [F2]"
        '
        'btnModifica_IP
        '
        Me.btnModifica_IP.Location = New System.Drawing.Point(344, 175)
        Me.btnModifica_IP.Name = "btnModifica_IP"
        Me.btnModifica_IP.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_IP.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_IP.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.TabIndex = 32
        Me.btnModifica_IP.Values.Image = CType(resources.GetObject("btnModifica_IP.Values.Image"), System.Drawing.Image)
        Me.btnModifica_IP.Values.Text = "Modifica [F1]"
        '
        'lblValPort
        '
        Me.lblValPort.AutoSize = False
        Me.lblValPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValPort.Location = New System.Drawing.Point(173, 299)
        Me.lblValPort.Name = "lblValPort"
        Me.lblValPort.Size = New System.Drawing.Size(155, 24)
        Me.lblValPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValPort.TabIndex = 20
        Me.lblValPort.Values.Text = "= 25"
        '
        'lblValDNSAddress
        '
        Me.lblValDNSAddress.AutoSize = False
        Me.lblValDNSAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValDNSAddress.Location = New System.Drawing.Point(173, 268)
        Me.lblValDNSAddress.Name = "lblValDNSAddress"
        Me.lblValDNSAddress.Size = New System.Drawing.Size(155, 24)
        Me.lblValDNSAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValDNSAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValDNSAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValDNSAddress.TabIndex = 19
        Me.lblValDNSAddress.Values.Text = "= 192.168.1.120"
        '
        'lblPort
        '
        Me.lblPort.AutoSize = False
        Me.lblPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPort.Location = New System.Drawing.Point(24, 299)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(143, 24)
        Me.lblPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPort.TabIndex = 9
        Me.lblPort.Values.Text = "Port"
        '
        'lblValGateway
        '
        Me.lblValGateway.AutoSize = False
        Me.lblValGateway.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValGateway.Location = New System.Drawing.Point(173, 237)
        Me.lblValGateway.Name = "lblValGateway"
        Me.lblValGateway.Size = New System.Drawing.Size(155, 24)
        Me.lblValGateway.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValGateway.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValGateway.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValGateway.TabIndex = 18
        Me.lblValGateway.Values.Text = "= 192.168.1.120"
        '
        'lblValSubnetMask
        '
        Me.lblValSubnetMask.AutoSize = False
        Me.lblValSubnetMask.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValSubnetMask.Location = New System.Drawing.Point(173, 206)
        Me.lblValSubnetMask.Name = "lblValSubnetMask"
        Me.lblValSubnetMask.Size = New System.Drawing.Size(155, 24)
        Me.lblValSubnetMask.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValSubnetMask.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValSubnetMask.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValSubnetMask.TabIndex = 17
        Me.lblValSubnetMask.Values.Text = "= 192.168.1.120"
        '
        'lblValIPAddress
        '
        Me.lblValIPAddress.AutoSize = False
        Me.lblValIPAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValIPAddress.Location = New System.Drawing.Point(173, 175)
        Me.lblValIPAddress.Name = "lblValIPAddress"
        Me.lblValIPAddress.Size = New System.Drawing.Size(155, 24)
        Me.lblValIPAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValIPAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValIPAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValIPAddress.TabIndex = 16
        Me.lblValIPAddress.Values.Text = "= 192.168.1.120"
        '
        'lblDNSAddress
        '
        Me.lblDNSAddress.AutoSize = False
        Me.lblDNSAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDNSAddress.Location = New System.Drawing.Point(24, 268)
        Me.lblDNSAddress.Name = "lblDNSAddress"
        Me.lblDNSAddress.Size = New System.Drawing.Size(143, 24)
        Me.lblDNSAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDNSAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDNSAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDNSAddress.TabIndex = 8
        Me.lblDNSAddress.Values.Text = "DNS Address"
        '
        'lblGateway
        '
        Me.lblGateway.AutoSize = False
        Me.lblGateway.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblGateway.Location = New System.Drawing.Point(24, 237)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.Size = New System.Drawing.Size(143, 24)
        Me.lblGateway.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGateway.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblGateway.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblGateway.TabIndex = 7
        Me.lblGateway.Values.Text = "Gateway"
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = False
        Me.lblIPAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIPAddress.Location = New System.Drawing.Point(24, 175)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(143, 24)
        Me.lblIPAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIPAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIPAddress.TabIndex = 5
        Me.lblIPAddress.Values.Text = "IP Address"
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.AutoSize = False
        Me.lblSubnetMask.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSubnetMask.Location = New System.Drawing.Point(24, 206)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.Size = New System.Drawing.Size(143, 24)
        Me.lblSubnetMask.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubnetMask.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSubnetMask.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSubnetMask.TabIndex = 6
        Me.lblSubnetMask.Values.Text = "Subnet Mask"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.DropDownWidth = 194
        Me.cmbMode.Items.AddRange(New Object() {"Mini AP", "Station"})
        Me.cmbMode.Location = New System.Drawing.Point(198, 92)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(299, 21)
        Me.cmbMode.TabIndex = 25
        '
        'frmSPWConfig
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(522, 441)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSPWConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione WiFi - SPW"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.cmbSafety, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnModifica_Port As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_DNSAddress As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_Gateway As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_Subnet As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_IP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblValPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValDNSAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValGateway As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValSubnetMask As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValIPAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDNSAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblGateway As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIPAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSubnetMask As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbl_Uguale_A As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMode As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_Uguale_F As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblHostName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_Uguale_E As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_Uguale_D As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_Uguale_C As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSSID As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPass As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSafety As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_Uguale_B As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblEnaWiFi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHostName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtSSID As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents rbWiFiON As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbWiFiOFF As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmbSafety As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbMode As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtPass_4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbDATAOff As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDATAON As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lbl_Uguale_G As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDATA As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
