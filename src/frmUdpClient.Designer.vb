<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUdpClient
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUdpClient))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbByteWide = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbWordWide = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfogliaData = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblUguale_B = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUdpClientDataNum = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUdpClientDataNum = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblUdpClientDataAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUdpClientDataAddr = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnUdpClientPort = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblValUdpClientPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUdpClientPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnUdpClientAddr = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblValUdpClientAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUdpClientAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.rbByteWide)
        Me.KryptonPanel.Controls.Add(Me.rbWordWide)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnSfogliaData)
        Me.KryptonPanel.Controls.Add(Me.lblUguale_B)
        Me.KryptonPanel.Controls.Add(Me.lblUdpClientDataNum)
        Me.KryptonPanel.Controls.Add(Me.txtUdpClientDataNum)
        Me.KryptonPanel.Controls.Add(Me.lblUdpClientDataAddr)
        Me.KryptonPanel.Controls.Add(Me.txtUdpClientDataAddr)
        Me.KryptonPanel.Controls.Add(Me.btnUdpClientPort)
        Me.KryptonPanel.Controls.Add(Me.lblValUdpClientPort)
        Me.KryptonPanel.Controls.Add(Me.lblUdpClientPort)
        Me.KryptonPanel.Controls.Add(Me.btnUdpClientAddr)
        Me.KryptonPanel.Controls.Add(Me.lblValUdpClientAddr)
        Me.KryptonPanel.Controls.Add(Me.lblUdpClientAddr)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelRibbonTabInactive
        Me.KryptonPanel.Size = New System.Drawing.Size(558, 194)
        Me.KryptonPanel.TabIndex = 0
        '
        'rbByteWide
        '
        Me.rbByteWide.AutoSize = False
        Me.rbByteWide.Checked = True
        Me.rbByteWide.Images.CheckedNormal = CType(resources.GetObject("rbByteWide.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbByteWide.Images.CheckedPressed = CType(resources.GetObject("rbByteWide.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbByteWide.Images.CheckedTracking = CType(resources.GetObject("rbByteWide.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbByteWide.Images.UncheckedNormal = CType(resources.GetObject("rbByteWide.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbByteWide.Images.UncheckedPressed = CType(resources.GetObject("rbByteWide.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbByteWide.Images.UncheckedTracking = CType(resources.GetObject("rbByteWide.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbByteWide.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbByteWide.Location = New System.Drawing.Point(68, 145)
        Me.rbByteWide.Name = "rbByteWide"
        Me.rbByteWide.Size = New System.Drawing.Size(121, 29)
        Me.rbByteWide.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbByteWide.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbByteWide.TabIndex = 13
        Me.rbByteWide.Tag = "0"
        Me.rbByteWide.Values.Text = "BYTE WIDE"
        '
        'rbWordWide
        '
        Me.rbWordWide.AutoSize = False
        Me.rbWordWide.Images.CheckedNormal = CType(resources.GetObject("rbWordWide.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbWordWide.Images.CheckedPressed = CType(resources.GetObject("rbWordWide.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbWordWide.Images.CheckedTracking = CType(resources.GetObject("rbWordWide.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbWordWide.Images.UncheckedNormal = CType(resources.GetObject("rbWordWide.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbWordWide.Images.UncheckedPressed = CType(resources.GetObject("rbWordWide.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbWordWide.Images.UncheckedTracking = CType(resources.GetObject("rbWordWide.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbWordWide.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbWordWide.Location = New System.Drawing.Point(195, 145)
        Me.rbWordWide.Name = "rbWordWide"
        Me.rbWordWide.Size = New System.Drawing.Size(121, 29)
        Me.rbWordWide.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbWordWide.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWordWide.TabIndex = 14
        Me.rbWordWide.Tag = "1"
        Me.rbWordWide.Values.Text = "WORD WIDE"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(450, 130)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 15
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Chiudi"
        '
        'btnSfogliaData
        '
        Me.btnSfogliaData.Location = New System.Drawing.Point(352, 81)
        Me.btnSfogliaData.Name = "btnSfogliaData"
        Me.btnSfogliaData.Size = New System.Drawing.Size(192, 24)
        Me.btnSfogliaData.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaData.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.TabIndex = 9
        Me.btnSfogliaData.Values.Image = CType(resources.GetObject("btnSfogliaData.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaData.Values.Text = "Sfoglia ... [F6]"
        Me.btnSfogliaData.Visible = False
        '
        'lblUguale_B
        '
        Me.lblUguale_B.AutoSize = False
        Me.lblUguale_B.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblUguale_B.Location = New System.Drawing.Point(153, 111)
        Me.lblUguale_B.Name = "lblUguale_B"
        Me.lblUguale_B.Size = New System.Drawing.Size(26, 24)
        Me.lblUguale_B.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUguale_B.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUguale_B.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUguale_B.TabIndex = 11
        Me.lblUguale_B.Values.Text = ":"
        '
        'lblUdpClientDataNum
        '
        Me.lblUdpClientDataNum.AutoSize = False
        Me.lblUdpClientDataNum.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblUdpClientDataNum.Location = New System.Drawing.Point(14, 111)
        Me.lblUdpClientDataNum.Name = "lblUdpClientDataNum"
        Me.lblUdpClientDataNum.Size = New System.Drawing.Size(139, 24)
        Me.lblUdpClientDataNum.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUdpClientDataNum.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUdpClientDataNum.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdpClientDataNum.TabIndex = 10
        Me.lblUdpClientDataNum.Values.Text = "Numero DATA"
        '
        'txtUdpClientDataNum
        '
        Me.txtUdpClientDataNum.Location = New System.Drawing.Point(243, 113)
        Me.txtUdpClientDataNum.MaxLength = 5
        Me.txtUdpClientDataNum.Name = "txtUdpClientDataNum"
        Me.txtUdpClientDataNum.Size = New System.Drawing.Size(97, 20)
        Me.txtUdpClientDataNum.TabIndex = 12
        Me.txtUdpClientDataNum.Text = "0"
        Me.txtUdpClientDataNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUdpClientDataAddr
        '
        Me.lblUdpClientDataAddr.AutoSize = False
        Me.lblUdpClientDataAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblUdpClientDataAddr.Location = New System.Drawing.Point(14, 81)
        Me.lblUdpClientDataAddr.Name = "lblUdpClientDataAddr"
        Me.lblUdpClientDataAddr.Size = New System.Drawing.Size(229, 24)
        Me.lblUdpClientDataAddr.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUdpClientDataAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUdpClientDataAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdpClientDataAddr.TabIndex = 6
        Me.lblUdpClientDataAddr.Values.Text = "Indirizzo Iniziale : DATA"
        '
        'txtUdpClientDataAddr
        '
        Me.txtUdpClientDataAddr.Location = New System.Drawing.Point(243, 83)
        Me.txtUdpClientDataAddr.MaxLength = 5
        Me.txtUdpClientDataAddr.Name = "txtUdpClientDataAddr"
        Me.txtUdpClientDataAddr.Size = New System.Drawing.Size(97, 20)
        Me.txtUdpClientDataAddr.TabIndex = 8
        Me.txtUdpClientDataAddr.Text = "0"
        Me.txtUdpClientDataAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnUdpClientPort
        '
        Me.btnUdpClientPort.Location = New System.Drawing.Point(314, 51)
        Me.btnUdpClientPort.Name = "btnUdpClientPort"
        Me.btnUdpClientPort.Size = New System.Drawing.Size(230, 24)
        Me.btnUdpClientPort.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnUdpClientPort.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnUdpClientPort.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnUdpClientPort.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnUdpClientPort.TabIndex = 5
        Me.btnUdpClientPort.Values.Image = CType(resources.GetObject("btnUdpClientPort.Values.Image"), System.Drawing.Image)
        Me.btnUdpClientPort.Values.Text = "Modifica [F8]"
        '
        'lblValUdpClientPort
        '
        Me.lblValUdpClientPort.AutoSize = False
        Me.lblValUdpClientPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValUdpClientPort.Location = New System.Drawing.Point(153, 51)
        Me.lblValUdpClientPort.Name = "lblValUdpClientPort"
        Me.lblValUdpClientPort.Size = New System.Drawing.Size(155, 24)
        Me.lblValUdpClientPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValUdpClientPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValUdpClientPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValUdpClientPort.TabIndex = 4
        Me.lblValUdpClientPort.Values.Text = "= 80"
        '
        'lblUdpClientPort
        '
        Me.lblUdpClientPort.AutoSize = False
        Me.lblUdpClientPort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblUdpClientPort.Location = New System.Drawing.Point(14, 51)
        Me.lblUdpClientPort.Name = "lblUdpClientPort"
        Me.lblUdpClientPort.Size = New System.Drawing.Size(139, 24)
        Me.lblUdpClientPort.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUdpClientPort.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUdpClientPort.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdpClientPort.TabIndex = 3
        Me.lblUdpClientPort.Values.Text = "Port"
        '
        'btnUdpClientAddr
        '
        Me.btnUdpClientAddr.Location = New System.Drawing.Point(314, 21)
        Me.btnUdpClientAddr.Name = "btnUdpClientAddr"
        Me.btnUdpClientAddr.Size = New System.Drawing.Size(230, 24)
        Me.btnUdpClientAddr.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnUdpClientAddr.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnUdpClientAddr.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnUdpClientAddr.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnUdpClientAddr.TabIndex = 2
        Me.btnUdpClientAddr.Values.Image = CType(resources.GetObject("btnUdpClientAddr.Values.Image"), System.Drawing.Image)
        Me.btnUdpClientAddr.Values.Text = "Modifica [F7]"
        '
        'lblValUdpClientAddr
        '
        Me.lblValUdpClientAddr.AutoSize = False
        Me.lblValUdpClientAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValUdpClientAddr.Location = New System.Drawing.Point(153, 21)
        Me.lblValUdpClientAddr.Name = "lblValUdpClientAddr"
        Me.lblValUdpClientAddr.Size = New System.Drawing.Size(155, 24)
        Me.lblValUdpClientAddr.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValUdpClientAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblValUdpClientAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValUdpClientAddr.TabIndex = 1
        Me.lblValUdpClientAddr.Values.Text = "= 192.168.1.120"
        '
        'lblUdpClientAddr
        '
        Me.lblUdpClientAddr.AutoSize = False
        Me.lblUdpClientAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblUdpClientAddr.Location = New System.Drawing.Point(14, 21)
        Me.lblUdpClientAddr.Name = "lblUdpClientAddr"
        Me.lblUdpClientAddr.Size = New System.Drawing.Size(139, 24)
        Me.lblUdpClientAddr.StateCommon.ShortText.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUdpClientAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUdpClientAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdpClientAddr.TabIndex = 0
        Me.lblUdpClientAddr.Values.Text = "Address"
        '
        'frmUdpClient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 194)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUdpClient"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione UDP Client"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents btnUdpClientPort As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblValUdpClientPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUdpClientPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnUdpClientAddr As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblValUdpClientAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUdpClientAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUguale_B As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUdpClientDataNum As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUdpClientDataNum As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUdpClientDataAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUdpClientDataAddr As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnSfogliaData As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbByteWide As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbWordWide As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
