<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpostazioniNetwork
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpostazioniNetwork))
        Me.PanelNetwork = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblNomeNet = New System.Windows.Forms.Label
        Me.chkReadOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkMascherato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.txtCommento = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtTitolo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCommento = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNome = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSfondo = New System.Windows.Forms.PictureBox
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.PanelNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNetwork.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelNetwork
        '
        Me.PanelNetwork.Controls.Add(Me.lblNomeNet)
        Me.PanelNetwork.Controls.Add(Me.chkReadOnly)
        Me.PanelNetwork.Controls.Add(Me.chkMascherato)
        Me.PanelNetwork.Controls.Add(Me.txtCommento)
        Me.PanelNetwork.Controls.Add(Me.txtTitolo)
        Me.PanelNetwork.Controls.Add(Me.lblCommento)
        Me.PanelNetwork.Controls.Add(Me.lblTitolo)
        Me.PanelNetwork.Controls.Add(Me.lblNome)
        Me.PanelNetwork.Controls.Add(Me.picSfondo)
        Me.PanelNetwork.Controls.Add(Me.btnAnnulla)
        Me.PanelNetwork.Controls.Add(Me.btnOK)
        Me.PanelNetwork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNetwork.Location = New System.Drawing.Point(0, 0)
        Me.PanelNetwork.Name = "PanelNetwork"
        Me.PanelNetwork.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelLowProfile
        Me.PanelNetwork.Size = New System.Drawing.Size(602, 171)
        Me.PanelNetwork.TabIndex = 0
        '
        'lblNomeNet
        '
        Me.lblNomeNet.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblNomeNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNomeNet.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeNet.ForeColor = System.Drawing.Color.Black
        Me.lblNomeNet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNomeNet.Location = New System.Drawing.Point(246, 12)
        Me.lblNomeNet.Name = "lblNomeNet"
        Me.lblNomeNet.Size = New System.Drawing.Size(342, 20)
        Me.lblNomeNet.TabIndex = 23
        Me.lblNomeNet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkReadOnly
        '
        Me.chkReadOnly.AutoSize = False
        Me.chkReadOnly.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkReadOnly.Location = New System.Drawing.Point(193, 135)
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.Size = New System.Drawing.Size(135, 25)
        Me.chkReadOnly.TabIndex = 21
        Me.chkReadOnly.Text = "Sola Lettura"
        Me.chkReadOnly.Values.Text = "Sola Lettura"
        '
        'chkMascherato
        '
        Me.chkMascherato.AutoSize = False
        Me.chkMascherato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkMascherato.Location = New System.Drawing.Point(193, 110)
        Me.chkMascherato.Name = "chkMascherato"
        Me.chkMascherato.Size = New System.Drawing.Size(135, 25)
        Me.chkMascherato.TabIndex = 6
        Me.chkMascherato.Text = "Mascherato"
        Me.chkMascherato.Values.Text = "Mascherato"
        '
        'txtCommento
        '
        Me.txtCommento.Location = New System.Drawing.Point(246, 66)
        Me.txtCommento.MaxLength = 100
        Me.txtCommento.Multiline = True
        Me.txtCommento.Name = "txtCommento"
        Me.txtCommento.Size = New System.Drawing.Size(342, 38)
        Me.txtCommento.TabIndex = 5
        Me.txtCommento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitolo
        '
        Me.txtTitolo.Location = New System.Drawing.Point(246, 40)
        Me.txtTitolo.MaxLength = 20
        Me.txtTitolo.Name = "txtTitolo"
        Me.txtTitolo.Size = New System.Drawing.Size(342, 20)
        Me.txtTitolo.TabIndex = 3
        Me.txtTitolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCommento
        '
        Me.lblCommento.AutoSize = False
        Me.lblCommento.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCommento.Location = New System.Drawing.Point(151, 75)
        Me.lblCommento.Name = "lblCommento"
        Me.lblCommento.Size = New System.Drawing.Size(95, 21)
        Me.lblCommento.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCommento.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento.TabIndex = 4
        Me.lblCommento.Values.Text = "Commento : "
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTitolo.Location = New System.Drawing.Point(151, 39)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(95, 21)
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 2
        Me.lblTitolo.Values.Text = "Titolo : "
        '
        'lblNome
        '
        Me.lblNome.AutoSize = False
        Me.lblNome.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNome.Location = New System.Drawing.Point(151, 12)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(95, 21)
        Me.lblNome.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNome.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNome.TabIndex = 0
        Me.lblNome.Values.Text = "Nome : "
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(3, 3)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(142, 136)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 19
        Me.picSfondo.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(494, 115)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 8
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(394, 115)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmImpostazioniNetwork
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(602, 171)
        Me.Controls.Add(Me.PanelNetwork)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImpostazioniNetwork"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni Network"
        CType(Me.PanelNetwork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNetwork.ResumeLayout(False)
        Me.PanelNetwork.PerformLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelNetwork As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkMascherato As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtCommento As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitolo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNome As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkReadOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents lblNomeNet As System.Windows.Forms.Label
End Class
