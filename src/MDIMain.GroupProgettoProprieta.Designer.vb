Imports ComponentFactory.Krypton.Toolkit
Partial Class MDIMain
    Inherits KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Me.tsmQuestion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHelp, Me.tsmHelp_ETH_GPRS, Me.toolStripSeparator5, Me.tsmTabellaCirillico, Me.tsmTabellaColori, Me.tsmConvertiColore, Me.ToolStripSeparator63, Me.tsmInfo, Me.ToolStripSeparator45, Me.tsmActivationCode})
        Me.tsmQuestion.Name = "tsmQuestion"
        Me.tsmQuestion.Size = New System.Drawing.Size(24, 20)
        Me.tsmQuestion.Text = "&?"
        '
        'tsmHelp
        '
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.tsmHelp.Size = New System.Drawing.Size(356, 22)
        Me.tsmHelp.Text = "&Help"
        '
        'tsmHelp_ETH_GPRS
        '
        Me.tsmHelp_ETH_GPRS.Name = "tsmHelp_ETH_GPRS"
        Me.tsmHelp_ETH_GPRS.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.tsmHelp_ETH_GPRS.Size = New System.Drawing.Size(356, 22)
        Me.tsmHelp_ETH_GPRS.Text = "Help Ethernet / GPRS"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(353, 6)
        '
        'tsmTabellaCirillico
        '
        Me.tsmTabellaCirillico.Name = "tsmTabellaCirillico"
        Me.tsmTabellaCirillico.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.tsmTabellaCirillico.Size = New System.Drawing.Size(356, 22)
        Me.tsmTabellaCirillico.Text = "Tabella corrispondenza : Tastiera - Cirillico"
        '
        'tsmTabellaColori
        '
        Me.tsmTabellaColori.Name = "tsmTabellaColori"
        Me.tsmTabellaColori.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmTabellaColori.Size = New System.Drawing.Size(356, 22)
        Me.tsmTabellaColori.Text = "Tabella Colori"
        '
        'tsmConvertiColore
        '
        Me.tsmConvertiColore.Name = "tsmConvertiColore"
        Me.tsmConvertiColore.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.tsmConvertiColore.Size = New System.Drawing.Size(356, 22)
        Me.tsmConvertiColore.Text = "Converti Colore (da 24 Bit a 16 Bit)"
        '
        'ToolStripSeparator63
        '
        Me.ToolStripSeparator63.Name = "ToolStripSeparator63"
        Me.ToolStripSeparator63.Size = New System.Drawing.Size(353, 6)
        '
        'tsmInfo
        '
        Me.tsmInfo.Name = "tsmInfo"
        Me.tsmInfo.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.tsmInfo.Size = New System.Drawing.Size(356, 22)
        Me.tsmInfo.Text = "&Info"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(353, 6)
        '
        'tsmActivationCode
        '
        Me.tsmActivationCode.Enabled = False
        Me.tsmActivationCode.Name = "tsmActivationCode"
        Me.tsmActivationCode.Size = New System.Drawing.Size(356, 22)
        Me.tsmActivationCode.Text = "&Codice d' Attivazione"
        Me.tsmActivationCode.Visible = False
        '
        'MainToolStripContainer
        '
        Me.MainToolStripContainer.ContentPanel.Controls.Add(Me.MainPanel)
        Me.MainToolStripContainer.ContentPanel.Size = New System.Drawing.Size(1246, 641)
        Me.MainToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainToolStripContainer.Location = New System.Drawing.Point(0, 24)
        Me.MainToolStripContainer.Name = "MainToolStripContainer"
        Me.MainToolStripContainer.Size = New System.Drawing.Size(1246, 691)
        Me.MainToolStripContainer.TabIndex = 1
        Me.MainToolStripContainer.Text = "toolStripContainer1"
        '
        'MainToolStripContainer.TopToolStripPanel
        '
        Me.MainToolStripContainer.TopToolStripPanel.Controls.Add(Me.ToolStripStandard)
        Me.MainToolStripContainer.TopToolStripPanel.Controls.Add(Me.ToolStripModifiche)
        '
        'MainPanel
        '
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.Controls.Add(Me.MainSplitContainerHorizontal)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Padding = New System.Windows.Forms.Padding(5)
        Me.MainPanel.Size = New System.Drawing.Size(1246, 641)
        Me.MainPanel.TabIndex = 0
        '
        'MainSplitContainerHorizontal
        '
        Me.MainSplitContainerHorizontal.ContainerBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.MainSplitContainerHorizontal.Cursor = System.Windows.Forms.Cursors.Default
        Me.MainSplitContainerHorizontal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainerHorizontal.Location = New System.Drawing.Point(5, 5)
        Me.MainSplitContainerHorizontal.Name = "MainSplitContainerHorizontal"
        '
        'MainSplitContainerHorizontal.Panel1
        '
        Me.MainSplitContainerHorizontal.Panel1.Controls.Add(Me.GroupGestioneProgetto)
        Me.MainSplitContainerHorizontal.Panel1MinSize = 200
        '
        'MainSplitContainerHorizontal.Panel2
        '
        Me.MainSplitContainerHorizontal.Panel2.Controls.Add(Me.MainSplitContainerVertical)
        Me.MainSplitContainerHorizontal.Panel2MinSize = 750
        Me.MainSplitContainerHorizontal.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.MainSplitContainerHorizontal.Size = New System.Drawing.Size(1236, 631)
        Me.MainSplitContainerHorizontal.SplitterDistance = 200
        Me.MainSplitContainerHorizontal.SplitterIncrement = 10
        Me.MainSplitContainerHorizontal.TabIndex = 0
        '
        'GroupGestioneProgetto
        '
        Me.GroupGestioneProgetto.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.buttonSpecLeftRight})
        Me.GroupGestioneProgetto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupGestioneProgetto.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupClient
        Me.GroupGestioneProgetto.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupGestioneProgetto.HeaderVisibleSecondary = False
        Me.GroupGestioneProgetto.Location = New System.Drawing.Point(0, 0)
        Me.GroupGestioneProgetto.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupGestioneProgetto.Name = "GroupGestioneProgetto"
        '
        'GroupGestioneProgetto.Panel
        '
        Me.GroupGestioneProgetto.Panel.Controls.Add(Me.SplitContainerGestioneProgetto)
        Me.GroupGestioneProgetto.Panel.Padding = New System.Windows.Forms.Padding(1)
        Me.GroupGestioneProgetto.Size = New System.Drawing.Size(200, 631)
        Me.GroupGestioneProgetto.TabIndex = 0
        Me.GroupGestioneProgetto.ValuesPrimary.Heading = "Gestione Progetto"
        Me.GroupGestioneProgetto.ValuesPrimary.Image = CType(resources.GetObject("GroupGestioneProgetto.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'buttonSpecLeftRight
        '
        Me.buttonSpecLeftRight.ColorMap = System.Drawing.Color.Black
        Me.buttonSpecLeftRight.Image = My.Resources.Resources.Left16
        Me.buttonSpecLeftRight.UniqueName = "F83F8E4720614585F83F8E4720614585"
        '
        'SplitContainerGestioneProgetto
        '
        Me.SplitContainerGestioneProgetto.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerGestioneProgetto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerGestioneProgetto.IsSplitterFixed = True
        Me.SplitContainerGestioneProgetto.Location = New System.Drawing.Point(1, 1)
        Me.SplitContainerGestioneProgetto.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainerGestioneProgetto.Name = "SplitContainerGestioneProgetto"
        Me.SplitContainerGestioneProgetto.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerGestioneProgetto.Panel1
        '
        Me.SplitContainerGestioneProgetto.Panel1.Controls.Add(Me.TreeViewSelezione)
        Me.SplitContainerGestioneProgetto.Panel1MinSize = 200
        '
        'SplitContainerGestioneProgetto.Panel2
        '
        Me.SplitContainerGestioneProgetto.Panel2.Controls.Add(Me.GroupFinestraProprieta)
        Me.SplitContainerGestioneProgetto.Panel2MinSize = 200
        Me.SplitContainerGestioneProgetto.Size = New System.Drawing.Size(196, 602)
        Me.SplitContainerGestioneProgetto.SplitterDistance = 330
        Me.SplitContainerGestioneProgetto.TabIndex = 0
        '
        'TreeViewSelezione
        '
        Me.TreeViewSelezione.BackColor = System.Drawing.SystemColors.Window
        Me.TreeViewSelezione.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewSelezione.ContextMenuStrip = Me.ContextMenuGestPrj
        Me.TreeViewSelezione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewSelezione.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeViewSelezione.FullRowSelect = True
        Me.TreeViewSelezione.ImageIndex = 0
        Me.TreeViewSelezione.ImageList = Me.ImageListIcone16x16
        Me.TreeViewSelezione.LineColor = System.Drawing.Color.Blue
        Me.TreeViewSelezione.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewSelezione.Margin = New System.Windows.Forms.Padding(0)
        Me.TreeViewSelezione.Name = "TreeViewSelezione"
        Me.TreeViewSelezione.SelectedImageIndex = 4
        Me.TreeViewSelezione.Size = New System.Drawing.Size(196, 330)
        Me.TreeViewSelezione.TabIndex = 210
        '
        'ContextMenuGestPrj
        '
        Me.ContextMenuGestPrj.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuGestPrj.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpzioniPagina, Me.ToolStripSeparator30, Me.tsmiInserisci, Me.ToolStripSeparator61, Me.tsmiAggiungi, Me.tsmiAggiungiX, Me.ToolStripSeparator62, Me.tsmiCancella, Me.tsmiCancellaX})
        Me.ContextMenuGestPrj.Name = "ContextMenuGestPrj"
        Me.ContextMenuGestPrj.Size = New System.Drawing.Size(228, 154)
        '
        'tsmiOpzioniPagina
        '
        Me.tsmiOpzioniPagina.Name = "tsmiOpzioniPagina"
        Me.tsmiOpzioniPagina.Size = New System.Drawing.Size(227, 22)
        Me.tsmiOpzioniPagina.Text = "Opzioni Pagina"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(224, 6)
        '
        'tsmiInserisci
        '
        Me.tsmiInserisci.Name = "tsmiInserisci"
        Me.tsmiInserisci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsmiInserisci.Size = New System.Drawing.Size(227, 22)
        Me.tsmiInserisci.Text = "Inserisci"
        '
        'ToolStripSeparator61
        '
        Me.ToolStripSeparator61.Name = "ToolStripSeparator61"
        Me.ToolStripSeparator61.Size = New System.Drawing.Size(224, 6)
        '
        'tsmiAggiungi
        '
        Me.tsmiAggiungi.Name = "tsmiAggiungi"
        Me.tsmiAggiungi.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmiAggiungi.Size = New System.Drawing.Size(227, 22)
        Me.tsmiAggiungi.Text = "Aggiungi"
        '
        'tsmiAggiungiX
        '
        Me.tsmiAggiungiX.Name = "tsmiAggiungiX"
        Me.tsmiAggiungiX.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.tsmiAggiungiX.Size = New System.Drawing.Size(227, 22)
        Me.tsmiAggiungiX.Text = "Aggiungi X"
        '
        'ToolStripSeparator62
        '
        Me.ToolStripSeparator62.Name = "ToolStripSeparator62"
        Me.ToolStripSeparator62.Size = New System.Drawing.Size(224, 6)
        '
        'tsmiCancella
        '
        Me.tsmiCancella.Name = "tsmiCancella"
        Me.tsmiCancella.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.tsmiCancella.Size = New System.Drawing.Size(227, 22)
        Me.tsmiCancella.Text = "Cancella"
        '
        'tsmiCancellaX
        '
        Me.tsmiCancellaX.Name = "tsmiCancellaX"
        Me.tsmiCancellaX.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.tsmiCancellaX.Size = New System.Drawing.Size(227, 22)
        Me.tsmiCancellaX.Text = "Cancella X"
        '
        'ImageListIcone16x16
        '
        Me.ImageListIcone16x16.ImageStream = CType(resources.GetObject("ImageListIcone16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListIcone16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListIcone16x16.Images.SetKeyName(0, "Nuovo16.png")
        Me.ImageListIcone16x16.Images.SetKeyName(1, "Pagine.png")
        Me.ImageListIcone16x16.Images.SetKeyName(2, "Allarmi.png")
        Me.ImageListIcone16x16.Images.SetKeyName(3, "ListaIstruzioni16.png")
        Me.ImageListIcone16x16.Images.SetKeyName(4, "Play16.png")
        Me.ImageListIcone16x16.Images.SetKeyName(5, "Ladder.png")
        Me.ImageListIcone16x16.Images.SetKeyName(6, "Led.png")
        Me.ImageListIcone16x16.Images.SetKeyName(7, "M.png")
        Me.ImageListIcone16x16.Images.SetKeyName(8, "Network16a.png")
        Me.ImageListIcone16x16.Images.SetKeyName(9, "FunctionBlock.png")
        Me.ImageListIcone16x16.Images.SetKeyName(10, "ApriFB16.png")
        Me.ImageListIcone16x16.Images.SetKeyName(11, "Connect16.png")
        Me.ImageListIcone16x16.Images.SetKeyName(12, "Disconnect16.png")
        '
        'GroupFinestraProprieta
        '
        Me.GroupFinestraProprieta.AllowButtonSpecToolTips = True
        Me.GroupFinestraProprieta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupFinestraProprieta.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupClient
        Me.GroupFinestraProprieta.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupFinestraProprieta.HeaderVisibleSecondary = False
        Me.GroupFinestraProprieta.Location = New System.Drawing.Point(0, 0)
        Me.GroupFinestraProprieta.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupFinestraProprieta.Name = "GroupFinestraProprieta"
        '
        'GroupFinestraProprieta.Panel
        '
        Me.GroupFinestraProprieta.Panel.Controls.Add(Me.PanelSelect)
        Me.GroupFinestraProprieta.Panel.Controls.Add(Me.PanelLadder)
        Me.GroupFinestraProprieta.Panel.Controls.Add(Me.PanelText)
        Me.GroupFinestraProprieta.Panel.Controls.Add(Me.PanelGraph)
        Me.GroupFinestraProprieta.Size = New System.Drawing.Size(196, 267)
        Me.GroupFinestraProprieta.TabIndex = 0
        Me.GroupFinestraProprieta.ValuesPrimary.Heading = "Finestra Proprietà"
        Me.GroupFinestraProprieta.ValuesPrimary.Image = CType(resources.GetObject("GroupFinestraProprieta.ValuesPrimary.Image"), System.Drawing.Image)
        Me.GroupFinestraProprieta.ValuesSecondary.Heading = ""
        '
        'PanelSelect
        '
        Me.PanelSelect.Controls.Add(Me.cmbListaOggettiGraph)
        Me.PanelSelect.Controls.Add(Me.lblSelect)
        Me.PanelSelect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSelect.Location = New System.Drawing.Point(0, 0)
        Me.PanelSelect.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelSelect.Name = "PanelSelect"
        Me.PanelSelect.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelSelect.Size = New System.Drawing.Size(194, 244)
        Me.PanelSelect.StateCommon.Image = CType(resources.GetObject("PanelSelect.StateCommon.Image"), System.Drawing.Image)
        Me.PanelSelect.StateCommon.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.PanelSelect.TabIndex = 2
        '
        'cmbListaOggettiGraph
        '
        Me.cmbListaOggettiGraph.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmbListaOggettiGraph.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListaOggettiGraph.DropDownWidth = 194
        Me.cmbListaOggettiGraph.Location = New System.Drawing.Point(0, 29)
        Me.cmbListaOggettiGraph.Name = "cmbListaOggettiGraph"
        Me.cmbListaOggettiGraph.Size = New System.Drawing.Size(194, 21)
        Me.cmbListaOggettiGraph.TabIndex = 1
        Me.cmbListaOggettiGraph.Visible = False
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = False
        Me.lblSelect.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSelect.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblSelect.Location = New System.Drawing.Point(0, 0)
        Me.lblSelect.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(194, 29)
        Me.lblSelect.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSelect.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSelect.TabIndex = 0
        Me.lblSelect.Values.Text = ""
        '
        'PanelLadder
        '
        Me.PanelLadder.Controls.Add(Me.rtbProprietaComp)
        Me.PanelLadder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLadder.Location = New System.Drawing.Point(0, 0)
        Me.PanelLadder.Name = "PanelLadder"
        Me.PanelLadder.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupClient
        Me.PanelLadder.Size = New System.Drawing.Size(194, 244)
        Me.PanelLadder.StateCommon.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.PanelLadder.TabIndex = 3
        '
        'rtbProprietaComp
        '
        Me.rtbProprietaComp.BackColor = System.Drawing.Color.Gainsboro
        Me.rtbProprietaComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbProprietaComp.Cursor = System.Windows.Forms.Cursors.No
        Me.rtbProprietaComp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbProprietaComp.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbProprietaComp.Location = New System.Drawing.Point(0, 0)
        Me.rtbProprietaComp.Name = "rtbProprietaComp"
        Me.rtbProprietaComp.Size = New System.Drawing.Size(194, 244)
        Me.rtbProprietaComp.TabIndex = 1
        Me.rtbProprietaComp.TabStop = False
        Me.rtbProprietaComp.Text = ""
        '
        'PanelText
        '
        Me.PanelText.Controls.Add(Me.cmbColonna)
        Me.PanelText.Controls.Add(Me.lblColonna)
        Me.PanelText.Controls.Add(Me.lblRiga)
        Me.PanelText.Controls.Add(Me.cmbRiga)
        Me.PanelText.Controls.Add(Me.picHelpVar)
        Me.PanelText.Controls.Add(Me.lblVarSelezionata)
        Me.PanelText.Controls.Add(Me.lblDimensione)
        Me.PanelText.Controls.Add(Me.lblTipo)
        Me.PanelText.Controls.Add(Me.lblSimbolico)
        Me.PanelText.Controls.Add(Me.lblIndirizzo)
        Me.PanelText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelText.Location = New System.Drawing.Point(0, 0)
        Me.PanelText.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelText.Name = "PanelText"
        Me.PanelText.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupClient
        Me.PanelText.Size = New System.Drawing.Size(194, 244)
        Me.PanelText.TabIndex = 0
        '
        'cmbColonna
        '
        Me.cmbColonna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColonna.DropDownWidth = 194
        Me.cmbColonna.Location = New System.Drawing.Point(88, 38)
        Me.cmbColonna.Name = "cmbColonna"
        Me.cmbColonna.Size = New System.Drawing.Size(53, 21)
        Me.cmbColonna.TabIndex = 8
        '
        'lblColonna
        '
        Me.lblColonna.AutoSize = False
        Me.lblColonna.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblColonna.Location = New System.Drawing.Point(31, 38)
        Me.lblColonna.Name = "lblColonna"
        Me.lblColonna.Size = New System.Drawing.Size(51, 21)
        Me.lblColonna.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblColonna.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColonna.TabIndex = 0
        Me.lblColonna.Values.Text = "Col :"
        '
        'lblRiga
        '
        Me.lblRiga.AutoSize = False
        Me.lblRiga.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblRiga.Location = New System.Drawing.Point(31, 11)
        Me.lblRiga.Name = "lblRiga"
        Me.lblRiga.Size = New System.Drawing.Size(51, 21)
        Me.lblRiga.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblRiga.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRiga.TabIndex = 6
        Me.lblRiga.Values.Text = "Row :"
        '
        'cmbRiga
        '
        Me.cmbRiga.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRiga.DropDownWidth = 194
        Me.cmbRiga.Location = New System.Drawing.Point(88, 11)
        Me.cmbRiga.Name = "cmbRiga"
        Me.cmbRiga.Size = New System.Drawing.Size(53, 21)
        Me.cmbRiga.TabIndex = 7
        '
        'picHelpVar
        '
        Me.picHelpVar.BackColor = System.Drawing.Color.Transparent
        Me.picHelpVar.BackgroundImage = CType(resources.GetObject("picHelpVar.BackgroundImage"), System.Drawing.Image)
        Me.picHelpVar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picHelpVar.Location = New System.Drawing.Point(1, 1)
        Me.picHelpVar.Name = "picHelpVar"
        Me.picHelpVar.Size = New System.Drawing.Size(24, 21)
        Me.picHelpVar.TabIndex = 203
        Me.picHelpVar.TabStop = False
        '
        'lblVarSelezionata
        '
        Me.lblVarSelezionata.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblVarSelezionata.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblVarSelezionata.Location = New System.Drawing.Point(0, 146)
        Me.lblVarSelezionata.Name = "lblVarSelezionata"
        Me.lblVarSelezionata.Size = New System.Drawing.Size(194, 18)
        Me.lblVarSelezionata.StateCommon.ShortText.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarSelezionata.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVarSelezionata.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVarSelezionata.TabIndex = 2
        Me.lblVarSelezionata.Values.Text = "Nome Variabile : VAR_000"
        '
        'lblDimensione
        '
        Me.lblDimensione.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDimensione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDimensione.Location = New System.Drawing.Point(0, 164)
        Me.lblDimensione.Name = "lblDimensione"
        Me.lblDimensione.Size = New System.Drawing.Size(194, 20)
        Me.lblDimensione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimensione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimensione.TabIndex = 3
        Me.lblDimensione.Values.Text = "Dimensione"
        '
        'lblTipo
        '
        Me.lblTipo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTipo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTipo.Location = New System.Drawing.Point(0, 184)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(194, 20)
        Me.lblTipo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTipo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTipo.TabIndex = 5
        Me.lblTipo.Values.Text = "Tipo"
        '
        'lblSimbolico
        '
        Me.lblSimbolico.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSimbolico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSimbolico.Location = New System.Drawing.Point(0, 204)
        Me.lblSimbolico.Name = "lblSimbolico"
        Me.lblSimbolico.Size = New System.Drawing.Size(194, 20)
        Me.lblSimbolico.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico.TabIndex = 4
        Me.lblSimbolico.Values.Text = "Simbolico"
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblIndirizzo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndirizzo.Location = New System.Drawing.Point(0, 224)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(194, 20)
        Me.lblIndirizzo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo.TabIndex = 1
        Me.lblIndirizzo.Values.Text = "Indirizzo"
        '
        'PanelGraph
        '
        Me.PanelGraph.Controls.Add(Me.lblSpessore)
        Me.PanelGraph.Controls.Add(Me.btnSpessore)
        Me.PanelGraph.Controls.Add(Me.btnAltezzaG)
        Me.PanelGraph.Controls.Add(Me.btnLarghezzaG)
        Me.PanelGraph.Controls.Add(Me.btnAltoG)
        Me.PanelGraph.Controls.Add(Me.btnSinistraG)
        Me.PanelGraph.Controls.Add(Me.lblBox)
        Me.PanelGraph.Controls.Add(Me.lblSfondo)
        Me.PanelGraph.Controls.Add(Me.lblBoxColor)
        Me.PanelGraph.Controls.Add(Me.lblColore)
        Me.PanelGraph.Controls.Add(Me.lblPosizione)
        Me.PanelGraph.Controls.Add(Me.lblSfondoColor)
        Me.PanelGraph.Controls.Add(Me.lblColoreColor)
        Me.PanelGraph.Controls.Add(Me.lblAltezzaG)
        Me.PanelGraph.Controls.Add(Me.lblLarghezzaG)
        Me.PanelGraph.Controls.Add(Me.lblAltoG)
        Me.PanelGraph.Controls.Add(Me.lblSinistraG)
        Me.PanelGraph.Controls.Add(Me.cmbOggettoSelezionato)
        Me.PanelGraph.Controls.Add(Me.lblOggetto)
        Me.PanelGraph.Controls.Add(Me.chkInvertiColori)
        Me.PanelGraph.Controls.Add(Me.picBoxSpicchi)
        Me.PanelGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGraph.Location = New System.Drawing.Point(0, 0)
        Me.PanelGraph.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelGraph.Name = "PanelGraph"
        Me.PanelGraph.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupClient
        Me.PanelGraph.Size = New System.Drawing.Size(194, 244)
        Me.PanelGraph.TabIndex = 1
        '
        'lblSpessore
        '
        Me.lblSpessore.AutoSize = False
        Me.lblSpessore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSpessore.Location = New System.Drawing.Point(4, 156)
        Me.lblSpessore.Name = "lblSpessore"
        Me.lblSpessore.Size = New System.Drawing.Size(81, 21)
        Me.lblSpessore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSpessore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSpessore.TabIndex = 234
        Me.lblSpessore.Values.Text = "Spessore :"
        '
        'btnSpessore
        '
        Me.btnSpessore.Location = New System.Drawing.Point(85, 156)
        Me.btnSpessore.Name = "btnSpessore"
        Me.btnSpessore.Size = New System.Drawing.Size(40, 21)
        Me.btnSpessore.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpessore.TabIndex = 233
        Me.btnSpessore.Values.Text = "0"
        '
        'btnAltezzaG
        '
        Me.btnAltezzaG.Location = New System.Drawing.Point(85, 135)
        Me.btnAltezzaG.Name = "btnAltezzaG"
        Me.btnAltezzaG.Size = New System.Drawing.Size(40, 21)
        Me.btnAltezzaG.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAltezzaG.TabIndex = 232
        Me.btnAltezzaG.Values.Text = "0"
        '
        'btnLarghezzaG
        '
        Me.btnLarghezzaG.Location = New System.Drawing.Point(85, 114)
        Me.btnLarghezzaG.Name = "btnLarghezzaG"
        Me.btnLarghezzaG.Size = New System.Drawing.Size(40, 21)
        Me.btnLarghezzaG.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLarghezzaG.TabIndex = 231
        Me.btnLarghezzaG.Values.Text = "0"
        '
        'btnAltoG
        '
        Me.btnAltoG.Location = New System.Drawing.Point(85, 93)
        Me.btnAltoG.Name = "btnAltoG"
        Me.btnAltoG.Size = New System.Drawing.Size(40, 21)
        Me.btnAltoG.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAltoG.TabIndex = 230
        Me.btnAltoG.Values.Text = "0"
        '
        'btnSinistraG
        '
        Me.btnSinistraG.Location = New System.Drawing.Point(85, 72)
        Me.btnSinistraG.Name = "btnSinistraG"
        Me.btnSinistraG.Size = New System.Drawing.Size(40, 21)
        Me.btnSinistraG.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSinistraG.TabIndex = 229
        Me.btnSinistraG.Values.Text = "0"
        '
        'lblBox
        '
        Me.lblBox.BackColor = System.Drawing.SystemColors.Control
        Me.lblBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBox.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBox.Location = New System.Drawing.Point(133, 144)
        Me.lblBox.Name = "lblBox"
        Me.lblBox.Size = New System.Drawing.Size(58, 18)
        Me.lblBox.TabIndex = 228
        Me.lblBox.Text = "Box"
        Me.lblBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSfondo
        '
        Me.lblSfondo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSfondo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSfondo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSfondo.Location = New System.Drawing.Point(133, 100)
        Me.lblSfondo.Name = "lblSfondo"
        Me.lblSfondo.Size = New System.Drawing.Size(58, 18)
        Me.lblSfondo.TabIndex = 227
        Me.lblSfondo.Text = "Sfondo"
        Me.lblSfondo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBoxColor
        '
        Me.lblBoxColor.BackColor = System.Drawing.Color.Red
        Me.lblBoxColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBoxColor.Location = New System.Drawing.Point(133, 162)
        Me.lblBoxColor.Name = "lblBoxColor"
        Me.lblBoxColor.Size = New System.Drawing.Size(58, 15)
        Me.lblBoxColor.TabIndex = 17
        '
        'lblColore
        '
        Me.lblColore.BackColor = System.Drawing.SystemColors.Control
        Me.lblColore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColore.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColore.Location = New System.Drawing.Point(133, 53)
        Me.lblColore.Name = "lblColore"
        Me.lblColore.Size = New System.Drawing.Size(58, 18)
        Me.lblColore.TabIndex = 226
        Me.lblColore.Text = "Colore"
        Me.lblColore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPosizione
        '
        Me.lblPosizione.BackColor = System.Drawing.SystemColors.Control
        Me.lblPosizione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPosizione.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosizione.Location = New System.Drawing.Point(9, 53)
        Me.lblPosizione.Name = "lblPosizione"
        Me.lblPosizione.Size = New System.Drawing.Size(118, 18)
        Me.lblPosizione.TabIndex = 225
        Me.lblPosizione.Text = "Posizione"
        Me.lblPosizione.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSfondoColor
        '
        Me.lblSfondoColor.BackColor = System.Drawing.Color.White
        Me.lblSfondoColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSfondoColor.Location = New System.Drawing.Point(133, 118)
        Me.lblSfondoColor.Name = "lblSfondoColor"
        Me.lblSfondoColor.Size = New System.Drawing.Size(58, 15)
        Me.lblSfondoColor.TabIndex = 1
        '
        'lblColoreColor
        '
        Me.lblColoreColor.BackColor = System.Drawing.Color.Black
        Me.lblColoreColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColoreColor.Location = New System.Drawing.Point(133, 71)
        Me.lblColoreColor.Name = "lblColoreColor"
        Me.lblColoreColor.Size = New System.Drawing.Size(58, 15)
        Me.lblColoreColor.TabIndex = 0
        '
        'lblAltezzaG
        '
        Me.lblAltezzaG.AutoSize = False
        Me.lblAltezzaG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAltezzaG.Location = New System.Drawing.Point(4, 135)
        Me.lblAltezzaG.Name = "lblAltezzaG"
        Me.lblAltezzaG.Size = New System.Drawing.Size(81, 21)
        Me.lblAltezzaG.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblAltezzaG.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAltezzaG.TabIndex = 5
        Me.lblAltezzaG.Values.Text = "Altezza :"
        '
        'lblLarghezzaG
        '
        Me.lblLarghezzaG.AutoSize = False
        Me.lblLarghezzaG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLarghezzaG.Location = New System.Drawing.Point(4, 114)
        Me.lblLarghezzaG.Name = "lblLarghezzaG"
        Me.lblLarghezzaG.Size = New System.Drawing.Size(81, 21)
        Me.lblLarghezzaG.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblLarghezzaG.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLarghezzaG.TabIndex = 6
        Me.lblLarghezzaG.Values.Text = "Larghezza :"
        '
        'lblAltoG
        '
        Me.lblAltoG.AutoSize = False
        Me.lblAltoG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAltoG.Location = New System.Drawing.Point(4, 93)
        Me.lblAltoG.Name = "lblAltoG"
        Me.lblAltoG.Size = New System.Drawing.Size(81, 21)
        Me.lblAltoG.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblAltoG.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAltoG.TabIndex = 3
        Me.lblAltoG.Values.Text = "Alto :"
        '
        'lblSinistraG
        '
        Me.lblSinistraG.AutoSize = False
        Me.lblSinistraG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSinistraG.Location = New System.Drawing.Point(4, 72)
        Me.lblSinistraG.Name = "lblSinistraG"
        Me.lblSinistraG.Size = New System.Drawing.Size(81, 21)
        Me.lblSinistraG.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSinistraG.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSinistraG.TabIndex = 2
        Me.lblSinistraG.Values.Text = "Sinistra :"
        '
        'cmbOggettoSelezionato
        '
        Me.cmbOggettoSelezionato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOggettoSelezionato.DropDownWidth = 194
        Me.cmbOggettoSelezionato.Location = New System.Drawing.Point(72, 3)
        Me.cmbOggettoSelezionato.Name = "cmbOggettoSelezionato"
        Me.cmbOggettoSelezionato.Size = New System.Drawing.Size(119, 21)
        Me.cmbOggettoSelezionato.TabIndex = 7
        '
        'lblOggetto
        '
        Me.lblOggetto.AutoSize = False
        Me.lblOggetto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblOggetto.Location = New System.Drawing.Point(4, 3)
        Me.lblOggetto.Name = "lblOggetto"
        Me.lblOggetto.Size = New System.Drawing.Size(68, 21)
        Me.lblOggetto.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblOggetto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblOggetto.TabIndex = 0
        Me.lblOggetto.Values.Text = "Oggetto :"
        '
        'chkInvertiColori
        '
        Me.chkInvertiColori.AutoSize = False
        Me.chkInvertiColori.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkInvertiColori.Location = New System.Drawing.Point(71, 30)
        Me.chkInvertiColori.Name = "chkInvertiColori"
        Me.chkInvertiColori.Size = New System.Drawing.Size(120, 20)
        Me.chkInvertiColori.TabIndex = 9
        Me.chkInvertiColori.Text = "Inverti Colori"
        Me.chkInvertiColori.Values.Text = "Inverti Colori"
        Me.chkInvertiColori.Visible = False
        '
        'picBoxSpicchi
        '
        Me.picBoxSpicchi.BackColor = System.Drawing.Color.Transparent
        Me.picBoxSpicchi.Location = New System.Drawing.Point(131, 93)
        Me.picBoxSpicchi.Margin = New System.Windows.Forms.Padding(0)
        Me.picBoxSpicchi.Name = "picBoxSpicchi"
        Me.picBoxSpicchi.Size = New System.Drawing.Size(60, 60)
        Me.picBoxSpicchi.TabIndex = 224
        Me.picBoxSpicchi.TabStop = False
        Me.picBoxSpicchi.Visible = False
        '
        'MainSplitContainerVertical
        '
        Me.MainSplitContainerVertical.ContainerBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.MainSplitContainerVertical.Cursor = System.Windows.Forms.Cursors.Default
        Me.MainSplitContainerVertical.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainerVertical.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitContainerVertical.Name = "MainSplitContainerVertical"
        Me.MainSplitContainerVertical.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplitContainerVertical.Panel1
        '
        Me.MainSplitContainerVertical.Panel1.Controls.Add(Me.GroupDisplay)
        Me.MainSplitContainerVertical.Panel1MinSize = 100
        '
        'MainSplitContainerVertical.Panel2
        '
        Me.MainSplitContainerVertical.Panel2.Controls.Add(Me.GroupCasellaStrumenti)
        Me.MainSplitContainerVertical.Panel2MinSize = 200
        Me.MainSplitContainerVertical.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.MainSplitContainerVertical.Size = New System.Drawing.Size(1031, 631)
        Me.MainSplitContainerVertical.SplitterDistance = 359
        Me.MainSplitContainerVertical.SplitterIncrement = 10
        Me.MainSplitContainerVertical.TabIndex = 0
        '
        'GroupDisplay
        '
        Me.GroupDisplay.AllowButtonSpecToolTips = True
        Me.GroupDisplay.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnSpecPagine, Me.btnSpecAllarmi, Me.btnSpecPLC, Me.btnSpecFunBlock})
        Me.GroupDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupDisplay.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupClient
        Me.GroupDisplay.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupDisplay.HeaderVisibleSecondary = False
        Me.GroupDisplay.Location = New System.Drawing.Point(0, 0)
        Me.GroupDisplay.Name = "GroupDisplay"
        '
        'GroupDisplay.Panel
        '
        Me.GroupDisplay.Panel.Controls.Add(Me.SplitContainerDisplay)
        Me.GroupDisplay.Panel.Controls.Add(Me.SplitContainerListaIstruzioni)
        Me.GroupDisplay.Panel.Controls.Add(Me.SplitContainerLadder)
        Me.GroupDisplay.Panel.Padding = New System.Windows.Forms.Padding(1)
        Me.GroupDisplay.Size = New System.Drawing.Size(1031, 359)
        Me.GroupDisplay.TabIndex = 0
        Me.GroupDisplay.ValuesPrimary.Heading = "Display"
    End Sub

End Class
