<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLink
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLink))
        Me.PanelLink = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblDuePunti5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dudUnirePagine = New ComponentFactory.Krypton.Toolkit.KryptonDomainUpDown()
        Me.cmbDecrementoPagina = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbIncrementoPagina = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbPaginaFinale = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbPaginaIniziale = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblUnirePagine = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDecrementoPagina = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIncrementoPagina = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPaginaFinale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPaginaIniziale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ImageListBackground = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PanelLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLink.SuspendLayout()
        CType(Me.cmbDecrementoPagina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIncrementoPagina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPaginaFinale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPaginaIniziale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelLink
        '
        Me.PanelLink.Controls.Add(Me.lblDuePunti5)
        Me.PanelLink.Controls.Add(Me.lblDuePunti4)
        Me.PanelLink.Controls.Add(Me.lblDuePunti3)
        Me.PanelLink.Controls.Add(Me.lblDuePunti2)
        Me.PanelLink.Controls.Add(Me.lblDuePunti1)
        Me.PanelLink.Controls.Add(Me.dudUnirePagine)
        Me.PanelLink.Controls.Add(Me.cmbDecrementoPagina)
        Me.PanelLink.Controls.Add(Me.cmbIncrementoPagina)
        Me.PanelLink.Controls.Add(Me.cmbPaginaFinale)
        Me.PanelLink.Controls.Add(Me.cmbPaginaIniziale)
        Me.PanelLink.Controls.Add(Me.lblUnirePagine)
        Me.PanelLink.Controls.Add(Me.lblDecrementoPagina)
        Me.PanelLink.Controls.Add(Me.lblIncrementoPagina)
        Me.PanelLink.Controls.Add(Me.lblPaginaFinale)
        Me.PanelLink.Controls.Add(Me.lblPaginaIniziale)
        Me.PanelLink.Controls.Add(Me.lblTitolo)
        Me.PanelLink.Controls.Add(Me.picSfondo)
        Me.PanelLink.Controls.Add(Me.btnAnnulla)
        Me.PanelLink.Controls.Add(Me.btnOK)
        Me.PanelLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLink.Location = New System.Drawing.Point(0, 0)
        Me.PanelLink.Name = "PanelLink"
        Me.PanelLink.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlGroup3
        Me.PanelLink.Size = New System.Drawing.Size(492, 229)
        Me.PanelLink.TabIndex = 0
        '
        'lblDuePunti5
        '
        Me.lblDuePunti5.AutoSize = False
        Me.lblDuePunti5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDuePunti5.Location = New System.Drawing.Point(325, 147)
        Me.lblDuePunti5.Name = "lblDuePunti5"
        Me.lblDuePunti5.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti5.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.TabIndex = 19
        Me.lblDuePunti5.Values.Text = ":"
        '
        'lblDuePunti4
        '
        Me.lblDuePunti4.AutoSize = False
        Me.lblDuePunti4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDuePunti4.Location = New System.Drawing.Point(325, 120)
        Me.lblDuePunti4.Name = "lblDuePunti4"
        Me.lblDuePunti4.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti4.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.TabIndex = 18
        Me.lblDuePunti4.Values.Text = ":"
        '
        'lblDuePunti3
        '
        Me.lblDuePunti3.AutoSize = False
        Me.lblDuePunti3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDuePunti3.Location = New System.Drawing.Point(325, 93)
        Me.lblDuePunti3.Name = "lblDuePunti3"
        Me.lblDuePunti3.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti3.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.TabIndex = 17
        Me.lblDuePunti3.Values.Text = ":"
        '
        'lblDuePunti2
        '
        Me.lblDuePunti2.AutoSize = False
        Me.lblDuePunti2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDuePunti2.Location = New System.Drawing.Point(325, 66)
        Me.lblDuePunti2.Name = "lblDuePunti2"
        Me.lblDuePunti2.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti2.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.TabIndex = 16
        Me.lblDuePunti2.Values.Text = ":"
        '
        'lblDuePunti1
        '
        Me.lblDuePunti1.AutoSize = False
        Me.lblDuePunti1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDuePunti1.Location = New System.Drawing.Point(325, 39)
        Me.lblDuePunti1.Name = "lblDuePunti1"
        Me.lblDuePunti1.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti1.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.TabIndex = 15
        Me.lblDuePunti1.Values.Text = ":"
        '
        'dudUnirePagine
        '
        Me.dudUnirePagine.InterceptArrowKeys = False
        Me.dudUnirePagine.Location = New System.Drawing.Point(357, 146)
        Me.dudUnirePagine.Name = "dudUnirePagine"
        Me.dudUnirePagine.ReadOnly = True
        Me.dudUnirePagine.Size = New System.Drawing.Size(111, 22)
        Me.dudUnirePagine.TabIndex = 12
        Me.dudUnirePagine.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbDecrementoPagina
        '
        Me.cmbDecrementoPagina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDecrementoPagina.DropDownWidth = 194
        Me.cmbDecrementoPagina.Location = New System.Drawing.Point(357, 120)
        Me.cmbDecrementoPagina.Name = "cmbDecrementoPagina"
        Me.cmbDecrementoPagina.Size = New System.Drawing.Size(111, 21)
        Me.cmbDecrementoPagina.TabIndex = 11
        '
        'cmbIncrementoPagina
        '
        Me.cmbIncrementoPagina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncrementoPagina.DropDownWidth = 194
        Me.cmbIncrementoPagina.Location = New System.Drawing.Point(357, 93)
        Me.cmbIncrementoPagina.Name = "cmbIncrementoPagina"
        Me.cmbIncrementoPagina.Size = New System.Drawing.Size(111, 21)
        Me.cmbIncrementoPagina.TabIndex = 10
        '
        'cmbPaginaFinale
        '
        Me.cmbPaginaFinale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaginaFinale.DropDownWidth = 194
        Me.cmbPaginaFinale.Location = New System.Drawing.Point(357, 66)
        Me.cmbPaginaFinale.Name = "cmbPaginaFinale"
        Me.cmbPaginaFinale.Size = New System.Drawing.Size(111, 21)
        Me.cmbPaginaFinale.TabIndex = 9
        '
        'cmbPaginaIniziale
        '
        Me.cmbPaginaIniziale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaginaIniziale.DropDownWidth = 194
        Me.cmbPaginaIniziale.Location = New System.Drawing.Point(357, 39)
        Me.cmbPaginaIniziale.Name = "cmbPaginaIniziale"
        Me.cmbPaginaIniziale.Size = New System.Drawing.Size(111, 21)
        Me.cmbPaginaIniziale.TabIndex = 8
        '
        'lblUnirePagine
        '
        Me.lblUnirePagine.AutoSize = False
        Me.lblUnirePagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblUnirePagine.Location = New System.Drawing.Point(12, 147)
        Me.lblUnirePagine.Name = "lblUnirePagine"
        Me.lblUnirePagine.Size = New System.Drawing.Size(313, 21)
        Me.lblUnirePagine.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblUnirePagine.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUnirePagine.TabIndex = 5
        Me.lblUnirePagine.Values.Text = "Unire la Pagina Iniziale con la Pagina Finale"
        '
        'lblDecrementoPagina
        '
        Me.lblDecrementoPagina.AutoSize = False
        Me.lblDecrementoPagina.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDecrementoPagina.Location = New System.Drawing.Point(149, 120)
        Me.lblDecrementoPagina.Name = "lblDecrementoPagina"
        Me.lblDecrementoPagina.Size = New System.Drawing.Size(176, 21)
        Me.lblDecrementoPagina.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDecrementoPagina.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDecrementoPagina.TabIndex = 4
        Me.lblDecrementoPagina.Values.Text = "Tasto di Decremento Pagina"
        '
        'lblIncrementoPagina
        '
        Me.lblIncrementoPagina.AutoSize = False
        Me.lblIncrementoPagina.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblIncrementoPagina.Location = New System.Drawing.Point(149, 93)
        Me.lblIncrementoPagina.Name = "lblIncrementoPagina"
        Me.lblIncrementoPagina.Size = New System.Drawing.Size(176, 21)
        Me.lblIncrementoPagina.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIncrementoPagina.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIncrementoPagina.TabIndex = 3
        Me.lblIncrementoPagina.Values.Text = "Tasto di Incremento Pagina"
        '
        'lblPaginaFinale
        '
        Me.lblPaginaFinale.AutoSize = False
        Me.lblPaginaFinale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblPaginaFinale.Location = New System.Drawing.Point(149, 66)
        Me.lblPaginaFinale.Name = "lblPaginaFinale"
        Me.lblPaginaFinale.Size = New System.Drawing.Size(176, 21)
        Me.lblPaginaFinale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPaginaFinale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPaginaFinale.TabIndex = 2
        Me.lblPaginaFinale.Values.Text = "Pagina Finale"
        '
        'lblPaginaIniziale
        '
        Me.lblPaginaIniziale.AutoSize = False
        Me.lblPaginaIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblPaginaIniziale.Location = New System.Drawing.Point(149, 39)
        Me.lblPaginaIniziale.Name = "lblPaginaIniziale"
        Me.lblPaginaIniziale.Size = New System.Drawing.Size(176, 21)
        Me.lblPaginaIniziale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPaginaIniziale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPaginaIniziale.TabIndex = 1
        Me.lblPaginaIniziale.Values.Text = "Pagina Iniziale"
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblTitolo.Location = New System.Drawing.Point(149, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(331, 21)
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Values.Text = "Selezionare Pagine e Tasti dove inserire le MAC_PAGE"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Location = New System.Drawing.Point(12, 12)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(126, 122)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 14
        Me.picSfondo.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(374, 174)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 7
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(274, 174)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'ImageListBackground
        '
        Me.ImageListBackground.ImageStream = CType(resources.GetObject("ImageListBackground.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListBackground.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListBackground.Images.SetKeyName(0, "AggiungiLink.png")
        Me.ImageListBackground.Images.SetKeyName(1, "RimuoviLink.png")
        '
        'frmLink
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(492, 229)
        Me.Controls.Add(Me.PanelLink)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLink"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Link"
        CType(Me.PanelLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLink.ResumeLayout(False)
        CType(Me.cmbDecrementoPagina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIncrementoPagina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPaginaFinale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPaginaIniziale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelLink As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblDecrementoPagina As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIncrementoPagina As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPaginaFinale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPaginaIniziale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblUnirePagine As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbDecrementoPagina As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbIncrementoPagina As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbPaginaFinale As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbPaginaIniziale As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents dudUnirePagine As ComponentFactory.Krypton.Toolkit.KryptonDomainUpDown
    Friend WithEvents ImageListBackground As System.Windows.Forms.ImageList
    Friend WithEvents lblDuePunti3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
