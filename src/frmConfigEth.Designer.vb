<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigEth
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigEth))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblTitoloFTP = New System.Windows.Forms.Label
        Me.GroupBoxFTPServer = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.TabFTP = New System.Windows.Forms.TabControl
        Me.TabPageDatiFissi = New System.Windows.Forms.TabPage
        Me.lblFTP_Port = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFTP_Server = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnModifica_IP = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtFTP_Username = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtFTP_Server = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNomeFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtFTP_Port = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtFTP_Password = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblNomeFile = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblPercorsoFile = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFTP_Password = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPercorsoFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblFTP_Username = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkFTPAuthenticationRequired = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TabPageDatiVariabili = New System.Windows.Forms.TabPage
        Me.lblDataPercorso = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnPercorsoFile_DATA = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtPercorsoFile_DATA = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblDataPorta = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnFTP_Port_DATA = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtFTP_Port_DATA = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblDataPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnFTP_Password_DATA = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtFTP_Password_DATA = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblDataUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnFTP_Username_DATA = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtFTP_Username_DATA = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblFTP_Server_DATA = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFTP_Port_DATA = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblPercorsoFile_DATA = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFTP_Password_DATA = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFTP_Username_DATA = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataServer = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnFTP_Server_DATA = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtFTP_Server_DATA = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.GroupBoxMsgEmail = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblBitMsg = New System.Windows.Forms.Label
        Me.rbTestoFisso = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbLog = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.cmbNumMsg = New System.Windows.Forms.ComboBox
        Me.lblNumMsg = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSubject = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblToEmail = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtToEmail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblTestoEmail = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTestoEmail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.GroupBoxConfigEmail = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.chkSMTPAuthenticationRequired = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblSMTP_Username = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSMTP_Password = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFromEmail = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSMTP_Password = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtFromEmail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtSMTP_Username = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblTitoloEmail = New System.Windows.Forms.Label
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.GroupBoxFTPServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxFTPServer.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxFTPServer.Panel.SuspendLayout()
        Me.GroupBoxFTPServer.SuspendLayout()
        Me.TabFTP.SuspendLayout()
        Me.TabPageDatiFissi.SuspendLayout()
        Me.TabPageDatiVariabili.SuspendLayout()
        CType(Me.GroupBoxMsgEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxMsgEmail.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxMsgEmail.Panel.SuspendLayout()
        Me.GroupBoxMsgEmail.SuspendLayout()
        CType(Me.GroupBoxConfigEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxConfigEmail.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxConfigEmail.Panel.SuspendLayout()
        Me.GroupBoxConfigEmail.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lblTitoloFTP)
        Me.KryptonPanel.Controls.Add(Me.GroupBoxFTPServer)
        Me.KryptonPanel.Controls.Add(Me.GroupBoxMsgEmail)
        Me.KryptonPanel.Controls.Add(Me.GroupBoxConfigEmail)
        Me.KryptonPanel.Controls.Add(Me.lblTitoloEmail)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(884, 393)
        Me.KryptonPanel.TabIndex = 0
        '
        'lblTitoloFTP
        '
        Me.lblTitoloFTP.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitoloFTP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitoloFTP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitoloFTP.ForeColor = System.Drawing.Color.White
        Me.lblTitoloFTP.Image = CType(resources.GetObject("lblTitoloFTP.Image"), System.Drawing.Image)
        Me.lblTitoloFTP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitoloFTP.Location = New System.Drawing.Point(420, 0)
        Me.lblTitoloFTP.Name = "lblTitoloFTP"
        Me.lblTitoloFTP.Size = New System.Drawing.Size(454, 32)
        Me.lblTitoloFTP.TabIndex = 3
        Me.lblTitoloFTP.Text = "Configurazione FTP :"
        Me.lblTitoloFTP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxFTPServer
        '
        Me.GroupBoxFTPServer.Location = New System.Drawing.Point(420, 35)
        Me.GroupBoxFTPServer.Name = "GroupBoxFTPServer"
        '
        'GroupBoxFTPServer.Panel
        '
        Me.GroupBoxFTPServer.Panel.Controls.Add(Me.TabFTP)
        Me.GroupBoxFTPServer.Size = New System.Drawing.Size(454, 287)
        Me.GroupBoxFTPServer.TabIndex = 4
        Me.GroupBoxFTPServer.Text = "Configurazione FTP"
        Me.GroupBoxFTPServer.Values.Heading = "Configurazione FTP"
        Me.GroupBoxFTPServer.Values.Image = CType(resources.GetObject("GroupBoxFTPServer.Values.Image"), System.Drawing.Image)
        '
        'TabFTP
        '
        Me.TabFTP.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabFTP.Controls.Add(Me.TabPageDatiFissi)
        Me.TabFTP.Controls.Add(Me.TabPageDatiVariabili)
        Me.TabFTP.Location = New System.Drawing.Point(5, 3)
        Me.TabFTP.Multiline = True
        Me.TabFTP.Name = "TabFTP"
        Me.TabFTP.SelectedIndex = 0
        Me.TabFTP.Size = New System.Drawing.Size(441, 243)
        Me.TabFTP.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabFTP.TabIndex = 22
        '
        'TabPageDatiFissi
        '
        Me.TabPageDatiFissi.BackColor = System.Drawing.Color.Transparent
        Me.TabPageDatiFissi.Controls.Add(Me.lblFTP_Port)
        Me.TabPageDatiFissi.Controls.Add(Me.lblFTP_Server)
        Me.TabPageDatiFissi.Controls.Add(Me.btnModifica_IP)
        Me.TabPageDatiFissi.Controls.Add(Me.txtFTP_Username)
        Me.TabPageDatiFissi.Controls.Add(Me.txtFTP_Server)
        Me.TabPageDatiFissi.Controls.Add(Me.txtNomeFile)
        Me.TabPageDatiFissi.Controls.Add(Me.txtFTP_Port)
        Me.TabPageDatiFissi.Controls.Add(Me.txtFTP_Password)
        Me.TabPageDatiFissi.Controls.Add(Me.lblNomeFile)
        Me.TabPageDatiFissi.Controls.Add(Me.lblPercorsoFile)
        Me.TabPageDatiFissi.Controls.Add(Me.lblFTP_Password)
        Me.TabPageDatiFissi.Controls.Add(Me.txtPercorsoFile)
        Me.TabPageDatiFissi.Controls.Add(Me.lblFTP_Username)
        Me.TabPageDatiFissi.Controls.Add(Me.chkFTPAuthenticationRequired)
        Me.TabPageDatiFissi.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDatiFissi.Name = "TabPageDatiFissi"
        Me.TabPageDatiFissi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDatiFissi.Size = New System.Drawing.Size(433, 214)
        Me.TabPageDatiFissi.TabIndex = 0
        Me.TabPageDatiFissi.Text = "Dati Fissi"
        '
        'lblFTP_Port
        '
        Me.lblFTP_Port.AutoSize = False
        Me.lblFTP_Port.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblFTP_Port.Location = New System.Drawing.Point(11, 124)
        Me.lblFTP_Port.Name = "lblFTP_Port"
        Me.lblFTP_Port.Size = New System.Drawing.Size(118, 21)
        Me.lblFTP_Port.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFTP_Port.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFTP_Port.TabIndex = 22
        Me.lblFTP_Port.Values.Text = "FTP Porta :"
        '
        'lblFTP_Server
        '
        Me.lblFTP_Server.AutoSize = False
        Me.lblFTP_Server.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblFTP_Server.Location = New System.Drawing.Point(11, 21)
        Me.lblFTP_Server.Name = "lblFTP_Server"
        Me.lblFTP_Server.Size = New System.Drawing.Size(118, 21)
        Me.lblFTP_Server.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFTP_Server.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFTP_Server.TabIndex = 0
        Me.lblFTP_Server.Values.Text = "FTP Server : "
        '
        'btnModifica_IP
        '
        Me.btnModifica_IP.Location = New System.Drawing.Point(255, 19)
        Me.btnModifica_IP.Name = "btnModifica_IP"
        Me.btnModifica_IP.Size = New System.Drawing.Size(145, 24)
        Me.btnModifica_IP.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModifica_IP.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModifica_IP.TabIndex = 21
        Me.btnModifica_IP.Values.Image = CType(resources.GetObject("btnModifica_IP.Values.Image"), System.Drawing.Image)
        Me.btnModifica_IP.Values.Text = "Modifica [F1]"
        '
        'txtFTP_Username
        '
        Me.txtFTP_Username.Location = New System.Drawing.Point(135, 73)
        Me.txtFTP_Username.MaxLength = 40
        Me.txtFTP_Username.Name = "txtFTP_Username"
        Me.txtFTP_Username.Size = New System.Drawing.Size(266, 20)
        Me.txtFTP_Username.TabIndex = 8
        Me.txtFTP_Username.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFTP_Server
        '
        Me.txtFTP_Server.AutoSize = False
        Me.txtFTP_Server.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.txtFTP_Server.Location = New System.Drawing.Point(134, 21)
        Me.txtFTP_Server.Name = "txtFTP_Server"
        Me.txtFTP_Server.Size = New System.Drawing.Size(118, 21)
        Me.txtFTP_Server.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.txtFTP_Server.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.txtFTP_Server.TabIndex = 13
        Me.txtFTP_Server.Values.Text = "203.0.113.78"
        '
        'txtNomeFile
        '
        Me.txtNomeFile.Location = New System.Drawing.Point(134, 177)
        Me.txtNomeFile.MaxLength = 40
        Me.txtNomeFile.Name = "txtNomeFile"
        Me.txtNomeFile.Size = New System.Drawing.Size(266, 20)
        Me.txtNomeFile.TabIndex = 12
        Me.txtNomeFile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFTP_Port
        '
        Me.txtFTP_Port.Location = New System.Drawing.Point(135, 125)
        Me.txtFTP_Port.MaxLength = 40
        Me.txtFTP_Port.Name = "txtFTP_Port"
        Me.txtFTP_Port.Size = New System.Drawing.Size(266, 20)
        Me.txtFTP_Port.TabIndex = 10
        Me.txtFTP_Port.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFTP_Password
        '
        Me.txtFTP_Password.Location = New System.Drawing.Point(135, 99)
        Me.txtFTP_Password.MaxLength = 40
        Me.txtFTP_Password.Name = "txtFTP_Password"
        Me.txtFTP_Password.Size = New System.Drawing.Size(266, 20)
        Me.txtFTP_Password.TabIndex = 9
        Me.txtFTP_Password.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNomeFile
        '
        Me.lblNomeFile.AutoSize = False
        Me.lblNomeFile.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblNomeFile.Location = New System.Drawing.Point(11, 177)
        Me.lblNomeFile.Name = "lblNomeFile"
        Me.lblNomeFile.Size = New System.Drawing.Size(118, 21)
        Me.lblNomeFile.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNomeFile.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNomeFile.TabIndex = 5
        Me.lblNomeFile.Values.Text = "Nome File : "
        '
        'lblPercorsoFile
        '
        Me.lblPercorsoFile.AutoSize = False
        Me.lblPercorsoFile.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblPercorsoFile.Location = New System.Drawing.Point(10, 151)
        Me.lblPercorsoFile.Name = "lblPercorsoFile"
        Me.lblPercorsoFile.Size = New System.Drawing.Size(118, 21)
        Me.lblPercorsoFile.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPercorsoFile.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercorsoFile.TabIndex = 4
        Me.lblPercorsoFile.Values.Text = "Percorso File : "
        '
        'lblFTP_Password
        '
        Me.lblFTP_Password.AutoSize = False
        Me.lblFTP_Password.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblFTP_Password.Location = New System.Drawing.Point(11, 99)
        Me.lblFTP_Password.Name = "lblFTP_Password"
        Me.lblFTP_Password.Size = New System.Drawing.Size(118, 21)
        Me.lblFTP_Password.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFTP_Password.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFTP_Password.TabIndex = 2
        Me.lblFTP_Password.Values.Text = "FTP Password : "
        '
        'txtPercorsoFile
        '
        Me.txtPercorsoFile.Location = New System.Drawing.Point(134, 151)
        Me.txtPercorsoFile.MaxLength = 40
        Me.txtPercorsoFile.Name = "txtPercorsoFile"
        Me.txtPercorsoFile.Size = New System.Drawing.Size(266, 20)
        Me.txtPercorsoFile.TabIndex = 11
        Me.txtPercorsoFile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFTP_Username
        '
        Me.lblFTP_Username.AutoSize = False
        Me.lblFTP_Username.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblFTP_Username.Location = New System.Drawing.Point(11, 73)
        Me.lblFTP_Username.Name = "lblFTP_Username"
        Me.lblFTP_Username.Size = New System.Drawing.Size(118, 21)
        Me.lblFTP_Username.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFTP_Username.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFTP_Username.TabIndex = 1
        Me.lblFTP_Username.Values.Text = "FTP Username : "
        '
        'chkFTPAuthenticationRequired
        '
        Me.chkFTPAuthenticationRequired.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkFTPAuthenticationRequired.Location = New System.Drawing.Point(135, 47)
        Me.chkFTPAuthenticationRequired.Name = "chkFTPAuthenticationRequired"
        Me.chkFTPAuthenticationRequired.Size = New System.Drawing.Size(198, 20)
        Me.chkFTPAuthenticationRequired.TabIndex = 7
        Me.chkFTPAuthenticationRequired.Text = "FTP : Autenticazione Richiesta"
        Me.chkFTPAuthenticationRequired.Values.Text = "FTP : Autenticazione Richiesta"
        '
        'TabPageDatiVariabili
        '
        Me.TabPageDatiVariabili.BackColor = System.Drawing.Color.Transparent
        Me.TabPageDatiVariabili.Controls.Add(Me.lblDataPercorso)
        Me.TabPageDatiVariabili.Controls.Add(Me.btnPercorsoFile_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.txtPercorsoFile_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblDataPorta)
        Me.TabPageDatiVariabili.Controls.Add(Me.btnFTP_Port_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.txtFTP_Port_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblDataPassword)
        Me.TabPageDatiVariabili.Controls.Add(Me.btnFTP_Password_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.txtFTP_Password_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblDataUsername)
        Me.TabPageDatiVariabili.Controls.Add(Me.btnFTP_Username_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.txtFTP_Username_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblFTP_Server_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblFTP_Port_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblPercorsoFile_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblFTP_Password_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblFTP_Username_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.lblDataServer)
        Me.TabPageDatiVariabili.Controls.Add(Me.btnFTP_Server_DATA)
        Me.TabPageDatiVariabili.Controls.Add(Me.txtFTP_Server_DATA)
        Me.TabPageDatiVariabili.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDatiVariabili.Name = "TabPageDatiVariabili"
        Me.TabPageDatiVariabili.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDatiVariabili.Size = New System.Drawing.Size(433, 214)
        Me.TabPageDatiVariabili.TabIndex = 1
        Me.TabPageDatiVariabili.Text = "Dati Variabili"
        '
        'lblDataPercorso
        '
        Me.lblDataPercorso.AutoSize = False
        Me.lblDataPercorso.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDataPercorso.Location = New System.Drawing.Point(130, 157)
        Me.lblDataPercorso.Name = "lblDataPercorso"
        Me.lblDataPercorso.Size = New System.Drawing.Size(47, 21)
        Me.lblDataPercorso.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblDataPercorso.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDataPercorso.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataPercorso.TabIndex = 55
        Me.lblDataPercorso.Tag = "4"
        Me.lblDataPercorso.Values.Text = "DATA"
        '
        'btnPercorsoFile_DATA
        '
        Me.btnPercorsoFile_DATA.Location = New System.Drawing.Point(282, 154)
        Me.btnPercorsoFile_DATA.Name = "btnPercorsoFile_DATA"
        Me.btnPercorsoFile_DATA.Size = New System.Drawing.Size(143, 24)
        Me.btnPercorsoFile_DATA.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPercorsoFile_DATA.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPercorsoFile_DATA.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPercorsoFile_DATA.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPercorsoFile_DATA.TabIndex = 54
        Me.btnPercorsoFile_DATA.Tag = "4"
        Me.btnPercorsoFile_DATA.Values.Image = CType(resources.GetObject("btnPercorsoFile_DATA.Values.Image"), System.Drawing.Image)
        Me.btnPercorsoFile_DATA.Values.Text = "Sfoglia DATA... [F6]"
        '
        'txtPercorsoFile_DATA
        '
        Me.txtPercorsoFile_DATA.Location = New System.Drawing.Point(183, 157)
        Me.txtPercorsoFile_DATA.MaxLength = 5
        Me.txtPercorsoFile_DATA.Name = "txtPercorsoFile_DATA"
        Me.txtPercorsoFile_DATA.Size = New System.Drawing.Size(93, 20)
        Me.txtPercorsoFile_DATA.TabIndex = 53
        Me.txtPercorsoFile_DATA.Tag = "4"
        Me.txtPercorsoFile_DATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDataPorta
        '
        Me.lblDataPorta.AutoSize = False
        Me.lblDataPorta.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDataPorta.Location = New System.Drawing.Point(130, 70)
        Me.lblDataPorta.Name = "lblDataPorta"
        Me.lblDataPorta.Size = New System.Drawing.Size(47, 21)
        Me.lblDataPorta.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblDataPorta.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDataPorta.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataPorta.TabIndex = 52
        Me.lblDataPorta.Tag = "3"
        Me.lblDataPorta.Values.Text = "DATA"
        '
        'btnFTP_Port_DATA
        '
        Me.btnFTP_Port_DATA.Location = New System.Drawing.Point(282, 67)
        Me.btnFTP_Port_DATA.Name = "btnFTP_Port_DATA"
        Me.btnFTP_Port_DATA.Size = New System.Drawing.Size(143, 24)
        Me.btnFTP_Port_DATA.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnFTP_Port_DATA.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Port_DATA.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Port_DATA.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Port_DATA.TabIndex = 51
        Me.btnFTP_Port_DATA.Tag = "3"
        Me.btnFTP_Port_DATA.Values.Image = CType(resources.GetObject("btnFTP_Port_DATA.Values.Image"), System.Drawing.Image)
        Me.btnFTP_Port_DATA.Values.Text = "Sfoglia DATA... [F3]"
        '
        'txtFTP_Port_DATA
        '
        Me.txtFTP_Port_DATA.Location = New System.Drawing.Point(183, 70)
        Me.txtFTP_Port_DATA.MaxLength = 5
        Me.txtFTP_Port_DATA.Name = "txtFTP_Port_DATA"
        Me.txtFTP_Port_DATA.Size = New System.Drawing.Size(93, 20)
        Me.txtFTP_Port_DATA.TabIndex = 50
        Me.txtFTP_Port_DATA.Tag = "3"
        Me.txtFTP_Port_DATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDataPassword
        '
        Me.lblDataPassword.AutoSize = False
        Me.lblDataPassword.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDataPassword.Location = New System.Drawing.Point(130, 127)
        Me.lblDataPassword.Name = "lblDataPassword"
        Me.lblDataPassword.Size = New System.Drawing.Size(47, 21)
        Me.lblDataPassword.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblDataPassword.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDataPassword.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataPassword.TabIndex = 49
        Me.lblDataPassword.Tag = "2"
        Me.lblDataPassword.Values.Text = "DATA"
        '
        'btnFTP_Password_DATA
        '
        Me.btnFTP_Password_DATA.Location = New System.Drawing.Point(282, 124)
        Me.btnFTP_Password_DATA.Name = "btnFTP_Password_DATA"
        Me.btnFTP_Password_DATA.Size = New System.Drawing.Size(143, 24)
        Me.btnFTP_Password_DATA.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnFTP_Password_DATA.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Password_DATA.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Password_DATA.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Password_DATA.TabIndex = 48
        Me.btnFTP_Password_DATA.Tag = "2"
        Me.btnFTP_Password_DATA.Values.Image = CType(resources.GetObject("btnFTP_Password_DATA.Values.Image"), System.Drawing.Image)
        Me.btnFTP_Password_DATA.Values.Text = "Sfoglia DATA... [F5]"
        '
        'txtFTP_Password_DATA
        '
        Me.txtFTP_Password_DATA.Location = New System.Drawing.Point(183, 127)
        Me.txtFTP_Password_DATA.MaxLength = 5
        Me.txtFTP_Password_DATA.Name = "txtFTP_Password_DATA"
        Me.txtFTP_Password_DATA.Size = New System.Drawing.Size(93, 20)
        Me.txtFTP_Password_DATA.TabIndex = 47
        Me.txtFTP_Password_DATA.Tag = "2"
        Me.txtFTP_Password_DATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDataUsername
        '
        Me.lblDataUsername.AutoSize = False
        Me.lblDataUsername.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDataUsername.Location = New System.Drawing.Point(130, 98)
        Me.lblDataUsername.Name = "lblDataUsername"
        Me.lblDataUsername.Size = New System.Drawing.Size(47, 21)
        Me.lblDataUsername.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblDataUsername.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDataUsername.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataUsername.TabIndex = 46
        Me.lblDataUsername.Tag = "1"
        Me.lblDataUsername.Values.Text = "DATA"
        '
        'btnFTP_Username_DATA
        '
        Me.btnFTP_Username_DATA.Location = New System.Drawing.Point(282, 95)
        Me.btnFTP_Username_DATA.Name = "btnFTP_Username_DATA"
        Me.btnFTP_Username_DATA.Size = New System.Drawing.Size(143, 24)
        Me.btnFTP_Username_DATA.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnFTP_Username_DATA.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Username_DATA.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Username_DATA.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Username_DATA.TabIndex = 45
        Me.btnFTP_Username_DATA.Tag = "1"
        Me.btnFTP_Username_DATA.Values.Image = CType(resources.GetObject("btnFTP_Username_DATA.Values.Image"), System.Drawing.Image)
        Me.btnFTP_Username_DATA.Values.Text = "Sfoglia DATA... [F4]"
        '
        'txtFTP_Username_DATA
        '
        Me.txtFTP_Username_DATA.Location = New System.Drawing.Point(183, 98)
        Me.txtFTP_Username_DATA.MaxLength = 5
        Me.txtFTP_Username_DATA.Name = "txtFTP_Username_DATA"
        Me.txtFTP_Username_DATA.Size = New System.Drawing.Size(93, 20)
        Me.txtFTP_Username_DATA.TabIndex = 44
        Me.txtFTP_Username_DATA.Tag = "1"
        Me.txtFTP_Username_DATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFTP_Server_DATA
        '
        Me.lblFTP_Server_DATA.AutoSize = False
        Me.lblFTP_Server_DATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblFTP_Server_DATA.Location = New System.Drawing.Point(7, 40)
        Me.lblFTP_Server_DATA.Name = "lblFTP_Server_DATA"
        Me.lblFTP_Server_DATA.Size = New System.Drawing.Size(118, 21)
        Me.lblFTP_Server_DATA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFTP_Server_DATA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFTP_Server_DATA.TabIndex = 39
        Me.lblFTP_Server_DATA.Values.Text = "FTP Server : "
        '
        'lblFTP_Port_DATA
        '
        Me.lblFTP_Port_DATA.AutoSize = False
        Me.lblFTP_Port_DATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblFTP_Port_DATA.Location = New System.Drawing.Point(7, 69)
        Me.lblFTP_Port_DATA.Name = "lblFTP_Port_DATA"
        Me.lblFTP_Port_DATA.Size = New System.Drawing.Size(118, 21)
        Me.lblFTP_Port_DATA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFTP_Port_DATA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFTP_Port_DATA.TabIndex = 42
        Me.lblFTP_Port_DATA.Values.Text = "FTP Porta :"
        '
        'lblPercorsoFile_DATA
        '
        Me.lblPercorsoFile_DATA.AutoSize = False
        Me.lblPercorsoFile_DATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblPercorsoFile_DATA.Location = New System.Drawing.Point(7, 156)
        Me.lblPercorsoFile_DATA.Name = "lblPercorsoFile_DATA"
        Me.lblPercorsoFile_DATA.Size = New System.Drawing.Size(118, 21)
        Me.lblPercorsoFile_DATA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPercorsoFile_DATA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercorsoFile_DATA.TabIndex = 43
        Me.lblPercorsoFile_DATA.Values.Text = "Percorso File : "
        '
        'lblFTP_Password_DATA
        '
        Me.lblFTP_Password_DATA.AutoSize = False
        Me.lblFTP_Password_DATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblFTP_Password_DATA.Location = New System.Drawing.Point(7, 127)
        Me.lblFTP_Password_DATA.Name = "lblFTP_Password_DATA"
        Me.lblFTP_Password_DATA.Size = New System.Drawing.Size(118, 21)
        Me.lblFTP_Password_DATA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFTP_Password_DATA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFTP_Password_DATA.TabIndex = 41
        Me.lblFTP_Password_DATA.Values.Text = "FTP Password : "
        '
        'lblFTP_Username_DATA
        '
        Me.lblFTP_Username_DATA.AutoSize = False
        Me.lblFTP_Username_DATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblFTP_Username_DATA.Location = New System.Drawing.Point(7, 98)
        Me.lblFTP_Username_DATA.Name = "lblFTP_Username_DATA"
        Me.lblFTP_Username_DATA.Size = New System.Drawing.Size(118, 21)
        Me.lblFTP_Username_DATA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFTP_Username_DATA.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFTP_Username_DATA.TabIndex = 40
        Me.lblFTP_Username_DATA.Values.Text = "FTP Username : "
        '
        'lblDataServer
        '
        Me.lblDataServer.AutoSize = False
        Me.lblDataServer.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDataServer.Location = New System.Drawing.Point(130, 40)
        Me.lblDataServer.Name = "lblDataServer"
        Me.lblDataServer.Size = New System.Drawing.Size(47, 21)
        Me.lblDataServer.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblDataServer.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDataServer.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataServer.TabIndex = 38
        Me.lblDataServer.Tag = "0"
        Me.lblDataServer.Values.Text = "DATA"
        '
        'btnFTP_Server_DATA
        '
        Me.btnFTP_Server_DATA.Location = New System.Drawing.Point(282, 37)
        Me.btnFTP_Server_DATA.Name = "btnFTP_Server_DATA"
        Me.btnFTP_Server_DATA.Size = New System.Drawing.Size(143, 24)
        Me.btnFTP_Server_DATA.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnFTP_Server_DATA.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Server_DATA.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Server_DATA.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFTP_Server_DATA.TabIndex = 35
        Me.btnFTP_Server_DATA.Tag = "0"
        Me.btnFTP_Server_DATA.Values.Image = CType(resources.GetObject("btnFTP_Server_DATA.Values.Image"), System.Drawing.Image)
        Me.btnFTP_Server_DATA.Values.Text = "Sfoglia DATA... [F2]"
        '
        'txtFTP_Server_DATA
        '
        Me.txtFTP_Server_DATA.Location = New System.Drawing.Point(183, 40)
        Me.txtFTP_Server_DATA.MaxLength = 5
        Me.txtFTP_Server_DATA.Name = "txtFTP_Server_DATA"
        Me.txtFTP_Server_DATA.Size = New System.Drawing.Size(93, 20)
        Me.txtFTP_Server_DATA.TabIndex = 32
        Me.txtFTP_Server_DATA.Tag = "0"
        Me.txtFTP_Server_DATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxMsgEmail
        '
        Me.GroupBoxMsgEmail.Location = New System.Drawing.Point(12, 193)
        Me.GroupBoxMsgEmail.Name = "GroupBoxMsgEmail"
        '
        'GroupBoxMsgEmail.Panel
        '
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.lblBitMsg)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.rbTestoFisso)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.rbLog)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.cmbNumMsg)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.lblNumMsg)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.lblSubject)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.txtSubject)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.lblToEmail)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.txtToEmail)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.lblTestoEmail)
        Me.GroupBoxMsgEmail.Panel.Controls.Add(Me.txtTestoEmail)
        Me.GroupBoxMsgEmail.Size = New System.Drawing.Size(402, 186)
        Me.GroupBoxMsgEmail.TabIndex = 2
        Me.GroupBoxMsgEmail.Text = "Configurazione Messaggi"
        Me.GroupBoxMsgEmail.Values.Heading = "Configurazione Messaggi"
        Me.GroupBoxMsgEmail.Values.Image = CType(resources.GetObject("GroupBoxMsgEmail.Values.Image"), System.Drawing.Image)
        '
        'lblBitMsg
        '
        Me.lblBitMsg.BackColor = System.Drawing.Color.GreenYellow
        Me.lblBitMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBitMsg.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBitMsg.ForeColor = System.Drawing.Color.Black
        Me.lblBitMsg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBitMsg.Location = New System.Drawing.Point(4, 110)
        Me.lblBitMsg.Name = "lblBitMsg"
        Me.lblBitMsg.Size = New System.Drawing.Size(118, 33)
        Me.lblBitMsg.TabIndex = 10
        Me.lblBitMsg.Text = "Bit : xx - DATA.668"
        Me.lblBitMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbTestoFisso
        '
        Me.rbTestoFisso.AutoSize = False
        Me.rbTestoFisso.Images.CheckedNormal = CType(resources.GetObject("rbTestoFisso.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbTestoFisso.Images.CheckedPressed = CType(resources.GetObject("rbTestoFisso.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbTestoFisso.Images.CheckedTracking = CType(resources.GetObject("rbTestoFisso.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbTestoFisso.Images.UncheckedNormal = CType(resources.GetObject("rbTestoFisso.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbTestoFisso.Images.UncheckedPressed = CType(resources.GetObject("rbTestoFisso.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbTestoFisso.Images.UncheckedTracking = CType(resources.GetObject("rbTestoFisso.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbTestoFisso.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTestoFisso.Location = New System.Drawing.Point(281, 6)
        Me.rbTestoFisso.Name = "rbTestoFisso"
        Me.rbTestoFisso.Size = New System.Drawing.Size(113, 24)
        Me.rbTestoFisso.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbTestoFisso.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbTestoFisso.TabIndex = 6
        Me.rbTestoFisso.Values.Text = "Testo Fisso"
        '
        'rbLog
        '
        Me.rbLog.AutoSize = False
        Me.rbLog.Checked = True
        Me.rbLog.Images.CheckedNormal = CType(resources.GetObject("rbLog.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbLog.Images.CheckedPressed = CType(resources.GetObject("rbLog.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbLog.Images.CheckedTracking = CType(resources.GetObject("rbLog.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbLog.Images.UncheckedNormal = CType(resources.GetObject("rbLog.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbLog.Images.UncheckedPressed = CType(resources.GetObject("rbLog.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbLog.Images.UncheckedTracking = CType(resources.GetObject("rbLog.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbLog.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbLog.Location = New System.Drawing.Point(208, 6)
        Me.rbLog.Name = "rbLog"
        Me.rbLog.Size = New System.Drawing.Size(67, 24)
        Me.rbLog.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbLog.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbLog.TabIndex = 5
        Me.rbLog.Values.Text = "Log"
        '
        'cmbNumMsg
        '
        Me.cmbNumMsg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumMsg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNumMsg.FormattingEnabled = True
        Me.cmbNumMsg.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbNumMsg.Location = New System.Drawing.Point(128, 6)
        Me.cmbNumMsg.Name = "cmbNumMsg"
        Me.cmbNumMsg.Size = New System.Drawing.Size(74, 21)
        Me.cmbNumMsg.TabIndex = 4
        '
        'lblNumMsg
        '
        Me.lblNumMsg.AutoSize = False
        Me.lblNumMsg.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumMsg.Location = New System.Drawing.Point(4, 6)
        Me.lblNumMsg.Name = "lblNumMsg"
        Me.lblNumMsg.Size = New System.Drawing.Size(118, 21)
        Me.lblNumMsg.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumMsg.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumMsg.TabIndex = 0
        Me.lblNumMsg.Values.Text = "Messaggio N^ : "
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = False
        Me.lblSubject.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSubject.Location = New System.Drawing.Point(4, 60)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(118, 21)
        Me.lblSubject.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSubject.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSubject.TabIndex = 2
        Me.lblSubject.Values.Text = "Oggetto : "
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(128, 60)
        Me.txtSubject.MaxLength = 40
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(266, 20)
        Me.txtSubject.TabIndex = 8
        Me.txtSubject.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblToEmail
        '
        Me.lblToEmail.AutoSize = False
        Me.lblToEmail.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblToEmail.Location = New System.Drawing.Point(4, 33)
        Me.lblToEmail.Name = "lblToEmail"
        Me.lblToEmail.Size = New System.Drawing.Size(118, 21)
        Me.lblToEmail.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblToEmail.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblToEmail.TabIndex = 1
        Me.lblToEmail.Values.Text = "Email [A] : "
        '
        'txtToEmail
        '
        Me.txtToEmail.Location = New System.Drawing.Point(128, 33)
        Me.txtToEmail.MaxLength = 40
        Me.txtToEmail.Name = "txtToEmail"
        Me.txtToEmail.Size = New System.Drawing.Size(266, 20)
        Me.txtToEmail.TabIndex = 7
        Me.txtToEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTestoEmail
        '
        Me.lblTestoEmail.AutoSize = False
        Me.lblTestoEmail.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTestoEmail.Location = New System.Drawing.Point(4, 86)
        Me.lblTestoEmail.Name = "lblTestoEmail"
        Me.lblTestoEmail.Size = New System.Drawing.Size(118, 21)
        Me.lblTestoEmail.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTestoEmail.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTestoEmail.TabIndex = 3
        Me.lblTestoEmail.Values.Text = "Testo : "
        '
        'txtTestoEmail
        '
        Me.txtTestoEmail.Location = New System.Drawing.Point(128, 86)
        Me.txtTestoEmail.MaxLength = 400
        Me.txtTestoEmail.Multiline = True
        Me.txtTestoEmail.Name = "txtTestoEmail"
        Me.txtTestoEmail.Size = New System.Drawing.Size(266, 57)
        Me.txtTestoEmail.TabIndex = 9
        Me.txtTestoEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxConfigEmail
        '
        Me.GroupBoxConfigEmail.Location = New System.Drawing.Point(12, 35)
        Me.GroupBoxConfigEmail.Name = "GroupBoxConfigEmail"
        '
        'GroupBoxConfigEmail.Panel
        '
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.chkSMTPAuthenticationRequired)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblSMTP_Username)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblSMTP_Password)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.lblFromEmail)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtSMTP_Password)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtFromEmail)
        Me.GroupBoxConfigEmail.Panel.Controls.Add(Me.txtSMTP_Username)
        Me.GroupBoxConfigEmail.Size = New System.Drawing.Size(402, 152)
        Me.GroupBoxConfigEmail.TabIndex = 1
        Me.GroupBoxConfigEmail.Text = "Configurazione Email"
        Me.GroupBoxConfigEmail.Values.Heading = "Configurazione Email"
        Me.GroupBoxConfigEmail.Values.Image = CType(resources.GetObject("GroupBoxConfigEmail.Values.Image"), System.Drawing.Image)
        '
        'chkSMTPAuthenticationRequired
        '
        Me.chkSMTPAuthenticationRequired.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkSMTPAuthenticationRequired.Location = New System.Drawing.Point(128, 3)
        Me.chkSMTPAuthenticationRequired.Name = "chkSMTPAuthenticationRequired"
        Me.chkSMTPAuthenticationRequired.Size = New System.Drawing.Size(197, 20)
        Me.chkSMTPAuthenticationRequired.TabIndex = 3
        Me.chkSMTPAuthenticationRequired.Text = "SMTP : Autenticazione Richiesta"
        Me.chkSMTPAuthenticationRequired.Values.Text = "SMTP : Autenticazione Richiesta"
        '
        'lblSMTP_Username
        '
        Me.lblSMTP_Username.AutoSize = False
        Me.lblSMTP_Username.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSMTP_Username.Location = New System.Drawing.Point(4, 29)
        Me.lblSMTP_Username.Name = "lblSMTP_Username"
        Me.lblSMTP_Username.Size = New System.Drawing.Size(118, 21)
        Me.lblSMTP_Username.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSMTP_Username.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMTP_Username.TabIndex = 0
        Me.lblSMTP_Username.Values.Text = "SMTP Username : "
        '
        'lblSMTP_Password
        '
        Me.lblSMTP_Password.AutoSize = False
        Me.lblSMTP_Password.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSMTP_Password.Location = New System.Drawing.Point(4, 55)
        Me.lblSMTP_Password.Name = "lblSMTP_Password"
        Me.lblSMTP_Password.Size = New System.Drawing.Size(118, 21)
        Me.lblSMTP_Password.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSMTP_Password.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSMTP_Password.TabIndex = 1
        Me.lblSMTP_Password.Values.Text = "SMTP Password : "
        '
        'lblFromEmail
        '
        Me.lblFromEmail.AutoSize = False
        Me.lblFromEmail.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblFromEmail.Location = New System.Drawing.Point(4, 82)
        Me.lblFromEmail.Name = "lblFromEmail"
        Me.lblFromEmail.Size = New System.Drawing.Size(118, 21)
        Me.lblFromEmail.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFromEmail.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFromEmail.TabIndex = 2
        Me.lblFromEmail.Values.Text = "Email [DA] : "
        '
        'txtSMTP_Password
        '
        Me.txtSMTP_Password.Location = New System.Drawing.Point(128, 55)
        Me.txtSMTP_Password.MaxLength = 40
        Me.txtSMTP_Password.Name = "txtSMTP_Password"
        Me.txtSMTP_Password.Size = New System.Drawing.Size(266, 20)
        Me.txtSMTP_Password.TabIndex = 5
        Me.txtSMTP_Password.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFromEmail
        '
        Me.txtFromEmail.Location = New System.Drawing.Point(128, 82)
        Me.txtFromEmail.MaxLength = 40
        Me.txtFromEmail.Name = "txtFromEmail"
        Me.txtFromEmail.Size = New System.Drawing.Size(266, 20)
        Me.txtFromEmail.TabIndex = 6
        Me.txtFromEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSMTP_Username
        '
        Me.txtSMTP_Username.Location = New System.Drawing.Point(128, 29)
        Me.txtSMTP_Username.MaxLength = 40
        Me.txtSMTP_Username.Name = "txtSMTP_Username"
        Me.txtSMTP_Username.Size = New System.Drawing.Size(266, 20)
        Me.txtSMTP_Username.TabIndex = 4
        Me.txtSMTP_Username.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTitoloEmail
        '
        Me.lblTitoloEmail.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitoloEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitoloEmail.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitoloEmail.ForeColor = System.Drawing.Color.White
        Me.lblTitoloEmail.Image = CType(resources.GetObject("lblTitoloEmail.Image"), System.Drawing.Image)
        Me.lblTitoloEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitoloEmail.Location = New System.Drawing.Point(12, 0)
        Me.lblTitoloEmail.Name = "lblTitoloEmail"
        Me.lblTitoloEmail.Size = New System.Drawing.Size(402, 32)
        Me.lblTitoloEmail.TabIndex = 0
        Me.lblTitoloEmail.Text = "Configurazione Email :"
        Me.lblTitoloEmail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(780, 335)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 6
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(680, 335)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmConfigEth
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(884, 393)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigEth"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione Ethernet"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.GroupBoxFTPServer.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFTPServer.Panel.ResumeLayout(False)
        CType(Me.GroupBoxFTPServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFTPServer.ResumeLayout(False)
        Me.TabFTP.ResumeLayout(False)
        Me.TabPageDatiFissi.ResumeLayout(False)
        Me.TabPageDatiFissi.PerformLayout()
        Me.TabPageDatiVariabili.ResumeLayout(False)
        Me.TabPageDatiVariabili.PerformLayout()
        CType(Me.GroupBoxMsgEmail.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxMsgEmail.Panel.ResumeLayout(False)
        Me.GroupBoxMsgEmail.Panel.PerformLayout()
        CType(Me.GroupBoxMsgEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxMsgEmail.ResumeLayout(False)
        CType(Me.GroupBoxConfigEmail.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConfigEmail.Panel.ResumeLayout(False)
        Me.GroupBoxConfigEmail.Panel.PerformLayout()
        CType(Me.GroupBoxConfigEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConfigEmail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblTitoloEmail As System.Windows.Forms.Label
    Friend WithEvents GroupBoxMsgEmail As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblSubject As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSubject As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblToEmail As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtToEmail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTestoEmail As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTestoEmail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxConfigEmail As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkSMTPAuthenticationRequired As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblSMTP_Username As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSMTP_Password As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFromEmail As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSMTP_Password As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtFromEmail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtSMTP_Username As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbNumMsg As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumMsg As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbTestoFisso As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbLog As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents lblTitoloFTP As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFTPServer As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblPercorsoFile As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPercorsoFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblFTP_Server As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkFTPAuthenticationRequired As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblFTP_Username As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFTP_Password As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNomeFile As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFTP_Password As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtFTP_Username As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtFTP_Port As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtFTP_Server As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnModifica_IP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblBitMsg As System.Windows.Forms.Label
    Friend WithEvents TabFTP As System.Windows.Forms.TabControl
    Friend WithEvents TabPageDatiFissi As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDatiVariabili As System.Windows.Forms.TabPage
    Friend WithEvents lblDataServer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnFTP_Server_DATA As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtFTP_Server_DATA As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDataPercorso As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnPercorsoFile_DATA As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtPercorsoFile_DATA As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDataPorta As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnFTP_Port_DATA As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtFTP_Port_DATA As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDataPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnFTP_Password_DATA As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtFTP_Password_DATA As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDataUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnFTP_Username_DATA As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtFTP_Username_DATA As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblFTP_Server_DATA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFTP_Port_DATA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPercorsoFile_DATA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFTP_Password_DATA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFTP_Username_DATA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFTP_Port As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
