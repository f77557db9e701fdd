<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneNetwork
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestioneNetwork))
        Me.PanelGestioneNet = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.TreeNetwork = New System.Windows.Forms.TreeView
        Me.ImageListIcone16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripGestioneNet = New System.Windows.Forms.ToolStrip
        Me.tsbEsci = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbInserisci = New System.Windows.Forms.ToolStripButton
        Me.tsbAggiungi = New System.Windows.Forms.ToolStripButton
        Me.tsbElimina = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbVisualizza = New System.Windows.Forms.ToolStripButton
        Me.tsbRinomina = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSpostaSu = New System.Windows.Forms.ToolStripButton
        Me.tsbSpostaGiu = New System.Windows.Forms.ToolStripButton
        CType(Me.PanelGestioneNet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGestioneNet.SuspendLayout()
        Me.ToolStripGestioneNet.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelGestioneNet
        '
        Me.PanelGestioneNet.Controls.Add(Me.TreeNetwork)
        Me.PanelGestioneNet.Controls.Add(Me.ToolStripGestioneNet)
        Me.PanelGestioneNet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGestioneNet.Location = New System.Drawing.Point(0, 0)
        Me.PanelGestioneNet.Name = "PanelGestioneNet"
        Me.PanelGestioneNet.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelGestioneNet.Size = New System.Drawing.Size(832, 328)
        Me.PanelGestioneNet.TabIndex = 0
        '
        'TreeNetwork
        '
        Me.TreeNetwork.BackColor = System.Drawing.Color.Gainsboro
        Me.TreeNetwork.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeNetwork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeNetwork.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeNetwork.FullRowSelect = True
        Me.TreeNetwork.ImageIndex = 0
        Me.TreeNetwork.ImageList = Me.ImageListIcone16x16
        Me.TreeNetwork.LineColor = System.Drawing.Color.Blue
        Me.TreeNetwork.Location = New System.Drawing.Point(0, 54)
        Me.TreeNetwork.Margin = New System.Windows.Forms.Padding(0)
        Me.TreeNetwork.Name = "TreeNetwork"
        Me.TreeNetwork.SelectedImageIndex = 0
        Me.TreeNetwork.Size = New System.Drawing.Size(832, 274)
        Me.TreeNetwork.TabIndex = 211
        '
        'ImageListIcone16x16
        '
        Me.ImageListIcone16x16.ImageStream = CType(resources.GetObject("ImageListIcone16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListIcone16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListIcone16x16.Images.SetKeyName(0, "Play16.png")
        Me.ImageListIcone16x16.Images.SetKeyName(1, "Ladder16.png")
        Me.ImageListIcone16x16.Images.SetKeyName(2, "Network16a.png")
        '
        'ToolStripGestioneNet
        '
        Me.ToolStripGestioneNet.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripGestioneNet.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripGestioneNet.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripGestioneNet.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEsci, Me.ToolStripSeparator1, Me.tsbInserisci, Me.tsbAggiungi, Me.tsbElimina, Me.ToolStripSeparator2, Me.tsbVisualizza, Me.tsbRinomina, Me.ToolStripSeparator3, Me.tsbSpostaSu, Me.tsbSpostaGiu})
        Me.ToolStripGestioneNet.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripGestioneNet.Name = "ToolStripGestioneNet"
        Me.ToolStripGestioneNet.Size = New System.Drawing.Size(832, 54)
        Me.ToolStripGestioneNet.TabIndex = 1
        '
        'tsbEsci
        '
        Me.tsbEsci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsbEsci.Image = CType(resources.GetObject("tsbEsci.Image"), System.Drawing.Image)
        Me.tsbEsci.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbEsci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEsci.Name = "tsbEsci"
        Me.tsbEsci.Size = New System.Drawing.Size(62, 51)
        Me.tsbEsci.Text = "Esci [ESC]"
        Me.tsbEsci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'tsbInserisci
        '
        Me.tsbInserisci.Image = CType(resources.GetObject("tsbInserisci.Image"), System.Drawing.Image)
        Me.tsbInserisci.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbInserisci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInserisci.Name = "tsbInserisci"
        Me.tsbInserisci.Size = New System.Drawing.Size(76, 51)
        Me.tsbInserisci.Text = "Inserisci [F2]"
        Me.tsbInserisci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbAggiungi
        '
        Me.tsbAggiungi.Image = CType(resources.GetObject("tsbAggiungi.Image"), System.Drawing.Image)
        Me.tsbAggiungi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbAggiungi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAggiungi.Name = "tsbAggiungi"
        Me.tsbAggiungi.Size = New System.Drawing.Size(83, 51)
        Me.tsbAggiungi.Text = "Aggiungi [F3]"
        Me.tsbAggiungi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbElimina
        '
        Me.tsbElimina.Image = CType(resources.GetObject("tsbElimina.Image"), System.Drawing.Image)
        Me.tsbElimina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbElimina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbElimina.Name = "tsbElimina"
        Me.tsbElimina.Size = New System.Drawing.Size(73, 51)
        Me.tsbElimina.Text = "Elimina [F4]"
        Me.tsbElimina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'tsbVisualizza
        '
        Me.tsbVisualizza.Image = CType(resources.GetObject("tsbVisualizza.Image"), System.Drawing.Image)
        Me.tsbVisualizza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbVisualizza.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVisualizza.Name = "tsbVisualizza"
        Me.tsbVisualizza.Size = New System.Drawing.Size(84, 51)
        Me.tsbVisualizza.Text = "Visualizza [F5]"
        Me.tsbVisualizza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbRinomina
        '
        Me.tsbRinomina.Image = CType(resources.GetObject("tsbRinomina.Image"), System.Drawing.Image)
        Me.tsbRinomina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbRinomina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRinomina.Name = "tsbRinomina"
        Me.tsbRinomina.Size = New System.Drawing.Size(85, 51)
        Me.tsbRinomina.Text = "Rinomina [F6]"
        Me.tsbRinomina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'tsbSpostaSu
        '
        Me.tsbSpostaSu.Image = CType(resources.GetObject("tsbSpostaSu.Image"), System.Drawing.Image)
        Me.tsbSpostaSu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbSpostaSu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSpostaSu.Name = "tsbSpostaSu"
        Me.tsbSpostaSu.Size = New System.Drawing.Size(134, 51)
        Me.tsbSpostaSu.Text = "Sposta Network SU [F7]"
        Me.tsbSpostaSu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbSpostaGiu
        '
        Me.tsbSpostaGiu.Image = CType(resources.GetObject("tsbSpostaGiu.Image"), System.Drawing.Image)
        Me.tsbSpostaGiu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbSpostaGiu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSpostaGiu.Name = "tsbSpostaGiu"
        Me.tsbSpostaGiu.Size = New System.Drawing.Size(139, 51)
        Me.tsbSpostaGiu.Text = "Sposta Network GIU [F8]"
        Me.tsbSpostaGiu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmGestioneNetwork
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(832, 328)
        Me.Controls.Add(Me.PanelGestioneNet)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(848, 366)
        Me.Name = "frmGestioneNetwork"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Network"
        CType(Me.PanelGestioneNet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGestioneNet.ResumeLayout(False)
        Me.PanelGestioneNet.PerformLayout()
        Me.ToolStripGestioneNet.ResumeLayout(False)
        Me.ToolStripGestioneNet.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelGestioneNet As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ToolStripGestioneNet As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEsci As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbInserisci As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAggiungi As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbElimina As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVisualizza As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRinomina As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSpostaSu As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSpostaGiu As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImageListIcone16x16 As System.Windows.Forms.ImageList
    Friend WithEvents TreeNetwork As System.Windows.Forms.TreeView
End Class
