<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWiFiConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWiFiConfig))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GroupBoxWiFi = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.rbDATAOff = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblDATA = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbDATAON = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmbMode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblSubnetMask = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIPAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUdm = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblGateway = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTCPserverTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblDNSAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_H = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValIPAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTCPserverTimeout = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValSubnetMask = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValGateway = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_G = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValDNSAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPass_4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnModifica_IP = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtPass_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnModifica_Subnet = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtPass_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnModifica_Gateway = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtPass_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnModifica_DNSAddress = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtPass_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnModifica_Port = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbSafety = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblMode = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_B = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSafety = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtHostName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblPass = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSSID = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSSID = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_F = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_C = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblHostName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_D = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_E = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblEnaWiFi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbWiFiOFF = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbWiFiON = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.rbBLEON = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbBLEOFF = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblEnaBLE = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_Uguale_A = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.GroupBoxWiFi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxWiFi.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxWiFi.Panel.SuspendLayout()
        Me.GroupBoxWiFi.SuspendLayout()
        CType(Me.cmbMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSafety, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.GroupBoxWiFi)
        Me.KryptonPanel.Controls.Add(Me.lblEnaWiFi)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.KryptonPanel2)
        Me.KryptonPanel.Controls.Add(Me.lblTitolo)
        Me.KryptonPanel.Controls.Add(Me.rbBLEON)
        Me.KryptonPanel.Controls.Add(Me.rbBLEOFF)
        Me.KryptonPanel.Controls.Add(Me.lblEnaBLE)
        Me.KryptonPanel.Controls.Add(Me.lbl_Uguale_A)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(520, 531)
        Me.KryptonPanel.TabIndex = 0
        '
        'GroupBoxWiFi
        '
        Me.GroupBoxWiFi.Location = New System.Drawing.Point(12, 90)
        Me.GroupBoxWiFi.Name = "GroupBoxWiFi"
        '
        'GroupBoxWiFi.Panel
        '
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.rbDATAOff)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblDATA)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.rbDATAON)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.cmbMode)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblSubnetMask)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblIPAddress)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblUdm)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblGateway)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.txtTCPserverTimeout)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblDNSAddress)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lbl_Uguale_H)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblValIPAddress)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblTCPserverTimeout)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblValSubnetMask)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblValGateway)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lbl_Uguale_G)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblPort)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblValDNSAddress)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblValPort)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.txtPass_4)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.btnModifica_IP)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.txtPass_3)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.btnModifica_Subnet)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.txtPass_2)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.btnModifica_Gateway)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.txtPass_1)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.btnModifica_DNSAddress)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.txtPass_0)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.btnModifica_Port)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.cmbSafety)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblMode)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lbl_Uguale_B)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblSafety)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.txtHostName)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblPass)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.txtSSID)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblSSID)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lbl_Uguale_F)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lbl_Uguale_C)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lblHostName)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lbl_Uguale_D)
        Me.GroupBoxWiFi.Panel.Controls.Add(Me.lbl_Uguale_E)
        Me.GroupBoxWiFi.Size = New System.Drawing.Size(499, 376)
        Me.GroupBoxWiFi.TabIndex = 52
        Me.GroupBoxWiFi.Text = "WiFi"
        Me.GroupBoxWiFi.Values.Heading = "WiFi"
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
        Me.rbDATAOff.Location = New System.Drawing.Point(318, 4)
        Me.rbDATAOff.Name = "rbDATAOff"
        Me.rbDATAOff.Size = New System.Drawing.Size(67, 24)
        Me.rbDATAOff.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDATAOff.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDATAOff.TabIndex = 0
        Me.rbDATAOff.Values.Text = "OFF"
        '
        'lblDATA
        '
        Me.lblDATA.AutoSize = False
        Me.lblDATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDATA.Location = New System.Drawing.Point(3, 3)
        Me.lblDATA.Name = "lblDATA"
        Me.lblDATA.Size = New System.Drawing.Size(143, 24)
        Me.lblDATA.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDATA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDATA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDATA.TabIndex = 5
        Me.lblDATA.Values.Text = "Values from DATA"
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
        Me.rbDATAON.Location = New System.Drawing.Point(423, 4)
        Me.rbDATAON.Name = "rbDATAON"
        Me.rbDATAON.Size = New System.Drawing.Size(64, 24)
        Me.rbDATAON.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDATAON.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDATAON.TabIndex = 1
        Me.rbDATAON.Values.Text = "ON"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.DropDownWidth = 194
        Me.cmbMode.Items.AddRange(New Object() {"Mini AP", "Station"})
        Me.cmbMode.Location = New System.Drawing.Point(192, 34)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(299, 21)
        Me.cmbMode.TabIndex = 10
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.AutoSize = False
        Me.lblSubnetMask.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSubnetMask.Location = New System.Drawing.Point(3, 148)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.Size = New System.Drawing.Size(143, 24)
        Me.lblSubnetMask.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubnetMask.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSubnetMask.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSubnetMask.TabIndex = 24
        Me.lblSubnetMask.Values.Text = "Subnet Mask"
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = False
        Me.lblIPAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIPAddress.Location = New System.Drawing.Point(3, 119)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(143, 24)
        Me.lblIPAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIPAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIPAddress.TabIndex = 21
        Me.lblIPAddress.Values.Text = "IP Address"
        '
        'lblUdm
        '
        Me.lblUdm.AutoSize = False
        Me.lblUdm.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUdm.Location = New System.Drawing.Point(258, 322)
        Me.lblUdm.Name = "lblUdm"
        Me.lblUdm.Size = New System.Drawing.Size(37, 24)
        Me.lblUdm.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUdm.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUdm.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdm.TabIndex = 47
        Me.lblUdm.Values.Text = "sec"
        '
        'lblGateway
        '
        Me.lblGateway.AutoSize = False
        Me.lblGateway.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblGateway.Location = New System.Drawing.Point(3, 177)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.Size = New System.Drawing.Size(143, 24)
        Me.lblGateway.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGateway.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblGateway.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblGateway.TabIndex = 27
        Me.lblGateway.Values.Text = "Gateway"
        '
        'txtTCPserverTimeout
        '
        Me.txtTCPserverTimeout.Location = New System.Drawing.Point(192, 324)
        Me.txtTCPserverTimeout.MaxLength = 8
        Me.txtTCPserverTimeout.Name = "txtTCPserverTimeout"
        Me.txtTCPserverTimeout.Size = New System.Drawing.Size(60, 20)
        Me.txtTCPserverTimeout.TabIndex = 44
        Me.txtTCPserverTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDNSAddress
        '
        Me.lblDNSAddress.AutoSize = False
        Me.lblDNSAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDNSAddress.Location = New System.Drawing.Point(3, 206)
        Me.lblDNSAddress.Name = "lblDNSAddress"
        Me.lblDNSAddress.Size = New System.Drawing.Size(143, 24)
        Me.lblDNSAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDNSAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDNSAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDNSAddress.TabIndex = 30
        Me.lblDNSAddress.Values.Text = "DNS Address"
        '
        'lbl_Uguale_H
        '
        Me.lbl_Uguale_H.AutoSize = False
        Me.lbl_Uguale_H.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_H.Location = New System.Drawing.Point(167, 322)
        Me.lbl_Uguale_H.Name = "lbl_Uguale_H"
        Me.lbl_Uguale_H.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_H.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_H.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_H.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_H.TabIndex = 43
        Me.lbl_Uguale_H.Values.Text = "= "
        '
        'lblValIPAddress
        '
        Me.lblValIPAddress.AutoSize = False
        Me.lblValIPAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValIPAddress.Location = New System.Drawing.Point(167, 119)
        Me.lblValIPAddress.Name = "lblValIPAddress"
        Me.lblValIPAddress.Size = New System.Drawing.Size(155, 24)
        Me.lblValIPAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValIPAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValIPAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValIPAddress.TabIndex = 22
        Me.lblValIPAddress.Values.Text = "= 192.168.1.120"
        '
        'lblTCPserverTimeout
        '
        Me.lblTCPserverTimeout.AutoSize = False
        Me.lblTCPserverTimeout.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTCPserverTimeout.Location = New System.Drawing.Point(3, 322)
        Me.lblTCPserverTimeout.Name = "lblTCPserverTimeout"
        Me.lblTCPserverTimeout.Size = New System.Drawing.Size(158, 24)
        Me.lblTCPserverTimeout.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCPserverTimeout.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTCPserverTimeout.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTCPserverTimeout.TabIndex = 42
        Me.lblTCPserverTimeout.Values.Text = "TCP server timeout"
        '
        'lblValSubnetMask
        '
        Me.lblValSubnetMask.AutoSize = False
        Me.lblValSubnetMask.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValSubnetMask.Location = New System.Drawing.Point(167, 148)
        Me.lblValSubnetMask.Name = "lblValSubnetMask"
        Me.lblValSubnetMask.Size = New System.Drawing.Size(155, 24)
        Me.lblValSubnetMask.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValSubnetMask.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValSubnetMask.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValSubnetMask.TabIndex = 25
        Me.lblValSubnetMask.Values.Text = "= 192.168.1.120"
        '
        'lblValGateway
        '
        Me.lblValGateway.AutoSize = False
        Me.lblValGateway.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValGateway.Location = New System.Drawing.Point(167, 177)
        Me.lblValGateway.Name = "lblValGateway"
        Me.lblValGateway.Size = New System.Drawing.Size(155, 24)
        Me.lblValGateway.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValGateway.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValGateway.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValGateway.TabIndex = 28
        Me.lblValGateway.Values.Text = "= 192.168.1.120"
        '
        'lbl_Uguale_G
        '
        Me.lbl_Uguale_G.AutoSize = False
        Me.lbl_Uguale_G.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_G.Location = New System.Drawing.Point(167, 3)
        Me.lbl_Uguale_G.Name = "lbl_Uguale_G"
        Me.lbl_Uguale_G.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_G.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_G.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_G.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_G.TabIndex = 6
        Me.lbl_Uguale_G.Values.Text = "= "
        '
        'lblPort
        '
        Me.lblPort.AutoSize = False
        Me.lblPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPort.Location = New System.Drawing.Point(3, 235)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(143, 24)
        Me.lblPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPort.TabIndex = 33
        Me.lblPort.Values.Text = "Port"
        '
        'lblValDNSAddress
        '
        Me.lblValDNSAddress.AutoSize = False
        Me.lblValDNSAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValDNSAddress.Location = New System.Drawing.Point(167, 206)
        Me.lblValDNSAddress.Name = "lblValDNSAddress"
        Me.lblValDNSAddress.Size = New System.Drawing.Size(155, 24)
        Me.lblValDNSAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValDNSAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValDNSAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValDNSAddress.TabIndex = 31
        Me.lblValDNSAddress.Values.Text = "= 192.168.1.120"
        '
        'lblValPort
        '
        Me.lblValPort.AutoSize = False
        Me.lblValPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblValPort.Location = New System.Drawing.Point(167, 235)
        Me.lblValPort.Name = "lblValPort"
        Me.lblValPort.Size = New System.Drawing.Size(155, 24)
        Me.lblValPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValPort.TabIndex = 34
        Me.lblValPort.Values.Text = "= 25"
        '
        'txtPass_4
        '
        Me.txtPass_4.Location = New System.Drawing.Point(431, 92)
        Me.txtPass_4.MaxLength = 8
        Me.txtPass_4.Name = "txtPass_4"
        Me.txtPass_4.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_4.TabIndex = 20
        Me.txtPass_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnModifica_IP
        '
        Me.btnModifica_IP.Location = New System.Drawing.Point(338, 119)
        Me.btnModifica_IP.Name = "btnModifica_IP"
        Me.btnModifica_IP.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_IP.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_IP.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.TabIndex = 23
        Me.btnModifica_IP.Values.Image = CType(resources.GetObject("btnModifica_IP.Values.Image"), System.Drawing.Image)
        Me.btnModifica_IP.Values.Text = "Modifica [F1]"
        '
        'txtPass_3
        '
        Me.txtPass_3.Location = New System.Drawing.Point(371, 92)
        Me.txtPass_3.MaxLength = 8
        Me.txtPass_3.Name = "txtPass_3"
        Me.txtPass_3.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_3.TabIndex = 19
        Me.txtPass_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnModifica_Subnet
        '
        Me.btnModifica_Subnet.Location = New System.Drawing.Point(338, 148)
        Me.btnModifica_Subnet.Name = "btnModifica_Subnet"
        Me.btnModifica_Subnet.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_Subnet.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_Subnet.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.TabIndex = 26
        Me.btnModifica_Subnet.Values.Image = CType(resources.GetObject("btnModifica_Subnet.Values.Image"), System.Drawing.Image)
        Me.btnModifica_Subnet.Values.Text = "Modifica [F2]"
        '
        'txtPass_2
        '
        Me.txtPass_2.Location = New System.Drawing.Point(311, 92)
        Me.txtPass_2.MaxLength = 8
        Me.txtPass_2.Name = "txtPass_2"
        Me.txtPass_2.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_2.TabIndex = 18
        Me.txtPass_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnModifica_Gateway
        '
        Me.btnModifica_Gateway.Location = New System.Drawing.Point(338, 177)
        Me.btnModifica_Gateway.Name = "btnModifica_Gateway"
        Me.btnModifica_Gateway.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_Gateway.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_Gateway.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.TabIndex = 29
        Me.btnModifica_Gateway.Values.Image = CType(resources.GetObject("btnModifica_Gateway.Values.Image"), System.Drawing.Image)
        Me.btnModifica_Gateway.Values.Text = "Modifica [F3]"
        '
        'txtPass_1
        '
        Me.txtPass_1.Location = New System.Drawing.Point(251, 92)
        Me.txtPass_1.MaxLength = 8
        Me.txtPass_1.Name = "txtPass_1"
        Me.txtPass_1.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_1.TabIndex = 17
        Me.txtPass_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnModifica_DNSAddress
        '
        Me.btnModifica_DNSAddress.Location = New System.Drawing.Point(338, 206)
        Me.btnModifica_DNSAddress.Name = "btnModifica_DNSAddress"
        Me.btnModifica_DNSAddress.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_DNSAddress.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_DNSAddress.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_DNSAddress.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_DNSAddress.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_DNSAddress.TabIndex = 32
        Me.btnModifica_DNSAddress.Values.Image = CType(resources.GetObject("btnModifica_DNSAddress.Values.Image"), System.Drawing.Image)
        Me.btnModifica_DNSAddress.Values.Text = "Modifica [F4]"
        '
        'txtPass_0
        '
        Me.txtPass_0.Location = New System.Drawing.Point(191, 92)
        Me.txtPass_0.MaxLength = 8
        Me.txtPass_0.Name = "txtPass_0"
        Me.txtPass_0.Size = New System.Drawing.Size(60, 20)
        Me.txtPass_0.TabIndex = 16
        Me.txtPass_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnModifica_Port
        '
        Me.btnModifica_Port.Location = New System.Drawing.Point(338, 235)
        Me.btnModifica_Port.Name = "btnModifica_Port"
        Me.btnModifica_Port.Size = New System.Drawing.Size(153, 24)
        Me.btnModifica_Port.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_Port.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Port.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Port.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Port.TabIndex = 35
        Me.btnModifica_Port.Values.Image = CType(resources.GetObject("btnModifica_Port.Values.Image"), System.Drawing.Image)
        Me.btnModifica_Port.Values.Text = "Modifica [F5]"
        '
        'cmbSafety
        '
        Me.cmbSafety.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSafety.DropDownWidth = 194
        Me.cmbSafety.Items.AddRange(New Object() {"WEP", "None"})
        Me.cmbSafety.Location = New System.Drawing.Point(192, 63)
        Me.cmbSafety.Name = "cmbSafety"
        Me.cmbSafety.Size = New System.Drawing.Size(299, 21)
        Me.cmbSafety.TabIndex = 13
        '
        'lblMode
        '
        Me.lblMode.AutoSize = False
        Me.lblMode.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMode.Location = New System.Drawing.Point(3, 32)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(143, 24)
        Me.lblMode.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMode.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMode.TabIndex = 8
        Me.lblMode.Values.Text = "Mode"
        '
        'lbl_Uguale_B
        '
        Me.lbl_Uguale_B.AutoSize = False
        Me.lbl_Uguale_B.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_B.Location = New System.Drawing.Point(167, 32)
        Me.lbl_Uguale_B.Name = "lbl_Uguale_B"
        Me.lbl_Uguale_B.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_B.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_B.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_B.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_B.TabIndex = 9
        Me.lbl_Uguale_B.Values.Text = "= "
        '
        'lblSafety
        '
        Me.lblSafety.AutoSize = False
        Me.lblSafety.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSafety.Location = New System.Drawing.Point(3, 61)
        Me.lblSafety.Name = "lblSafety"
        Me.lblSafety.Size = New System.Drawing.Size(143, 24)
        Me.lblSafety.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSafety.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSafety.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSafety.TabIndex = 11
        Me.lblSafety.Values.Text = "Security Mode"
        '
        'txtHostName
        '
        Me.txtHostName.Location = New System.Drawing.Point(192, 295)
        Me.txtHostName.MaxLength = 20
        Me.txtHostName.Name = "txtHostName"
        Me.txtHostName.Size = New System.Drawing.Size(299, 20)
        Me.txtHostName.TabIndex = 41
        Me.txtHostName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPass
        '
        Me.lblPass.AutoSize = False
        Me.lblPass.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPass.Location = New System.Drawing.Point(3, 90)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(108, 24)
        Me.lblPass.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPass.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPass.TabIndex = 14
        Me.lblPass.Values.Text = "Password"
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(192, 266)
        Me.txtSSID.MaxLength = 20
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(299, 20)
        Me.txtSSID.TabIndex = 38
        Me.txtSSID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSSID
        '
        Me.lblSSID.AutoSize = False
        Me.lblSSID.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSSID.Location = New System.Drawing.Point(3, 264)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(143, 24)
        Me.lblSSID.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSID.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSSID.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSSID.TabIndex = 36
        Me.lblSSID.Values.Text = "Net. Name (SSID)"
        '
        'lbl_Uguale_F
        '
        Me.lbl_Uguale_F.AutoSize = False
        Me.lbl_Uguale_F.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_F.Location = New System.Drawing.Point(167, 293)
        Me.lbl_Uguale_F.Name = "lbl_Uguale_F"
        Me.lbl_Uguale_F.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_F.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_F.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_F.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_F.TabIndex = 40
        Me.lbl_Uguale_F.Values.Text = "= "
        '
        'lbl_Uguale_C
        '
        Me.lbl_Uguale_C.AutoSize = False
        Me.lbl_Uguale_C.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_C.Location = New System.Drawing.Point(167, 61)
        Me.lbl_Uguale_C.Name = "lbl_Uguale_C"
        Me.lbl_Uguale_C.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_C.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_C.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_C.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_C.TabIndex = 12
        Me.lbl_Uguale_C.Values.Text = "= "
        '
        'lblHostName
        '
        Me.lblHostName.AutoSize = False
        Me.lblHostName.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblHostName.Location = New System.Drawing.Point(3, 293)
        Me.lblHostName.Name = "lblHostName"
        Me.lblHostName.Size = New System.Drawing.Size(143, 24)
        Me.lblHostName.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHostName.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblHostName.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblHostName.TabIndex = 39
        Me.lblHostName.Values.Text = "Host Name"
        '
        'lbl_Uguale_D
        '
        Me.lbl_Uguale_D.AutoSize = False
        Me.lbl_Uguale_D.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_D.Location = New System.Drawing.Point(167, 90)
        Me.lbl_Uguale_D.Name = "lbl_Uguale_D"
        Me.lbl_Uguale_D.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_D.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_D.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_D.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_D.TabIndex = 15
        Me.lbl_Uguale_D.Values.Text = "= "
        '
        'lbl_Uguale_E
        '
        Me.lbl_Uguale_E.AutoSize = False
        Me.lbl_Uguale_E.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_E.Location = New System.Drawing.Point(167, 264)
        Me.lbl_Uguale_E.Name = "lbl_Uguale_E"
        Me.lbl_Uguale_E.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_E.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_E.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_E.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_E.TabIndex = 37
        Me.lbl_Uguale_E.Values.Text = "= "
        '
        'lblEnaWiFi
        '
        Me.lblEnaWiFi.AutoSize = False
        Me.lblEnaWiFi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblEnaWiFi.Location = New System.Drawing.Point(17, 60)
        Me.lblEnaWiFi.Name = "lblEnaWiFi"
        Me.lblEnaWiFi.Size = New System.Drawing.Size(158, 24)
        Me.lblEnaWiFi.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnaWiFi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblEnaWiFi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblEnaWiFi.TabIndex = 50
        Me.lblEnaWiFi.Values.Text = "Enable WiFi"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = False
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(181, 62)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(18, 24)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel1.TabIndex = 49
        Me.KryptonLabel1.Values.Text = "= "
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.rbWiFiOFF)
        Me.KryptonPanel2.Controls.Add(Me.rbWiFiON)
        Me.KryptonPanel2.Location = New System.Drawing.Point(296, 60)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(215, 26)
        Me.KryptonPanel2.TabIndex = 48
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
        Me.rbWiFiOFF.Location = New System.Drawing.Point(36, 1)
        Me.rbWiFiOFF.Name = "rbWiFiOFF"
        Me.rbWiFiOFF.Size = New System.Drawing.Size(67, 24)
        Me.rbWiFiOFF.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWiFiOFF.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWiFiOFF.TabIndex = 0
        Me.rbWiFiOFF.Values.Text = "OFF"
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
        Me.rbWiFiON.Location = New System.Drawing.Point(141, 1)
        Me.rbWiFiON.Name = "rbWiFiON"
        Me.rbWiFiON.Size = New System.Drawing.Size(64, 24)
        Me.rbWiFiON.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWiFiON.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWiFiON.TabIndex = 1
        Me.rbWiFiON.Values.Text = "ON"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(520, 27)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Configuration"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbBLEON
        '
        Me.rbBLEON.AutoSize = False
        Me.rbBLEON.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbBLEON.Images.CheckedNormal = CType(resources.GetObject("rbBLEON.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbBLEON.Images.CheckedPressed = CType(resources.GetObject("rbBLEON.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbBLEON.Images.CheckedTracking = CType(resources.GetObject("rbBLEON.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbBLEON.Images.UncheckedNormal = CType(resources.GetObject("rbBLEON.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbBLEON.Images.UncheckedPressed = CType(resources.GetObject("rbBLEON.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbBLEON.Images.UncheckedTracking = CType(resources.GetObject("rbBLEON.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbBLEON.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbBLEON.Location = New System.Drawing.Point(437, 30)
        Me.rbBLEON.Name = "rbBLEON"
        Me.rbBLEON.Size = New System.Drawing.Size(64, 24)
        Me.rbBLEON.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbBLEON.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbBLEON.TabIndex = 4
        Me.rbBLEON.Values.Text = "ON"
        '
        'rbBLEOFF
        '
        Me.rbBLEOFF.AutoSize = False
        Me.rbBLEOFF.Checked = True
        Me.rbBLEOFF.Images.CheckedNormal = CType(resources.GetObject("rbBLEOFF.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbBLEOFF.Images.CheckedPressed = CType(resources.GetObject("rbBLEOFF.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbBLEOFF.Images.CheckedTracking = CType(resources.GetObject("rbBLEOFF.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbBLEOFF.Images.UncheckedNormal = CType(resources.GetObject("rbBLEOFF.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbBLEOFF.Images.UncheckedPressed = CType(resources.GetObject("rbBLEOFF.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbBLEOFF.Images.UncheckedTracking = CType(resources.GetObject("rbBLEOFF.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbBLEOFF.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbBLEOFF.Location = New System.Drawing.Point(332, 30)
        Me.rbBLEOFF.Name = "rbBLEOFF"
        Me.rbBLEOFF.Size = New System.Drawing.Size(67, 24)
        Me.rbBLEOFF.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbBLEOFF.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbBLEOFF.TabIndex = 3
        Me.rbBLEOFF.Values.Text = "OFF"
        '
        'lblEnaBLE
        '
        Me.lblEnaBLE.AutoSize = False
        Me.lblEnaBLE.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblEnaBLE.Location = New System.Drawing.Point(17, 30)
        Me.lblEnaBLE.Name = "lblEnaBLE"
        Me.lblEnaBLE.Size = New System.Drawing.Size(158, 24)
        Me.lblEnaBLE.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnaBLE.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblEnaBLE.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblEnaBLE.TabIndex = 1
        Me.lblEnaBLE.Values.Text = "Enable BLE"
        '
        'lbl_Uguale_A
        '
        Me.lbl_Uguale_A.AutoSize = False
        Me.lbl_Uguale_A.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lbl_Uguale_A.Location = New System.Drawing.Point(181, 30)
        Me.lbl_Uguale_A.Name = "lbl_Uguale_A"
        Me.lbl_Uguale_A.Size = New System.Drawing.Size(18, 24)
        Me.lbl_Uguale_A.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uguale_A.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lbl_Uguale_A.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lbl_Uguale_A.TabIndex = 2
        Me.lbl_Uguale_A.Values.Text = "= "
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(409, 475)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(92, 44)
        Me.btnAnnulla.TabIndex = 46
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(311, 475)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(92, 44)
        Me.btnOK.TabIndex = 45
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmWiFiConfig
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(520, 531)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWiFiConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.GroupBoxWiFi.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxWiFi.Panel.ResumeLayout(False)
        Me.GroupBoxWiFi.Panel.PerformLayout()
        CType(Me.GroupBoxWiFi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxWiFi.ResumeLayout(False)
        CType(Me.cmbMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSafety, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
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
    Friend WithEvents lblEnaBLE As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHostName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtSSID As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents rbBLEON As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbBLEOFF As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmbSafety As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbMode As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtPass_4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents rbDATAOff As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDATAON As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lbl_Uguale_G As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDATA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTCPserverTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_Uguale_H As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTCPserverTimeout As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUdm As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblEnaWiFi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbWiFiOFF As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbWiFiON As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GroupBoxWiFi As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
End Class
