<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLibreriaShape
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLibreriaShape))
        Me.PanelLibreriaShape = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblAnteprima_ON = New System.Windows.Forms.Label()
        Me.rbImgEsistenti = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbImgPersonalizzate = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnCaricaImmagineR = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEstraiImmagineP = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCaricaImmagineP = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblShape = New System.Windows.Forms.Label()
        Me.ListBoxShape = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.lblAnteprima_OFF = New System.Windows.Forms.Label()
        Me.PicAnteprima_OFF = New System.Windows.Forms.PictureBox()
        Me.PicAnteprima_ON = New System.Windows.Forms.PictureBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEstraiImmagineR = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelLibreriaShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLibreriaShape.SuspendLayout()
        CType(Me.PicAnteprima_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAnteprima_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelLibreriaShape
        '
        Me.PanelLibreriaShape.Controls.Add(Me.lblAnteprima_ON)
        Me.PanelLibreriaShape.Controls.Add(Me.rbImgEsistenti)
        Me.PanelLibreriaShape.Controls.Add(Me.rbImgPersonalizzate)
        Me.PanelLibreriaShape.Controls.Add(Me.btnCaricaImmagineR)
        Me.PanelLibreriaShape.Controls.Add(Me.btnEstraiImmagineP)
        Me.PanelLibreriaShape.Controls.Add(Me.btnCaricaImmagineP)
        Me.PanelLibreriaShape.Controls.Add(Me.lblShape)
        Me.PanelLibreriaShape.Controls.Add(Me.ListBoxShape)
        Me.PanelLibreriaShape.Controls.Add(Me.lblAnteprima_OFF)
        Me.PanelLibreriaShape.Controls.Add(Me.PicAnteprima_OFF)
        Me.PanelLibreriaShape.Controls.Add(Me.PicAnteprima_ON)
        Me.PanelLibreriaShape.Controls.Add(Me.btnAnnulla)
        Me.PanelLibreriaShape.Controls.Add(Me.btnOK)
        Me.PanelLibreriaShape.Controls.Add(Me.btnEstraiImmagineR)
        Me.PanelLibreriaShape.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLibreriaShape.Location = New System.Drawing.Point(0, 0)
        Me.PanelLibreriaShape.Name = "PanelLibreriaShape"
        Me.PanelLibreriaShape.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelLibreriaShape.Size = New System.Drawing.Size(487, 522)
        Me.PanelLibreriaShape.TabIndex = 0
        '
        'lblAnteprima_ON
        '
        Me.lblAnteprima_ON.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lblAnteprima_ON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnteprima_ON.Location = New System.Drawing.Point(246, 179)
        Me.lblAnteprima_ON.Name = "lblAnteprima_ON"
        Me.lblAnteprima_ON.Size = New System.Drawing.Size(226, 27)
        Me.lblAnteprima_ON.TabIndex = 106
        Me.lblAnteprima_ON.Text = "Immagine Pulsante Rilasciato"
        Me.lblAnteprima_ON.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbImgEsistenti
        '
        Me.rbImgEsistenti.AutoSize = False
        Me.rbImgEsistenti.Checked = True
        Me.rbImgEsistenti.Images.CheckedNormal = CType(resources.GetObject("rbImgEsistenti.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbImgEsistenti.Images.CheckedPressed = CType(resources.GetObject("rbImgEsistenti.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbImgEsistenti.Images.CheckedTracking = CType(resources.GetObject("rbImgEsistenti.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbImgEsistenti.Images.UncheckedNormal = CType(resources.GetObject("rbImgEsistenti.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbImgEsistenti.Images.UncheckedPressed = CType(resources.GetObject("rbImgEsistenti.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbImgEsistenti.Images.UncheckedTracking = CType(resources.GetObject("rbImgEsistenti.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbImgEsistenti.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbImgEsistenti.Location = New System.Drawing.Point(263, 9)
        Me.rbImgEsistenti.Name = "rbImgEsistenti"
        Me.rbImgEsistenti.Size = New System.Drawing.Size(178, 29)
        Me.rbImgEsistenti.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbImgEsistenti.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbImgEsistenti.TabIndex = 232
        Me.rbImgEsistenti.Tag = "0"
        Me.rbImgEsistenti.Values.Text = "Immagini Esistenti"
        '
        'rbImgPersonalizzate
        '
        Me.rbImgPersonalizzate.AutoSize = False
        Me.rbImgPersonalizzate.Images.CheckedNormal = CType(resources.GetObject("rbImgPersonalizzate.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbImgPersonalizzate.Images.CheckedPressed = CType(resources.GetObject("rbImgPersonalizzate.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbImgPersonalizzate.Images.CheckedTracking = CType(resources.GetObject("rbImgPersonalizzate.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbImgPersonalizzate.Images.UncheckedNormal = CType(resources.GetObject("rbImgPersonalizzate.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbImgPersonalizzate.Images.UncheckedPressed = CType(resources.GetObject("rbImgPersonalizzate.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbImgPersonalizzate.Images.UncheckedTracking = CType(resources.GetObject("rbImgPersonalizzate.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbImgPersonalizzate.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbImgPersonalizzate.Location = New System.Drawing.Point(263, 38)
        Me.rbImgPersonalizzate.Name = "rbImgPersonalizzate"
        Me.rbImgPersonalizzate.Size = New System.Drawing.Size(178, 29)
        Me.rbImgPersonalizzate.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbImgPersonalizzate.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbImgPersonalizzate.TabIndex = 231
        Me.rbImgPersonalizzate.Tag = "1"
        Me.rbImgPersonalizzate.Values.Text = "Immagini Personalizzate"
        '
        'btnCaricaImmagineR
        '
        Me.btnCaricaImmagineR.Location = New System.Drawing.Point(246, 104)
        Me.btnCaricaImmagineR.Name = "btnCaricaImmagineR"
        Me.btnCaricaImmagineR.Size = New System.Drawing.Size(226, 44)
        Me.btnCaricaImmagineR.TabIndex = 228
        Me.btnCaricaImmagineR.Values.Image = CType(resources.GetObject("btnCaricaImmagineR.Values.Image"), System.Drawing.Image)
        Me.btnCaricaImmagineR.Values.Text = "Carica Immagine"
        '
        'btnEstraiImmagineP
        '
        Me.btnEstraiImmagineP.Location = New System.Drawing.Point(14, 420)
        Me.btnEstraiImmagineP.Name = "btnEstraiImmagineP"
        Me.btnEstraiImmagineP.Size = New System.Drawing.Size(226, 44)
        Me.btnEstraiImmagineP.TabIndex = 227
        Me.btnEstraiImmagineP.Values.Image = CType(resources.GetObject("btnEstraiImmagineP.Values.Image"), System.Drawing.Image)
        Me.btnEstraiImmagineP.Values.Text = "Estrai Immagine"
        '
        'btnCaricaImmagineP
        '
        Me.btnCaricaImmagineP.Location = New System.Drawing.Point(14, 104)
        Me.btnCaricaImmagineP.Name = "btnCaricaImmagineP"
        Me.btnCaricaImmagineP.Size = New System.Drawing.Size(226, 44)
        Me.btnCaricaImmagineP.TabIndex = 225
        Me.btnCaricaImmagineP.Values.Image = CType(resources.GetObject("btnCaricaImmagineP.Values.Image"), System.Drawing.Image)
        Me.btnCaricaImmagineP.Values.Text = "Carica Immagine"
        '
        'lblShape
        '
        Me.lblShape.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblShape.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShape.ForeColor = System.Drawing.Color.Black
        Me.lblShape.Image = CType(resources.GetObject("lblShape.Image"), System.Drawing.Image)
        Me.lblShape.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblShape.Location = New System.Drawing.Point(14, 9)
        Me.lblShape.Name = "lblShape"
        Me.lblShape.Size = New System.Drawing.Size(226, 58)
        Me.lblShape.TabIndex = 224
        Me.lblShape.Text = "Scegli la Forma del Pulsante"
        Me.lblShape.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListBoxShape
        '
        Me.ListBoxShape.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ListItem
        Me.ListBoxShape.Location = New System.Drawing.Point(14, 73)
        Me.ListBoxShape.Name = "ListBoxShape"
        Me.ListBoxShape.ScrollAlwaysVisible = True
        Me.ListBoxShape.Size = New System.Drawing.Size(458, 103)
        Me.ListBoxShape.StateCheckedNormal.Item.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ListBoxShape.StateCheckedNormal.Item.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ListBoxShape.StateCheckedPressed.Item.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ListBoxShape.StateCheckedPressed.Item.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ListBoxShape.StateCommon.Item.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ListBoxShape.StateCommon.Item.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ListBoxShape.StateNormal.Item.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ListBoxShape.StateNormal.Item.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ListBoxShape.TabIndex = 223
        '
        'lblAnteprima_OFF
        '
        Me.lblAnteprima_OFF.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lblAnteprima_OFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnteprima_OFF.Location = New System.Drawing.Point(14, 179)
        Me.lblAnteprima_OFF.Name = "lblAnteprima_OFF"
        Me.lblAnteprima_OFF.Size = New System.Drawing.Size(226, 27)
        Me.lblAnteprima_OFF.TabIndex = 222
        Me.lblAnteprima_OFF.Text = "Immagine Pulsante Premuto"
        Me.lblAnteprima_OFF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicAnteprima_OFF
        '
        Me.PicAnteprima_OFF.BackColor = System.Drawing.Color.Gainsboro
        Me.PicAnteprima_OFF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicAnteprima_OFF.Location = New System.Drawing.Point(246, 209)
        Me.PicAnteprima_OFF.Name = "PicAnteprima_OFF"
        Me.PicAnteprima_OFF.Size = New System.Drawing.Size(226, 205)
        Me.PicAnteprima_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicAnteprima_OFF.TabIndex = 221
        Me.PicAnteprima_OFF.TabStop = False
        '
        'PicAnteprima_ON
        '
        Me.PicAnteprima_ON.BackColor = System.Drawing.Color.Gainsboro
        Me.PicAnteprima_ON.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicAnteprima_ON.Location = New System.Drawing.Point(14, 209)
        Me.PicAnteprima_ON.Name = "PicAnteprima_ON"
        Me.PicAnteprima_ON.Size = New System.Drawing.Size(226, 205)
        Me.PicAnteprima_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicAnteprima_ON.TabIndex = 220
        Me.PicAnteprima_ON.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(378, 470)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 6
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(278, 470)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'btnEstraiImmagineR
        '
        Me.btnEstraiImmagineR.Location = New System.Drawing.Point(246, 420)
        Me.btnEstraiImmagineR.Name = "btnEstraiImmagineR"
        Me.btnEstraiImmagineR.Size = New System.Drawing.Size(226, 44)
        Me.btnEstraiImmagineR.TabIndex = 230
        Me.btnEstraiImmagineR.Values.Image = CType(resources.GetObject("btnEstraiImmagineR.Values.Image"), System.Drawing.Image)
        Me.btnEstraiImmagineR.Values.Text = "Estrai Immagine"
        '
        'frmLibreriaShape
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(487, 522)
        Me.Controls.Add(Me.PanelLibreriaShape)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLibreriaShape"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Libreria Shape"
        CType(Me.PanelLibreriaShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLibreriaShape.ResumeLayout(False)
        CType(Me.PicAnteprima_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAnteprima_ON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelLibreriaShape As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PicAnteprima_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents PicAnteprima_ON As System.Windows.Forms.PictureBox
    Friend WithEvents lblAnteprima_OFF As System.Windows.Forms.Label
    Friend WithEvents lblAnteprima_ON As System.Windows.Forms.Label
    Friend WithEvents ListBoxShape As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Private WithEvents lblShape As System.Windows.Forms.Label
    Friend WithEvents btnEstraiImmagineR As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCaricaImmagineR As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEstraiImmagineP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCaricaImmagineP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbImgEsistenti As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbImgPersonalizzate As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
