Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoTo
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoTo))
        Me.PanelGoTo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblValTotPag = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNumRiga = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBoxCorrente = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblValPagCorrente = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValNomePagCorrente = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumPagCorrente = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNomePagCorrente = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbVai = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblTotPag = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValPagSelezionata = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblNumPagSelezionata = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblVai = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ImageListBackground = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PanelGoTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGoTo.SuspendLayout()
        CType(Me.GroupBoxCorrente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCorrente.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCorrente.Panel.SuspendLayout()
        Me.GroupBoxCorrente.SuspendLayout()
        CType(Me.cmbVai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelGoTo
        '
        Me.PanelGoTo.Controls.Add(Me.lblValTotPag)
        Me.PanelGoTo.Controls.Add(Me.txtNumRiga)
        Me.PanelGoTo.Controls.Add(Me.GroupBoxCorrente)
        Me.PanelGoTo.Controls.Add(Me.cmbVai)
        Me.PanelGoTo.Controls.Add(Me.lblTotPag)
        Me.PanelGoTo.Controls.Add(Me.lblValPagSelezionata)
        Me.PanelGoTo.Controls.Add(Me.lblNumPagSelezionata)
        Me.PanelGoTo.Controls.Add(Me.lblVai)
        Me.PanelGoTo.Controls.Add(Me.picSfondo)
        Me.PanelGoTo.Controls.Add(Me.btnAnnulla)
        Me.PanelGoTo.Controls.Add(Me.btnOK)
        Me.PanelGoTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGoTo.Location = New System.Drawing.Point(0, 0)
        Me.PanelGoTo.Name = "PanelGoTo"
        Me.PanelGoTo.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroupLowProfile
        Me.PanelGoTo.Size = New System.Drawing.Size(475, 234)
        Me.PanelGoTo.TabIndex = 0
        '
        'lblValTotPag
        '
        Me.lblValTotPag.AutoSize = False
        Me.lblValTotPag.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblValTotPag.Location = New System.Drawing.Point(379, 66)
        Me.lblValTotPag.Name = "lblValTotPag"
        Me.lblValTotPag.Size = New System.Drawing.Size(83, 21)
        Me.lblValTotPag.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValTotPag.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValTotPag.TabIndex = 5
        Me.lblValTotPag.Values.Text = "0"
        '
        'txtNumRiga
        '
        Me.txtNumRiga.Location = New System.Drawing.Point(379, 12)
        Me.txtNumRiga.Name = "txtNumRiga"
        Me.txtNumRiga.Size = New System.Drawing.Size(83, 22)
        Me.txtNumRiga.StateCommon.Content.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRiga.TabIndex = 3
        Me.txtNumRiga.Text = "0"
        Me.txtNumRiga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNumRiga.Visible = False
        '
        'GroupBoxCorrente
        '
        Me.GroupBoxCorrente.Location = New System.Drawing.Point(135, 93)
        Me.GroupBoxCorrente.Name = "GroupBoxCorrente"
        '
        'GroupBoxCorrente.Panel
        '
        Me.GroupBoxCorrente.Panel.Controls.Add(Me.lblValPagCorrente)
        Me.GroupBoxCorrente.Panel.Controls.Add(Me.lblValNomePagCorrente)
        Me.GroupBoxCorrente.Panel.Controls.Add(Me.lblNumPagCorrente)
        Me.GroupBoxCorrente.Panel.Controls.Add(Me.lblNomePagCorrente)
        Me.GroupBoxCorrente.Size = New System.Drawing.Size(332, 75)
        Me.GroupBoxCorrente.TabIndex = 5
        Me.GroupBoxCorrente.Text = "Pagina"
        Me.GroupBoxCorrente.Values.Heading = "Pagina"
        Me.GroupBoxCorrente.Values.Image = CType(resources.GetObject("GroupBoxCorrente.Values.Image"), System.Drawing.Image)
        '
        'lblValPagCorrente
        '
        Me.lblValPagCorrente.AutoSize = False
        Me.lblValPagCorrente.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblValPagCorrente.Location = New System.Drawing.Point(228, 28)
        Me.lblValPagCorrente.Name = "lblValPagCorrente"
        Me.lblValPagCorrente.Size = New System.Drawing.Size(97, 21)
        Me.lblValPagCorrente.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValPagCorrente.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValPagCorrente.TabIndex = 4
        Me.lblValPagCorrente.Values.Text = "0"
        '
        'lblValNomePagCorrente
        '
        Me.lblValNomePagCorrente.AutoSize = False
        Me.lblValNomePagCorrente.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblValNomePagCorrente.Location = New System.Drawing.Point(228, 1)
        Me.lblValNomePagCorrente.Name = "lblValNomePagCorrente"
        Me.lblValNomePagCorrente.Size = New System.Drawing.Size(97, 21)
        Me.lblValNomePagCorrente.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValNomePagCorrente.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValNomePagCorrente.TabIndex = 3
        Me.lblValNomePagCorrente.Values.Text = "Pagina 0"
        '
        'lblNumPagCorrente
        '
        Me.lblNumPagCorrente.AutoSize = False
        Me.lblNumPagCorrente.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumPagCorrente.Location = New System.Drawing.Point(3, 28)
        Me.lblNumPagCorrente.Name = "lblNumPagCorrente"
        Me.lblNumPagCorrente.Size = New System.Drawing.Size(243, 21)
        Me.lblNumPagCorrente.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumPagCorrente.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumPagCorrente.TabIndex = 1
        Me.lblNumPagCorrente.Values.Text = "Numero Pagina Corrente :"
        '
        'lblNomePagCorrente
        '
        Me.lblNomePagCorrente.AutoSize = False
        Me.lblNomePagCorrente.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNomePagCorrente.Location = New System.Drawing.Point(3, 1)
        Me.lblNomePagCorrente.Name = "lblNomePagCorrente"
        Me.lblNomePagCorrente.Size = New System.Drawing.Size(243, 21)
        Me.lblNomePagCorrente.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNomePagCorrente.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNomePagCorrente.TabIndex = 0
        Me.lblNomePagCorrente.Values.Text = "Nome Pagina Corrente :"
        '
        'cmbVai
        '
        Me.cmbVai.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVai.DropDownWidth = 194
        Me.cmbVai.Location = New System.Drawing.Point(266, 12)
        Me.cmbVai.Name = "cmbVai"
        Me.cmbVai.Size = New System.Drawing.Size(201, 21)
        Me.cmbVai.TabIndex = 2
        '
        'lblTotPag
        '
        Me.lblTotPag.AutoSize = False
        Me.lblTotPag.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTotPag.Location = New System.Drawing.Point(140, 66)
        Me.lblTotPag.Name = "lblTotPag"
        Me.lblTotPag.Size = New System.Drawing.Size(243, 21)
        Me.lblTotPag.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTotPag.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTotPag.TabIndex = 2
        Me.lblTotPag.Values.Text = "Totale Pagine :"
        '
        'lblValPagSelezionata
        '
        Me.lblValPagSelezionata.AutoSize = False
        Me.lblValPagSelezionata.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblValPagSelezionata.Location = New System.Drawing.Point(379, 39)
        Me.lblValPagSelezionata.Name = "lblValPagSelezionata"
        Me.lblValPagSelezionata.Size = New System.Drawing.Size(83, 21)
        Me.lblValPagSelezionata.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValPagSelezionata.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValPagSelezionata.TabIndex = 4
        Me.lblValPagSelezionata.Values.Text = "0"
        '
        'lblNumPagSelezionata
        '
        Me.lblNumPagSelezionata.AutoSize = False
        Me.lblNumPagSelezionata.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumPagSelezionata.Location = New System.Drawing.Point(140, 39)
        Me.lblNumPagSelezionata.Name = "lblNumPagSelezionata"
        Me.lblNumPagSelezionata.Size = New System.Drawing.Size(243, 21)
        Me.lblNumPagSelezionata.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumPagSelezionata.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumPagSelezionata.TabIndex = 1
        Me.lblNumPagSelezionata.Values.Text = "Numero Pagina Selezionata :"
        '
        'lblVai
        '
        Me.lblVai.AutoSize = False
        Me.lblVai.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblVai.Location = New System.Drawing.Point(12, 12)
        Me.lblVai.Name = "lblVai"
        Me.lblVai.Size = New System.Drawing.Size(253, 21)
        Me.lblVai.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVai.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVai.TabIndex = 0
        Me.lblVai.Values.Text = "Vai al Blocco Funzione...:"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Location = New System.Drawing.Point(3, 39)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(126, 176)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 6
        Me.picSfondo.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(369, 178)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 7
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(269, 178)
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
        Me.ImageListBackground.Images.SetKeyName(0, "Pagine OK 2.png")
        Me.ImageListBackground.Images.SetKeyName(1, "bell-icon.png")
        Me.ImageListBackground.Images.SetKeyName(2, "Network.png")
        Me.ImageListBackground.Images.SetKeyName(3, "VarFB_128x128.png")
        Me.ImageListBackground.Images.SetKeyName(4, "Vai alla Riga.png")
        '
        'frmGoTo
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(475, 234)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelGoTo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoTo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vai"
        CType(Me.PanelGoTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGoTo.ResumeLayout(False)
        Me.PanelGoTo.PerformLayout()
        CType(Me.GroupBoxCorrente.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCorrente.Panel.ResumeLayout(False)
        CType(Me.GroupBoxCorrente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCorrente.ResumeLayout(False)
        CType(Me.cmbVai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelGoTo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents lblVai As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumPagSelezionata As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbVai As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblValPagSelezionata As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ImageListBackground As System.Windows.Forms.ImageList
    Friend WithEvents GroupBoxCorrente As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblValTotPag As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValPagCorrente As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValNomePagCorrente As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTotPag As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumPagCorrente As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNomePagCorrente As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNumRiga As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
