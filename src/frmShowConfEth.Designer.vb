<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowConfEth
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
    'Non modificarla nell'Editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowConfEth))
        Me.PanelShowConfEth = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnModifica_HTTPDPort = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_SMTPPort = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_SMTPServer = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_Gateway = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_Subnet = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnModifica_IP = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblValHTTPDPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblHTTPDPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblValMACAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValSTMPPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValSTMPServer = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSMTPPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValGateway = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValSubnetMask = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValIPAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMACAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSMTPServer = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblGateway = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIPAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSubnetMask = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.PanelShowConfEth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelShowConfEth.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelShowConfEth
        '
        Me.PanelShowConfEth.Controls.Add(Me.btnModifica_HTTPDPort)
        Me.PanelShowConfEth.Controls.Add(Me.btnModifica_SMTPPort)
        Me.PanelShowConfEth.Controls.Add(Me.btnModifica_SMTPServer)
        Me.PanelShowConfEth.Controls.Add(Me.btnModifica_Gateway)
        Me.PanelShowConfEth.Controls.Add(Me.btnModifica_Subnet)
        Me.PanelShowConfEth.Controls.Add(Me.btnModifica_IP)
        Me.PanelShowConfEth.Controls.Add(Me.lblValHTTPDPort)
        Me.PanelShowConfEth.Controls.Add(Me.lblHTTPDPort)
        Me.PanelShowConfEth.Controls.Add(Me.btnAnnulla)
        Me.PanelShowConfEth.Controls.Add(Me.lblValMACAddress)
        Me.PanelShowConfEth.Controls.Add(Me.lblValSTMPPort)
        Me.PanelShowConfEth.Controls.Add(Me.lblValSTMPServer)
        Me.PanelShowConfEth.Controls.Add(Me.lblSMTPPort)
        Me.PanelShowConfEth.Controls.Add(Me.lblValGateway)
        Me.PanelShowConfEth.Controls.Add(Me.lblValSubnetMask)
        Me.PanelShowConfEth.Controls.Add(Me.lblValIPAddress)
        Me.PanelShowConfEth.Controls.Add(Me.lblMACAddress)
        Me.PanelShowConfEth.Controls.Add(Me.lblSMTPServer)
        Me.PanelShowConfEth.Controls.Add(Me.lblGateway)
        Me.PanelShowConfEth.Controls.Add(Me.lblIPAddress)
        Me.PanelShowConfEth.Controls.Add(Me.lblSubnetMask)
        Me.PanelShowConfEth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelShowConfEth.Location = New System.Drawing.Point(0, 0)
        Me.PanelShowConfEth.Name = "PanelShowConfEth"
        Me.PanelShowConfEth.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelShowConfEth.Size = New System.Drawing.Size(488, 290)
        Me.PanelShowConfEth.TabIndex = 0
        '
        'btnModifica_HTTPDPort
        '
        Me.btnModifica_HTTPDPort.Location = New System.Drawing.Point(328, 152)
        Me.btnModifica_HTTPDPort.Name = "btnModifica_HTTPDPort"
        Me.btnModifica_HTTPDPort.Size = New System.Drawing.Size(145, 24)
        Me.btnModifica_HTTPDPort.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_HTTPDPort.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_HTTPDPort.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_HTTPDPort.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_HTTPDPort.TabIndex = 17
        Me.btnModifica_HTTPDPort.Values.Image = CType(resources.GetObject("btnModifica_HTTPDPort.Values.Image"), System.Drawing.Image)
        Me.btnModifica_HTTPDPort.Values.Text = "Modifica [F6]"
        '
        'btnModifica_SMTPPort
        '
        Me.btnModifica_SMTPPort.Location = New System.Drawing.Point(328, 124)
        Me.btnModifica_SMTPPort.Name = "btnModifica_SMTPPort"
        Me.btnModifica_SMTPPort.Size = New System.Drawing.Size(145, 24)
        Me.btnModifica_SMTPPort.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_SMTPPort.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_SMTPPort.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_SMTPPort.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_SMTPPort.TabIndex = 14
        Me.btnModifica_SMTPPort.Values.Image = CType(resources.GetObject("btnModifica_SMTPPort.Values.Image"), System.Drawing.Image)
        Me.btnModifica_SMTPPort.Values.Text = "Modifica [F5]"
        '
        'btnModifica_SMTPServer
        '
        Me.btnModifica_SMTPServer.Location = New System.Drawing.Point(328, 96)
        Me.btnModifica_SMTPServer.Name = "btnModifica_SMTPServer"
        Me.btnModifica_SMTPServer.Size = New System.Drawing.Size(145, 24)
        Me.btnModifica_SMTPServer.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_SMTPServer.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_SMTPServer.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_SMTPServer.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_SMTPServer.TabIndex = 11
        Me.btnModifica_SMTPServer.Values.Image = CType(resources.GetObject("btnModifica_SMTPServer.Values.Image"), System.Drawing.Image)
        Me.btnModifica_SMTPServer.Values.Text = "Modifica [F4]"
        '
        'btnModifica_Gateway
        '
        Me.btnModifica_Gateway.Location = New System.Drawing.Point(328, 68)
        Me.btnModifica_Gateway.Name = "btnModifica_Gateway"
        Me.btnModifica_Gateway.Size = New System.Drawing.Size(145, 24)
        Me.btnModifica_Gateway.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_Gateway.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Gateway.TabIndex = 8
        Me.btnModifica_Gateway.Values.Image = CType(resources.GetObject("btnModifica_Gateway.Values.Image"), System.Drawing.Image)
        Me.btnModifica_Gateway.Values.Text = "Modifica [F3]"
        '
        'btnModifica_Subnet
        '
        Me.btnModifica_Subnet.Location = New System.Drawing.Point(328, 40)
        Me.btnModifica_Subnet.Name = "btnModifica_Subnet"
        Me.btnModifica_Subnet.Size = New System.Drawing.Size(145, 24)
        Me.btnModifica_Subnet.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_Subnet.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_Subnet.TabIndex = 5
        Me.btnModifica_Subnet.Values.Image = CType(resources.GetObject("btnModifica_Subnet.Values.Image"), System.Drawing.Image)
        Me.btnModifica_Subnet.Values.Text = "Modifica [F2]"
        '
        'btnModifica_IP
        '
        Me.btnModifica_IP.Location = New System.Drawing.Point(328, 12)
        Me.btnModifica_IP.Name = "btnModifica_IP"
        Me.btnModifica_IP.Size = New System.Drawing.Size(145, 24)
        Me.btnModifica_IP.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_IP.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.TabIndex = 2
        Me.btnModifica_IP.Values.Image = CType(resources.GetObject("btnModifica_IP.Values.Image"), System.Drawing.Image)
        Me.btnModifica_IP.Values.Text = "Modifica [F1]"
        '
        'lblValHTTPDPort
        '
        Me.lblValHTTPDPort.AutoSize = False
        Me.lblValHTTPDPort.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblValHTTPDPort.Location = New System.Drawing.Point(173, 152)
        Me.lblValHTTPDPort.Name = "lblValHTTPDPort"
        Me.lblValHTTPDPort.Size = New System.Drawing.Size(155, 24)
        Me.lblValHTTPDPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValHTTPDPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValHTTPDPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValHTTPDPort.TabIndex = 16
        Me.lblValHTTPDPort.Values.Text = "= 80"
        '
        'lblHTTPDPort
        '
        Me.lblHTTPDPort.AutoSize = False
        Me.lblHTTPDPort.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblHTTPDPort.Location = New System.Drawing.Point(12, 152)
        Me.lblHTTPDPort.Name = "lblHTTPDPort"
        Me.lblHTTPDPort.Size = New System.Drawing.Size(155, 24)
        Me.lblHTTPDPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHTTPDPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblHTTPDPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblHTTPDPort.TabIndex = 15
        Me.lblHTTPDPort.Values.Text = "HTTPD Port"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(132, 234)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(225, 44)
        Me.btnAnnulla.TabIndex = 23
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Chiudi"
        '
        'lblValMACAddress
        '
        Me.lblValMACAddress.AutoSize = False
        Me.lblValMACAddress.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblValMACAddress.Location = New System.Drawing.Point(173, 182)
        Me.lblValMACAddress.Name = "lblValMACAddress"
        Me.lblValMACAddress.Size = New System.Drawing.Size(217, 24)
        Me.lblValMACAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValMACAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValMACAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValMACAddress.TabIndex = 19
        Me.lblValMACAddress.Values.Text = "= xxx.xxx.xxx.xxx.xxx.xxx"
        '
        'lblValSTMPPort
        '
        Me.lblValSTMPPort.AutoSize = False
        Me.lblValSTMPPort.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblValSTMPPort.Location = New System.Drawing.Point(173, 124)
        Me.lblValSTMPPort.Name = "lblValSTMPPort"
        Me.lblValSTMPPort.Size = New System.Drawing.Size(155, 24)
        Me.lblValSTMPPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValSTMPPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValSTMPPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValSTMPPort.TabIndex = 13
        Me.lblValSTMPPort.Values.Text = "= 25"
        '
        'lblValSTMPServer
        '
        Me.lblValSTMPServer.AutoSize = False
        Me.lblValSTMPServer.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblValSTMPServer.Location = New System.Drawing.Point(173, 96)
        Me.lblValSTMPServer.Name = "lblValSTMPServer"
        Me.lblValSTMPServer.Size = New System.Drawing.Size(155, 24)
        Me.lblValSTMPServer.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValSTMPServer.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValSTMPServer.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValSTMPServer.TabIndex = 10
        Me.lblValSTMPServer.Values.Text = "= 192.168.1.120"
        '
        'lblSMTPPort
        '
        Me.lblSMTPPort.AutoSize = False
        Me.lblSMTPPort.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblSMTPPort.Location = New System.Drawing.Point(12, 124)
        Me.lblSMTPPort.Name = "lblSMTPPort"
        Me.lblSMTPPort.Size = New System.Drawing.Size(155, 24)
        Me.lblSMTPPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMTPPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSMTPPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMTPPort.TabIndex = 12
        Me.lblSMTPPort.Values.Text = "SMTP Port"
        '
        'lblValGateway
        '
        Me.lblValGateway.AutoSize = False
        Me.lblValGateway.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblValGateway.Location = New System.Drawing.Point(173, 68)
        Me.lblValGateway.Name = "lblValGateway"
        Me.lblValGateway.Size = New System.Drawing.Size(155, 24)
        Me.lblValGateway.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValGateway.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValGateway.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValGateway.TabIndex = 7
        Me.lblValGateway.Values.Text = "= 192.168.1.120"
        '
        'lblValSubnetMask
        '
        Me.lblValSubnetMask.AutoSize = False
        Me.lblValSubnetMask.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblValSubnetMask.Location = New System.Drawing.Point(173, 40)
        Me.lblValSubnetMask.Name = "lblValSubnetMask"
        Me.lblValSubnetMask.Size = New System.Drawing.Size(155, 24)
        Me.lblValSubnetMask.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValSubnetMask.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValSubnetMask.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValSubnetMask.TabIndex = 4
        Me.lblValSubnetMask.Values.Text = "= 192.168.1.120"
        '
        'lblValIPAddress
        '
        Me.lblValIPAddress.AutoSize = False
        Me.lblValIPAddress.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblValIPAddress.Location = New System.Drawing.Point(173, 12)
        Me.lblValIPAddress.Name = "lblValIPAddress"
        Me.lblValIPAddress.Size = New System.Drawing.Size(155, 24)
        Me.lblValIPAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValIPAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValIPAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValIPAddress.TabIndex = 1
        Me.lblValIPAddress.Values.Text = "= 192.168.1.120"
        '
        'lblMACAddress
        '
        Me.lblMACAddress.AutoSize = False
        Me.lblMACAddress.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblMACAddress.Location = New System.Drawing.Point(12, 182)
        Me.lblMACAddress.Name = "lblMACAddress"
        Me.lblMACAddress.Size = New System.Drawing.Size(155, 24)
        Me.lblMACAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMACAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMACAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMACAddress.TabIndex = 18
        Me.lblMACAddress.Values.Text = "MAC Address"
        '
        'lblSMTPServer
        '
        Me.lblSMTPServer.AutoSize = False
        Me.lblSMTPServer.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblSMTPServer.Location = New System.Drawing.Point(12, 96)
        Me.lblSMTPServer.Name = "lblSMTPServer"
        Me.lblSMTPServer.Size = New System.Drawing.Size(155, 24)
        Me.lblSMTPServer.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMTPServer.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSMTPServer.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMTPServer.TabIndex = 9
        Me.lblSMTPServer.Values.Text = "SMTP Server"
        '
        'lblGateway
        '
        Me.lblGateway.AutoSize = False
        Me.lblGateway.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblGateway.Location = New System.Drawing.Point(12, 68)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.Size = New System.Drawing.Size(155, 24)
        Me.lblGateway.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGateway.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblGateway.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblGateway.TabIndex = 6
        Me.lblGateway.Values.Text = "Gateway"
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = False
        Me.lblIPAddress.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblIPAddress.Location = New System.Drawing.Point(12, 12)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(155, 24)
        Me.lblIPAddress.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIPAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIPAddress.TabIndex = 0
        Me.lblIPAddress.Values.Text = "IP Address"
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.AutoSize = False
        Me.lblSubnetMask.LabelStyle = CType(4, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblSubnetMask.Location = New System.Drawing.Point(12, 40)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.Size = New System.Drawing.Size(155, 24)
        Me.lblSubnetMask.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubnetMask.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSubnetMask.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSubnetMask.TabIndex = 3
        Me.lblSubnetMask.Values.Text = "Subnet Mask"
        '
        'frmShowConfEth
        '
        Me.AcceptButton = Me.btnAnnulla
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(488, 290)
        Me.Controls.Add(Me.PanelShowConfEth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmShowConfEth"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione Porta Ethernet"
        CType(Me.PanelShowConfEth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelShowConfEth.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelShowConfEth As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblValIPAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMACAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSMTPServer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblGateway As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIPAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSubnetMask As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValSubnetMask As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValMACAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValSTMPPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValSTMPServer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSMTPPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValGateway As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblValHTTPDPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblHTTPDPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnModifica_SMTPPort As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_SMTPServer As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_Gateway As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_Subnet As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_IP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifica_HTTPDPort As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
