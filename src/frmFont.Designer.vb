<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFont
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFont))
        Me.PanelFont = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblArial32 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblArialBold32 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblStandard = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSfondo = New System.Windows.Forms.PictureBox
        Me.chkArialBold32 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkArial32 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkStandard = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblTitolo = New System.Windows.Forms.Label
        Me.CheckedListBoxFont = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
        CType(Me.PanelFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFont.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFont
        '
        Me.PanelFont.Controls.Add(Me.lblArial32)
        Me.PanelFont.Controls.Add(Me.lblArialBold32)
        Me.PanelFont.Controls.Add(Me.lblStandard)
        Me.PanelFont.Controls.Add(Me.picSfondo)
        Me.PanelFont.Controls.Add(Me.chkArialBold32)
        Me.PanelFont.Controls.Add(Me.chkArial32)
        Me.PanelFont.Controls.Add(Me.chkStandard)
        Me.PanelFont.Controls.Add(Me.btnAnnulla)
        Me.PanelFont.Controls.Add(Me.btnOK)
        Me.PanelFont.Controls.Add(Me.lblTitolo)
        Me.PanelFont.Controls.Add(Me.CheckedListBoxFont)
        Me.PanelFont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFont.Location = New System.Drawing.Point(0, 0)
        Me.PanelFont.Name = "PanelFont"
        Me.PanelFont.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelCustom3
        Me.PanelFont.Size = New System.Drawing.Size(464, 342)
        Me.PanelFont.TabIndex = 0
        '
        'lblArial32
        '
        Me.lblArial32.AutoSize = False
        Me.lblArial32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblArial32.Location = New System.Drawing.Point(47, 69)
        Me.lblArial32.Name = "lblArial32"
        Me.lblArial32.Size = New System.Drawing.Size(192, 25)
        Me.lblArial32.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblArial32.TabIndex = 128
        Me.lblArial32.Values.Text = "Arial - H 32"
        '
        'lblArialBold32
        '
        Me.lblArialBold32.AutoSize = False
        Me.lblArialBold32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblArialBold32.Location = New System.Drawing.Point(47, 94)
        Me.lblArialBold32.Name = "lblArialBold32"
        Me.lblArialBold32.Size = New System.Drawing.Size(192, 25)
        Me.lblArialBold32.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblArialBold32.TabIndex = 127
        Me.lblArialBold32.Values.Text = "Arial Bold - H 32"
        '
        'lblStandard
        '
        Me.lblStandard.AutoSize = False
        Me.lblStandard.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblStandard.Location = New System.Drawing.Point(47, 44)
        Me.lblStandard.Name = "lblStandard"
        Me.lblStandard.Size = New System.Drawing.Size(192, 25)
        Me.lblStandard.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStandard.TabIndex = 126
        Me.lblStandard.Values.Text = "Font Standard"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(294, 55)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(141, 165)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 125
        Me.picSfondo.TabStop = False
        '
        'chkArialBold32
        '
        Me.chkArialBold32.AutoSize = False
        Me.chkArialBold32.Checked = True
        Me.chkArialBold32.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkArialBold32.Enabled = False
        Me.chkArialBold32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkArialBold32.Location = New System.Drawing.Point(21, 94)
        Me.chkArialBold32.Name = "chkArialBold32"
        Me.chkArialBold32.Size = New System.Drawing.Size(20, 25)
        Me.chkArialBold32.TabIndex = 124
        Me.chkArialBold32.Values.Text = ""
        '
        'chkArial32
        '
        Me.chkArial32.AutoSize = False
        Me.chkArial32.Checked = True
        Me.chkArial32.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkArial32.Enabled = False
        Me.chkArial32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkArial32.Location = New System.Drawing.Point(21, 69)
        Me.chkArial32.Name = "chkArial32"
        Me.chkArial32.Size = New System.Drawing.Size(20, 25)
        Me.chkArial32.TabIndex = 123
        Me.chkArial32.Values.Text = ""
        '
        'chkStandard
        '
        Me.chkStandard.AutoSize = False
        Me.chkStandard.Checked = True
        Me.chkStandard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStandard.Enabled = False
        Me.chkStandard.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkStandard.Location = New System.Drawing.Point(21, 44)
        Me.chkStandard.Name = "chkStandard"
        Me.chkStandard.Size = New System.Drawing.Size(20, 25)
        Me.chkStandard.TabIndex = 122
        Me.chkStandard.Values.Text = ""
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(294, 286)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(141, 44)
        Me.btnAnnulla.TabIndex = 121
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(294, 236)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(141, 44)
        Me.btnOK.TabIndex = 120
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "Salva ed Esci"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(12, 9)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(440, 32)
        Me.lblTitolo.TabIndex = 119
        Me.lblTitolo.Text = "Selezione Font"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckedListBoxFont
        '
        Me.CheckedListBoxFont.CheckOnClick = True
        Me.CheckedListBoxFont.Location = New System.Drawing.Point(17, 119)
        Me.CheckedListBoxFont.Name = "CheckedListBoxFont"
        Me.CheckedListBoxFont.ScrollAlwaysVisible = True
        Me.CheckedListBoxFont.Size = New System.Drawing.Size(244, 211)
        Me.CheckedListBoxFont.TabIndex = 0
        '
        'frmFont
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 342)
        Me.Controls.Add(Me.PanelFont)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFont"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selezione Font"
        CType(Me.PanelFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFont.ResumeLayout(False)
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelFont As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents CheckedListBoxFont As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkArialBold32 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkArial32 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkStandard As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents lblStandard As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblArial32 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblArialBold32 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
