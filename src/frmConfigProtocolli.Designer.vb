Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigProtocolli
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigProtocolli))
        Me.PanelConfigProtocolli = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblTitolo = New System.Windows.Forms.Label
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnConfigUdpClient = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnConfigMqtt = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnConfigTcpClient = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.PanelConfigProtocolli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelConfigProtocolli.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelConfigProtocolli
        '
        Me.PanelConfigProtocolli.Controls.Add(Me.lblTitolo)
        Me.PanelConfigProtocolli.Controls.Add(Me.btnAnnulla)
        Me.PanelConfigProtocolli.Controls.Add(Me.btnConfigUdpClient)
        Me.PanelConfigProtocolli.Controls.Add(Me.btnConfigMqtt)
        Me.PanelConfigProtocolli.Controls.Add(Me.btnConfigTcpClient)
        Me.PanelConfigProtocolli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelConfigProtocolli.Location = New System.Drawing.Point(0, 0)
        Me.PanelConfigProtocolli.Name = "PanelConfigProtocolli"
        Me.PanelConfigProtocolli.Size = New System.Drawing.Size(525, 164)
        Me.PanelConfigProtocolli.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(525, 38)
        Me.lblTitolo.TabIndex = 27
        Me.lblTitolo.Text = "Configurazione Protocolli Ethernet  "
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(268, 100)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(225, 44)
        Me.btnAnnulla.TabIndex = 26
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Chiudi"
        '
        'btnConfigUdpClient
        '
        Me.btnConfigUdpClient.Location = New System.Drawing.Point(32, 100)
        Me.btnConfigUdpClient.Name = "btnConfigUdpClient"
        Me.btnConfigUdpClient.Size = New System.Drawing.Size(225, 44)
        Me.btnConfigUdpClient.TabIndex = 25
        Me.btnConfigUdpClient.Values.Image = CType(resources.GetObject("btnConfigUdpClient.Values.Image"), System.Drawing.Image)
        Me.btnConfigUdpClient.Values.Text = "Configurazione UDP Client [F9]"
        '
        'btnConfigMqtt
        '
        Me.btnConfigMqtt.Location = New System.Drawing.Point(268, 50)
        Me.btnConfigMqtt.Name = "btnConfigMqtt"
        Me.btnConfigMqtt.Size = New System.Drawing.Size(225, 44)
        Me.btnConfigMqtt.TabIndex = 24
        Me.btnConfigMqtt.Values.Image = CType(resources.GetObject("btnConfigMqtt.Values.Image"), System.Drawing.Image)
        Me.btnConfigMqtt.Values.Text = "Configurazione MQTT [F8]"
        '
        'btnConfigTcpClient
        '
        Me.btnConfigTcpClient.Location = New System.Drawing.Point(32, 50)
        Me.btnConfigTcpClient.Name = "btnConfigTcpClient"
        Me.btnConfigTcpClient.Size = New System.Drawing.Size(225, 44)
        Me.btnConfigTcpClient.TabIndex = 23
        Me.btnConfigTcpClient.Values.Image = CType(resources.GetObject("btnConfigTcpClient.Values.Image"), System.Drawing.Image)
        Me.btnConfigTcpClient.Values.Text = "Configurazione TCP Client [F7]"
        '
        'KryptonManager
        '
        Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
        '
        'frmConfigProtocolli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(525, 164)
        Me.Controls.Add(Me.PanelConfigProtocolli)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigProtocolli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione Protocolli Ethernet  "
        CType(Me.PanelConfigProtocolli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelConfigProtocolli.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelConfigProtocolli As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents btnConfigUdpClient As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnConfigMqtt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnConfigTcpClient As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
End Class
