<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfoProgetto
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfoProgetto))
        Me.PanelInfoProgetto = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txtNote = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAutore = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtVersione = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtProgetto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtStabilimento = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAzienda = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNote = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAutore = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblVersione = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblProgetto = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblStabilimento = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAzienda = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelInfoProgetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInfoProgetto.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelInfoProgetto
        '
        Me.PanelInfoProgetto.Controls.Add(Me.txtNote)
        Me.PanelInfoProgetto.Controls.Add(Me.txtAutore)
        Me.PanelInfoProgetto.Controls.Add(Me.txtVersione)
        Me.PanelInfoProgetto.Controls.Add(Me.txtProgetto)
        Me.PanelInfoProgetto.Controls.Add(Me.txtStabilimento)
        Me.PanelInfoProgetto.Controls.Add(Me.txtAzienda)
        Me.PanelInfoProgetto.Controls.Add(Me.lblNote)
        Me.PanelInfoProgetto.Controls.Add(Me.lblAutore)
        Me.PanelInfoProgetto.Controls.Add(Me.lblVersione)
        Me.PanelInfoProgetto.Controls.Add(Me.lblProgetto)
        Me.PanelInfoProgetto.Controls.Add(Me.lblStabilimento)
        Me.PanelInfoProgetto.Controls.Add(Me.lblAzienda)
        Me.PanelInfoProgetto.Controls.Add(Me.picSfondo)
        Me.PanelInfoProgetto.Controls.Add(Me.btnAnnulla)
        Me.PanelInfoProgetto.Controls.Add(Me.btnOK)
        Me.PanelInfoProgetto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInfoProgetto.Location = New System.Drawing.Point(0, 0)
        Me.PanelInfoProgetto.Name = "PanelInfoProgetto"
        Me.PanelInfoProgetto.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelInfoProgetto.Size = New System.Drawing.Size(562, 242)
        Me.PanelInfoProgetto.TabIndex = 0
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(284, 148)
        Me.txtNote.MaxLength = 25
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(266, 20)
        Me.txtNote.TabIndex = 5
        Me.txtNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAutore
        '
        Me.txtAutore.Location = New System.Drawing.Point(284, 121)
        Me.txtAutore.MaxLength = 25
        Me.txtAutore.Name = "txtAutore"
        Me.txtAutore.Size = New System.Drawing.Size(266, 20)
        Me.txtAutore.TabIndex = 4
        Me.txtAutore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVersione
        '
        Me.txtVersione.Location = New System.Drawing.Point(284, 94)
        Me.txtVersione.MaxLength = 25
        Me.txtVersione.Name = "txtVersione"
        Me.txtVersione.Size = New System.Drawing.Size(266, 20)
        Me.txtVersione.TabIndex = 3
        Me.txtVersione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtProgetto
        '
        Me.txtProgetto.Location = New System.Drawing.Point(284, 67)
        Me.txtProgetto.MaxLength = 25
        Me.txtProgetto.Name = "txtProgetto"
        Me.txtProgetto.Size = New System.Drawing.Size(266, 20)
        Me.txtProgetto.TabIndex = 2
        Me.txtProgetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStabilimento
        '
        Me.txtStabilimento.Location = New System.Drawing.Point(284, 40)
        Me.txtStabilimento.MaxLength = 25
        Me.txtStabilimento.Name = "txtStabilimento"
        Me.txtStabilimento.Size = New System.Drawing.Size(266, 20)
        Me.txtStabilimento.TabIndex = 1
        Me.txtStabilimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAzienda
        '
        Me.txtAzienda.Location = New System.Drawing.Point(284, 13)
        Me.txtAzienda.MaxLength = 25
        Me.txtAzienda.Name = "txtAzienda"
        Me.txtAzienda.Size = New System.Drawing.Size(266, 20)
        Me.txtAzienda.TabIndex = 0
        Me.txtAzienda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNote
        '
        Me.lblNote.AutoSize = False
        Me.lblNote.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNote.Location = New System.Drawing.Point(160, 147)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(118, 21)
        Me.lblNote.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNote.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNote.TabIndex = 13
        Me.lblNote.Values.Text = "Note : "
        '
        'lblAutore
        '
        Me.lblAutore.AutoSize = False
        Me.lblAutore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAutore.Location = New System.Drawing.Point(160, 120)
        Me.lblAutore.Name = "lblAutore"
        Me.lblAutore.Size = New System.Drawing.Size(118, 21)
        Me.lblAutore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAutore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAutore.TabIndex = 12
        Me.lblAutore.Values.Text = "Autore : "
        '
        'lblVersione
        '
        Me.lblVersione.AutoSize = False
        Me.lblVersione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblVersione.Location = New System.Drawing.Point(160, 93)
        Me.lblVersione.Name = "lblVersione"
        Me.lblVersione.Size = New System.Drawing.Size(118, 21)
        Me.lblVersione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblVersione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVersione.TabIndex = 11
        Me.lblVersione.Values.Text = "Versione : "
        '
        'lblProgetto
        '
        Me.lblProgetto.AutoSize = False
        Me.lblProgetto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblProgetto.Location = New System.Drawing.Point(160, 66)
        Me.lblProgetto.Name = "lblProgetto"
        Me.lblProgetto.Size = New System.Drawing.Size(118, 21)
        Me.lblProgetto.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblProgetto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblProgetto.TabIndex = 10
        Me.lblProgetto.Values.Text = "Progetto : "
        '
        'lblStabilimento
        '
        Me.lblStabilimento.AutoSize = False
        Me.lblStabilimento.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblStabilimento.Location = New System.Drawing.Point(160, 39)
        Me.lblStabilimento.Name = "lblStabilimento"
        Me.lblStabilimento.Size = New System.Drawing.Size(118, 21)
        Me.lblStabilimento.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblStabilimento.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStabilimento.TabIndex = 9
        Me.lblStabilimento.Values.Text = "Stabilimento : "
        '
        'lblAzienda
        '
        Me.lblAzienda.AutoSize = False
        Me.lblAzienda.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAzienda.Location = New System.Drawing.Point(160, 12)
        Me.lblAzienda.Name = "lblAzienda"
        Me.lblAzienda.Size = New System.Drawing.Size(118, 21)
        Me.lblAzienda.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAzienda.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAzienda.TabIndex = 8
        Me.lblAzienda.Values.Text = "Azienda : "
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(12, 13)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(142, 155)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 8
        Me.picSfondo.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(456, 186)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 7
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(356, 186)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmInfoProgetto
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(562, 242)
        Me.Controls.Add(Me.PanelInfoProgetto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfoProgetto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Info Progetto"
        CType(Me.PanelInfoProgetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInfoProgetto.ResumeLayout(False)
        Me.PanelInfoProgetto.PerformLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelInfoProgetto As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblNote As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAutore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVersione As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblProgetto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblStabilimento As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAzienda As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAzienda As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNote As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtAutore As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtVersione As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtProgetto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtStabilimento As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
