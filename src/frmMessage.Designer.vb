<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessage))
        Me.PanelMessage = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picOK = New System.Windows.Forms.PictureBox()
        Me.picNo = New System.Windows.Forms.PictureBox()
        Me.picAlert = New System.Windows.Forms.PictureBox()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.lblMessaggio = New System.Windows.Forms.Label()
        Me.TimerMsg = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMessage.SuspendLayout()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelMessage
        '
        Me.PanelMessage.Controls.Add(Me.lblTitolo)
        Me.PanelMessage.Controls.Add(Me.picOK)
        Me.PanelMessage.Controls.Add(Me.picNo)
        Me.PanelMessage.Controls.Add(Me.picAlert)
        Me.PanelMessage.Controls.Add(Me.picInfo)
        Me.PanelMessage.Controls.Add(Me.lblMessaggio)
        Me.PanelMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMessage.Location = New System.Drawing.Point(0, 0)
        Me.PanelMessage.Name = "PanelMessage"
        Me.PanelMessage.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlLowProfile
        Me.PanelMessage.Size = New System.Drawing.Size(580, 151)
        Me.PanelMessage.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitolo.Location = New System.Drawing.Point(146, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(419, 64)
        Me.lblTitolo.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 1
        Me.lblTitolo.Values.Text = "x"
        '
        'picOK
        '
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = CType(resources.GetObject("picOK.Image"), System.Drawing.Image)
        Me.picOK.Location = New System.Drawing.Point(12, 12)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(128, 128)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picOK.TabIndex = 109
        Me.picOK.TabStop = False
        '
        'picNo
        '
        Me.picNo.BackColor = System.Drawing.Color.Transparent
        Me.picNo.Image = CType(resources.GetObject("picNo.Image"), System.Drawing.Image)
        Me.picNo.Location = New System.Drawing.Point(12, 12)
        Me.picNo.Name = "picNo"
        Me.picNo.Size = New System.Drawing.Size(128, 128)
        Me.picNo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picNo.TabIndex = 111
        Me.picNo.TabStop = False
        '
        'picAlert
        '
        Me.picAlert.BackColor = System.Drawing.Color.Transparent
        Me.picAlert.Image = CType(resources.GetObject("picAlert.Image"), System.Drawing.Image)
        Me.picAlert.Location = New System.Drawing.Point(12, 12)
        Me.picAlert.Name = "picAlert"
        Me.picAlert.Size = New System.Drawing.Size(128, 128)
        Me.picAlert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAlert.TabIndex = 112
        Me.picAlert.TabStop = False
        '
        'picInfo
        '
        Me.picInfo.BackColor = System.Drawing.Color.Transparent
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(12, 12)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(128, 128)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInfo.TabIndex = 113
        Me.picInfo.TabStop = False
        '
        'lblMessaggio
        '
        Me.lblMessaggio.BackColor = System.Drawing.Color.MintCream
        Me.lblMessaggio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMessaggio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessaggio.ForeColor = System.Drawing.Color.Black
        Me.lblMessaggio.Image = CType(resources.GetObject("lblMessaggio.Image"), System.Drawing.Image)
        Me.lblMessaggio.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMessaggio.Location = New System.Drawing.Point(146, 79)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(419, 61)
        Me.lblMessaggio.TabIndex = 108
        Me.lblMessaggio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerMsg
        '
        Me.TimerMsg.Interval = 3000
        '
        'frmMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 151)
        Me.Controls.Add(Me.PanelMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMessage"
        CType(Me.PanelMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMessage.ResumeLayout(False)
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAlert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelMessage As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Private WithEvents lblMessaggio As System.Windows.Forms.Label
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TimerMsg As System.Windows.Forms.Timer
    Friend WithEvents picNo As System.Windows.Forms.PictureBox
    Friend WithEvents picAlert As System.Windows.Forms.PictureBox
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
End Class
