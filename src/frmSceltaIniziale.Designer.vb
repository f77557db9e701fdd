<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSceltaIniziale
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaIniziale))
        Me.PanelSceltaIniziale = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnApri = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNuovo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.MenuStripFileRecenti = New System.Windows.Forms.MenuStrip()
        Me.FileRecentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRecente1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRecente2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRecente3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRecente4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectLanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItaliano = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmInglese = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPolacco = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTedesco = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PanelSceltaIniziale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSceltaIniziale.SuspendLayout()
        Me.MenuStripFileRecenti.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelSceltaIniziale
        '
        Me.PanelSceltaIniziale.AutoScroll = True
        Me.PanelSceltaIniziale.AutoSize = True
        Me.PanelSceltaIniziale.Controls.Add(Me.lblTitolo)
        Me.PanelSceltaIniziale.Controls.Add(Me.btnEsci)
        Me.PanelSceltaIniziale.Controls.Add(Me.btnApri)
        Me.PanelSceltaIniziale.Controls.Add(Me.btnNuovo)
        Me.PanelSceltaIniziale.Controls.Add(Me.MenuStripFileRecenti)
        Me.PanelSceltaIniziale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSceltaIniziale.Location = New System.Drawing.Point(0, 0)
        Me.PanelSceltaIniziale.Name = "PanelSceltaIniziale"
        Me.PanelSceltaIniziale.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridItem
        Me.PanelSceltaIniziale.Size = New System.Drawing.Size(549, 228)
        Me.PanelSceltaIniziale.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblTitolo.Location = New System.Drawing.Point(305, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(232, 19)
        Me.lblTitolo.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.TabIndex = 4
        Me.lblTitolo.Values.Text = "Scegliere una delle seguenti opzioni :"
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Location = New System.Drawing.Point(366, 51)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(171, 156)
        Me.btnEsci.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnEsci.TabIndex = 2
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "Esci [ E ]"
        '
        'btnApri
        '
        Me.btnApri.Location = New System.Drawing.Point(189, 51)
        Me.btnApri.Name = "btnApri"
        Me.btnApri.Size = New System.Drawing.Size(171, 156)
        Me.btnApri.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnApri.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnApri.TabIndex = 1
        Me.btnApri.Values.Image = CType(resources.GetObject("btnApri.Values.Image"), System.Drawing.Image)
        Me.btnApri.Values.Text = "Apri Progetto [ A ]"
        '
        'btnNuovo
        '
        Me.btnNuovo.Location = New System.Drawing.Point(12, 51)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(171, 156)
        Me.btnNuovo.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnNuovo.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnNuovo.TabIndex = 0
        Me.btnNuovo.Values.Image = CType(resources.GetObject("btnNuovo.Values.Image"), System.Drawing.Image)
        Me.btnNuovo.Values.Text = "Nuovo Progetto [ N ]"
        '
        'MenuStripFileRecenti
        '
        Me.MenuStripFileRecenti.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStripFileRecenti.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStripFileRecenti.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuStripFileRecenti.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileRecentiToolStripMenuItem, Me.SelectLanguageToolStripMenuItem})
        Me.MenuStripFileRecenti.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripFileRecenti.Name = "MenuStripFileRecenti"
        Me.MenuStripFileRecenti.Size = New System.Drawing.Size(348, 40)
        Me.MenuStripFileRecenti.TabIndex = 3
        Me.MenuStripFileRecenti.Text = "MenuStrip1"
        '
        'FileRecentiToolStripMenuItem
        '
        Me.FileRecentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRecente1, Me.tsmRecente2, Me.tsmRecente3, Me.tsmRecente4})
        Me.FileRecentiToolStripMenuItem.Image = CType(resources.GetObject("FileRecentiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileRecentiToolStripMenuItem.Name = "FileRecentiToolStripMenuItem"
        Me.FileRecentiToolStripMenuItem.Size = New System.Drawing.Size(111, 36)
        Me.FileRecentiToolStripMenuItem.Text = "&File Recenti"
        '
        'tsmRecente1
        '
        Me.tsmRecente1.Image = CType(resources.GetObject("tsmRecente1.Image"), System.Drawing.Image)
        Me.tsmRecente1.Name = "tsmRecente1"
        Me.tsmRecente1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmRecente1.Size = New System.Drawing.Size(168, 38)
        Me.tsmRecente1.Text = "x"
        '
        'tsmRecente2
        '
        Me.tsmRecente2.Image = CType(resources.GetObject("tsmRecente2.Image"), System.Drawing.Image)
        Me.tsmRecente2.Name = "tsmRecente2"
        Me.tsmRecente2.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmRecente2.Size = New System.Drawing.Size(168, 38)
        Me.tsmRecente2.Text = "x"
        '
        'tsmRecente3
        '
        Me.tsmRecente3.Image = CType(resources.GetObject("tsmRecente3.Image"), System.Drawing.Image)
        Me.tsmRecente3.Name = "tsmRecente3"
        Me.tsmRecente3.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.tsmRecente3.Size = New System.Drawing.Size(168, 38)
        Me.tsmRecente3.Text = "x"
        '
        'tsmRecente4
        '
        Me.tsmRecente4.Image = CType(resources.GetObject("tsmRecente4.Image"), System.Drawing.Image)
        Me.tsmRecente4.Name = "tsmRecente4"
        Me.tsmRecente4.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.tsmRecente4.Size = New System.Drawing.Size(168, 38)
        Me.tsmRecente4.Text = "x"
        '
        'SelectLanguageToolStripMenuItem
        '
        Me.SelectLanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItaliano, Me.tsmInglese, Me.tsmPolacco, Me.tsmTedesco})
        Me.SelectLanguageToolStripMenuItem.Image = CType(resources.GetObject("SelectLanguageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectLanguageToolStripMenuItem.Name = "SelectLanguageToolStripMenuItem"
        Me.SelectLanguageToolStripMenuItem.Size = New System.Drawing.Size(137, 36)
        Me.SelectLanguageToolStripMenuItem.Text = "&Select Language"
        '
        'tsmItaliano
        '
        Me.tsmItaliano.Checked = True
        Me.tsmItaliano.CheckOnClick = True
        Me.tsmItaliano.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmItaliano.Image = CType(resources.GetObject("tsmItaliano.Image"), System.Drawing.Image)
        Me.tsmItaliano.Name = "tsmItaliano"
        Me.tsmItaliano.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmItaliano.Size = New System.Drawing.Size(168, 38)
        Me.tsmItaliano.Tag = "0"
        Me.tsmItaliano.Text = "&Italian"
        '
        'tsmInglese
        '
        Me.tsmInglese.CheckOnClick = True
        Me.tsmInglese.Image = CType(resources.GetObject("tsmInglese.Image"), System.Drawing.Image)
        Me.tsmInglese.Name = "tsmInglese"
        Me.tsmInglese.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmInglese.Size = New System.Drawing.Size(168, 38)
        Me.tsmInglese.Tag = "1"
        Me.tsmInglese.Text = "&English"
        '
        'tsmPolacco
        '
        Me.tsmPolacco.CheckOnClick = True
        Me.tsmPolacco.Enabled = False
        Me.tsmPolacco.Image = CType(resources.GetObject("tsmPolacco.Image"), System.Drawing.Image)
        Me.tsmPolacco.Name = "tsmPolacco"
        Me.tsmPolacco.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.tsmPolacco.Size = New System.Drawing.Size(168, 38)
        Me.tsmPolacco.Tag = "2"
        Me.tsmPolacco.Text = "&Polish"
        Me.tsmPolacco.Visible = False
        '
        'tsmTedesco
        '
        Me.tsmTedesco.Enabled = False
        Me.tsmTedesco.Image = CType(resources.GetObject("tsmTedesco.Image"), System.Drawing.Image)
        Me.tsmTedesco.Name = "tsmTedesco"
        Me.tsmTedesco.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmTedesco.Size = New System.Drawing.Size(168, 38)
        Me.tsmTedesco.Tag = "3"
        Me.tsmTedesco.Text = "&German"
        Me.tsmTedesco.Visible = False
        '
        'frmSceltaIniziale
        '
        Me.AcceptButton = Me.btnNuovo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(549, 228)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelSceltaIniziale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStripFileRecenti
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(565, 262)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 100)
        Me.Name = "frmSceltaIniziale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x"
        CType(Me.PanelSceltaIniziale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSceltaIniziale.ResumeLayout(False)
        Me.PanelSceltaIniziale.PerformLayout()
        Me.MenuStripFileRecenti.ResumeLayout(False)
        Me.MenuStripFileRecenti.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelSceltaIniziale As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()
        InitializeComponent()
    End Sub
    Friend WithEvents btnNuovo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnApri As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents MenuStripFileRecenti As System.Windows.Forms.MenuStrip
    Friend WithEvents FileRecentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRecente1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRecente2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRecente3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRecente4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SelectLanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmItaliano As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInglese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPolacco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTedesco As System.Windows.Forms.ToolStripMenuItem
End Class
