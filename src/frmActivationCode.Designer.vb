<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivationCode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivationCode))
        Me.PanelActivation = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnCancella = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtUserID = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CheckButtonNascondi = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.txtPass_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPass_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPass_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtPass_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUserID = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAttiva = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picPass_OK = New System.Windows.Forms.PictureBox()
        Me.picPass_NO = New System.Windows.Forms.PictureBox()
        CType(Me.PanelActivation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelActivation.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPass_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPass_NO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelActivation
        '
        Me.PanelActivation.Controls.Add(Me.btnCancella)
        Me.PanelActivation.Controls.Add(Me.txtUserID)
        Me.PanelActivation.Controls.Add(Me.CheckButtonNascondi)
        Me.PanelActivation.Controls.Add(Me.txtPass_3)
        Me.PanelActivation.Controls.Add(Me.txtPass_2)
        Me.PanelActivation.Controls.Add(Me.txtPass_1)
        Me.PanelActivation.Controls.Add(Me.txtPass_0)
        Me.PanelActivation.Controls.Add(Me.lblPassword)
        Me.PanelActivation.Controls.Add(Me.lblUserID)
        Me.PanelActivation.Controls.Add(Me.lblTitolo)
        Me.PanelActivation.Controls.Add(Me.picSfondo)
        Me.PanelActivation.Controls.Add(Me.btnAnnulla)
        Me.PanelActivation.Controls.Add(Me.btnAttiva)
        Me.PanelActivation.Controls.Add(Me.picPass_OK)
        Me.PanelActivation.Controls.Add(Me.picPass_NO)
        Me.PanelActivation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelActivation.Location = New System.Drawing.Point(0, 0)
        Me.PanelActivation.Name = "PanelActivation"
        Me.PanelActivation.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelCustom1
        Me.PanelActivation.Size = New System.Drawing.Size(516, 141)
        Me.PanelActivation.TabIndex = 0
        '
        'btnCancella
        '
        Me.btnCancella.Location = New System.Drawing.Point(463, 31)
        Me.btnCancella.Name = "btnCancella"
        Me.btnCancella.Size = New System.Drawing.Size(43, 46)
        Me.btnCancella.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancella.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancella.TabIndex = 3
        Me.btnCancella.Values.Image = CType(resources.GetObject("btnCancella.Values.Image"), System.Drawing.Image)
        Me.btnCancella.Values.Text = ""
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(231, 31)
        Me.txtUserID.MaxLength = 30
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(226, 20)
        Me.txtUserID.TabIndex = 2
        Me.txtUserID.Text = "KERNEL"
        Me.txtUserID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckButtonNascondi
        '
        Me.CheckButtonNascondi.Checked = True
        Me.CheckButtonNascondi.Location = New System.Drawing.Point(135, 85)
        Me.CheckButtonNascondi.Name = "CheckButtonNascondi"
        Me.CheckButtonNascondi.Size = New System.Drawing.Size(122, 44)
        Me.CheckButtonNascondi.TabIndex = 11
        Me.CheckButtonNascondi.Values.Text = "Nascondi Caratteri"
        '
        'txtPass_3
        '
        Me.txtPass_3.Location = New System.Drawing.Point(405, 57)
        Me.txtPass_3.MaxLength = 4
        Me.txtPass_3.Name = "txtPass_3"
        Me.txtPass_3.Size = New System.Drawing.Size(52, 20)
        Me.txtPass_3.TabIndex = 8
        Me.txtPass_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPass_2
        '
        Me.txtPass_2.Location = New System.Drawing.Point(347, 57)
        Me.txtPass_2.MaxLength = 4
        Me.txtPass_2.Name = "txtPass_2"
        Me.txtPass_2.Size = New System.Drawing.Size(52, 20)
        Me.txtPass_2.TabIndex = 7
        Me.txtPass_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPass_1
        '
        Me.txtPass_1.Location = New System.Drawing.Point(289, 57)
        Me.txtPass_1.MaxLength = 4
        Me.txtPass_1.Name = "txtPass_1"
        Me.txtPass_1.Size = New System.Drawing.Size(52, 20)
        Me.txtPass_1.TabIndex = 6
        Me.txtPass_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPass_0
        '
        Me.txtPass_0.Location = New System.Drawing.Point(231, 57)
        Me.txtPass_0.MaxLength = 4
        Me.txtPass_0.Name = "txtPass_0"
        Me.txtPass_0.Size = New System.Drawing.Size(52, 20)
        Me.txtPass_0.TabIndex = 5
        Me.txtPass_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = False
        Me.lblPassword.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.GroupBoxCaption
        Me.lblPassword.Location = New System.Drawing.Point(135, 57)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(90, 21)
        Me.lblPassword.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPassword.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPassword.TabIndex = 4
        Me.lblPassword.Values.Text = "Password :"
        '
        'lblUserID
        '
        Me.lblUserID.AutoSize = False
        Me.lblUserID.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.GroupBoxCaption
        Me.lblUserID.Location = New System.Drawing.Point(135, 30)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(90, 21)
        Me.lblUserID.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUserID.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUserID.TabIndex = 1
        Me.lblUserID.Values.Text = "USER ID :"
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblTitolo.Location = New System.Drawing.Point(135, 3)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(322, 21)
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Values.Text = "Inserire il Codice di Attivazione"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(3, 3)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(126, 135)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 9
        Me.picSfondo.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(412, 85)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 10
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnAttiva
        '
        Me.btnAttiva.Location = New System.Drawing.Point(312, 85)
        Me.btnAttiva.Name = "btnAttiva"
        Me.btnAttiva.Size = New System.Drawing.Size(94, 44)
        Me.btnAttiva.TabIndex = 9
        Me.btnAttiva.Values.Image = CType(resources.GetObject("btnAttiva.Values.Image"), System.Drawing.Image)
        Me.btnAttiva.Values.Text = "Attiva"
        '
        'picPass_OK
        '
        Me.picPass_OK.BackColor = System.Drawing.Color.Transparent
        Me.picPass_OK.Image = CType(resources.GetObject("picPass_OK.Image"), System.Drawing.Image)
        Me.picPass_OK.Location = New System.Drawing.Point(263, 85)
        Me.picPass_OK.Name = "picPass_OK"
        Me.picPass_OK.Size = New System.Drawing.Size(43, 44)
        Me.picPass_OK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPass_OK.TabIndex = 19
        Me.picPass_OK.TabStop = False
        Me.picPass_OK.Visible = False
        '
        'picPass_NO
        '
        Me.picPass_NO.BackColor = System.Drawing.Color.Transparent
        Me.picPass_NO.Image = CType(resources.GetObject("picPass_NO.Image"), System.Drawing.Image)
        Me.picPass_NO.Location = New System.Drawing.Point(263, 85)
        Me.picPass_NO.Name = "picPass_NO"
        Me.picPass_NO.Size = New System.Drawing.Size(43, 44)
        Me.picPass_NO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPass_NO.TabIndex = 18
        Me.picPass_NO.TabStop = False
        '
        'frmActivationCode
        '
        Me.AcceptButton = Me.btnAttiva
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(516, 141)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelActivation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActivationCode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Codice di Attivazione"
        CType(Me.PanelActivation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelActivation.ResumeLayout(False)
        Me.PanelActivation.PerformLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPass_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPass_NO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelActivation As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAttiva As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtPass_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUserID As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPass_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPass_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPass_NO As System.Windows.Forms.PictureBox
    Friend WithEvents picPass_OK As System.Windows.Forms.PictureBox
    Friend WithEvents CheckButtonNascondi As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents txtUserID As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnCancella As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
