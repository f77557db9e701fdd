Partial Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Dim KryptonDataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim KryptonDataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle

        ColHeaderMacroR.Width = 80


        ColHeaderMacRVal0.Text = "Par.0 R"
        ColHeaderMacRVal0.TextAlign = HorizontalAlignment.Center
        ColHeaderMacRVal1.Text = "Par.1 R"
        ColHeaderMacRVal1.TextAlign = HorizontalAlignment.Center

        ColHeaderLed.Text = "LED"
        ColHeaderLed.TextAlign = HorizontalAlignment.Center
        ColHeaderLed.Width = 50

        Me.SplitContainerPLC.Cursor = Cursors.Default
        Me.SplitContainerPLC.Dock = DockStyle.Fill
        Me.SplitContainerPLC.IsSplitterFixed = True
        Me.SplitContainerPLC.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerPLC.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainerPLC.Name = "SplitContainerPLC"
        Me.SplitContainerPLC.Panel1.Controls.Add(Me.rtbNumRigheSmall)
        Me.SplitContainerPLC.Panel2.Controls.Add(Me.rtbListaIstruzioniSmall)
        Me.SplitContainerPLC.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.SplitContainerPLC.Size = New System.Drawing.Size(377, 326)
        Me.SplitContainerPLC.TabIndex = 177
        '
        'rtbNumRigheSmall
        '
        Me.rtbNumRigheSmall.BackColor = System.Drawing.Color.Silver
        Me.rtbNumRigheSmall.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbNumRigheSmall.Cursor = System.Windows.Forms.Cursors.Cross
        Me.rtbNumRigheSmall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNumRigheSmall.Enabled = False
        Me.rtbNumRigheSmall.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbNumRigheSmall.Location = New System.Drawing.Point(0, 0)
        Me.rtbNumRigheSmall.MaxLength = 0
        Me.rtbNumRigheSmall.Name = "rtbNumRigheSmall"
        Me.rtbNumRigheSmall.ReadOnly = True
        Me.rtbNumRigheSmall.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbNumRigheSmall.Size = New System.Drawing.Size(50, 326)
        Me.rtbNumRigheSmall.TabIndex = 188
        Me.rtbNumRigheSmall.Tag = "0"
        Me.rtbNumRigheSmall.Text = ""
        '
        'rtbListaIstruzioniSmall
        '
        Me.rtbListaIstruzioniSmall.AcceptsTab = True
        Me.rtbListaIstruzioniSmall.BackColor = System.Drawing.Color.White
        Me.rtbListaIstruzioniSmall.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbListaIstruzioniSmall.Cursor = System.Windows.Forms.Cursors.Cross
        Me.rtbListaIstruzioniSmall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbListaIstruzioniSmall.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbListaIstruzioniSmall.Location = New System.Drawing.Point(0, 0)
        Me.rtbListaIstruzioniSmall.MaxLength = 99999999
        Me.rtbListaIstruzioniSmall.Name = "rtbListaIstruzioniSmall"
        Me.rtbListaIstruzioniSmall.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.rtbListaIstruzioniSmall.ShowSelectionMargin = True
        Me.rtbListaIstruzioniSmall.Size = New System.Drawing.Size(322, 326)
        Me.rtbListaIstruzioniSmall.TabIndex = 189
        Me.rtbListaIstruzioniSmall.Tag = "0"
        Me.rtbListaIstruzioniSmall.Text = ""
        Me.rtbListaIstruzioniSmall.WordWrap = False
        '
        'dgvLinkPagina
        '
        Me.dgvLinkPagina.AllowUserToAddRows = False
        Me.dgvLinkPagina.AllowUserToDeleteRows = False
        Me.dgvLinkPagina.AllowUserToResizeRows = False
        KryptonDataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvLinkPagina.AlternatingRowsDefaultCellStyle = KryptonDataGridViewCellStyle11
        Me.dgvLinkPagina.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.dgvLinkPagina.ColumnHeadersHeight = 30
        Me.dgvLinkPagina.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvLinkPagina.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdKey, Me.ColNomeTasto, Me.ColPR, Me.ColPagina, Me.ColApriTasto, Me.ColVaiPagina})
        Me.dgvLinkPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLinkPagina.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvLinkPagina.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvLinkPagina.HideOuterBorders = True
        Me.dgvLinkPagina.Location = New System.Drawing.Point(0, 0)
        Me.dgvLinkPagina.MultiSelect = False
        Me.dgvLinkPagina.Name = "dgvLinkPagina"
        Me.dgvLinkPagina.RowHeadersVisible = False
        Me.dgvLinkPagina.RowHeadersWidth = 40
        Me.dgvLinkPagina.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        KryptonDataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        KryptonDataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvLinkPagina.RowsDefaultCellStyle = KryptonDataGridViewCellStyle12
        Me.dgvLinkPagina.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvLinkPagina.RowTemplate.Height = 28
        Me.dgvLinkPagina.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLinkPagina.Size = New System.Drawing.Size(377, 326)
        Me.dgvLinkPagina.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvLinkPagina.StateCommon.DataCell.Border.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.dgvLinkPagina.StateCommon.DataCell.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.dgvLinkPagina.StateCommon.HeaderColumn.Content.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvLinkPagina.TabIndex = 176
        '
        'ColIdKey
        '
        Me.ColIdKey.HeaderText = "Id"
        Me.ColIdKey.Name = "ColIdKey"
        Me.ColIdKey.ReadOnly = True
        Me.ColIdKey.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColIdKey.Width = 30
        '
        'ColNomeTasto
        '
        KryptonDataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColNomeTasto.DefaultCellStyle = KryptonDataGridViewCellStyle13
        Me.ColNomeTasto.HeaderText = "Tasto"
        Me.ColNomeTasto.MaxInputLength = 12
        Me.ColNomeTasto.Name = "ColNomeTasto"
        Me.ColNomeTasto.ReadOnly = True
        Me.ColNomeTasto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColNomeTasto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColPR
        '
        KryptonDataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColPR.DefaultCellStyle = KryptonDataGridViewCellStyle14
        Me.ColPR.HeaderText = "P / R"
        Me.ColPR.MaxInputLength = 12
        Me.ColPR.Name = "ColPR"
        Me.ColPR.ReadOnly = True
        Me.ColPR.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPR.Width = 50
        '
        'ColPagina
        '
        KryptonDataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColPagina.DefaultCellStyle = KryptonDataGridViewCellStyle15
        Me.ColPagina.HeaderText = "Pagina di DESTINAZIONE"
        Me.ColPagina.MaxInputLength = 5
        Me.ColPagina.Name = "ColPagina"
        Me.ColPagina.ReadOnly = True
        Me.ColPagina.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPagina.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPagina.Width = 150
        '
        'ColApriTasto
        '
        KryptonDataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle16.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColApriTasto.DefaultCellStyle = KryptonDataGridViewCellStyle16
        Me.ColApriTasto.HeaderText = "Apri Pulsante"
        Me.ColApriTasto.Name = "ColApriTasto"
        Me.ColApriTasto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColApriTasto.Text = "Apri Pulsante"
        Me.ColApriTasto.Width = 120
        '
        'ColVaiPagina
        '
        KryptonDataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle17.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColVaiPagina.DefaultCellStyle = KryptonDataGridViewCellStyle17
        Me.ColVaiPagina.HeaderText = "Vai alla Pagina..."
        Me.ColVaiPagina.Name = "ColVaiPagina"
        Me.ColVaiPagina.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColVaiPagina.Text = "Vai alla Pagina..."
        Me.ColVaiPagina.Width = 120
        '
        'SplitContainerListaIstruzioni
        '
        Me.SplitContainerListaIstruzioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerListaIstruzioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerListaIstruzioni.IsSplitterFixed = True
        Me.SplitContainerListaIstruzioni.Location = New System.Drawing.Point(1, 1)
        Me.SplitContainerListaIstruzioni.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainerListaIstruzioni.Name = "SplitContainerListaIstruzioni"
        Me.SplitContainerListaIstruzioni.Panel1.Controls.Add(Me.picHelpPLC)
        Me.SplitContainerListaIstruzioni.Panel1.Controls.Add(Me.rtbNumRighe)
        Me.SplitContainerListaIstruzioni.Panel2.Controls.Add(Me.rtbListaIstruzioni)
        Me.SplitContainerListaIstruzioni.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.SplitContainerListaIstruzioni.Size = New System.Drawing.Size(1027, 328)
        Me.SplitContainerListaIstruzioni.TabIndex = 1
        '
        'picHelpPLC
        '
        Me.picHelpPLC.BackColor = System.Drawing.Color.White
        Me.picHelpPLC.BackgroundImage = CType(resources.GetObject("picHelpPLC.BackgroundImage"), System.Drawing.Image)
        Me.picHelpPLC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picHelpPLC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picHelpPLC.Location = New System.Drawing.Point(0, 0)
        Me.picHelpPLC.Name = "picHelpPLC"
        Me.picHelpPLC.Size = New System.Drawing.Size(26, 21)
        Me.picHelpPLC.TabIndex = 188
        Me.picHelpPLC.TabStop = False
        Me.ToolTipHelp.SetToolTip(Me.picHelpPLC, "HELP")
        '
        'rtbNumRighe
        '
        Me.rtbNumRighe.BackColor = System.Drawing.Color.Silver
        Me.rtbNumRighe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbNumRighe.Cursor = System.Windows.Forms.Cursors.Cross
        Me.rtbNumRighe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNumRighe.Enabled = False
        Me.rtbNumRighe.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbNumRighe.Location = New System.Drawing.Point(0, 0)
        Me.rtbNumRighe.Margin = New System.Windows.Forms.Padding(0)
        Me.rtbNumRighe.MaxLength = 0
        Me.rtbNumRighe.Name = "rtbNumRighe"
        Me.rtbNumRighe.ReadOnly = True
        Me.rtbNumRighe.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbNumRighe.Size = New System.Drawing.Size(50, 328)
        Me.rtbNumRighe.TabIndex = 186
        Me.rtbNumRighe.Tag = "0"
        Me.rtbNumRighe.Text = ""
        '
        'rtbListaIstruzioni
        '
        Me.rtbListaIstruzioni.AcceptsTab = True
        Me.rtbListaIstruzioni.BackColor = System.Drawing.SystemColors.Window
        Me.rtbListaIstruzioni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbListaIstruzioni.Cursor = System.Windows.Forms.Cursors.Cross
        Me.rtbListaIstruzioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbListaIstruzioni.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbListaIstruzioni.Location = New System.Drawing.Point(0, 0)
        Me.rtbListaIstruzioni.Margin = New System.Windows.Forms.Padding(0)
        Me.rtbListaIstruzioni.MaxLength = 99999999
        Me.rtbListaIstruzioni.Name = "rtbListaIstruzioni"
        Me.rtbListaIstruzioni.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.rtbListaIstruzioni.ShowSelectionMargin = True
        Me.rtbListaIstruzioni.Size = New System.Drawing.Size(972, 328)
        Me.rtbListaIstruzioni.TabIndex = 0
        Me.rtbListaIstruzioni.Tag = "0"
        Me.rtbListaIstruzioni.Text = ""
        Me.rtbListaIstruzioni.WordWrap = False
        '
        'SplitContainerLadder
        '
        Me.SplitContainerLadder.ContainerBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundCustom1
        Me.SplitContainerLadder.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerLadder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerLadder.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerLadder.IsSplitterFixed = True
        Me.SplitContainerLadder.Location = New System.Drawing.Point(1, 1)
        Me.SplitContainerLadder.Name = "SplitContainerLadder"
        '
        'SplitContainerLadder.Panel1
        '
        Me.SplitContainerLadder.Panel1.Controls.Add(Me.khgLadder)
        '
        'SplitContainerLadder.Panel2
        '
        Me.SplitContainerLadder.Panel2.Controls.Add(Me.ToolStripLadder)
        Me.SplitContainerLadder.Panel2.Controls.Add(Me.VScroll_Ladder)
        Me.SplitContainerLadder.Size = New System.Drawing.Size(1027, 328)
        Me.SplitContainerLadder.SplitterDistance = 931
        Me.SplitContainerLadder.TabIndex = 0
        Me.SplitContainerLadder.Tag = "0"
        '
        'khgLadder
        '
        Me.khgLadder.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecImpostazioni})
        Me.khgLadder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.khgLadder.Location = New System.Drawing.Point(0, 0)
        Me.khgLadder.Name = "khgLadder"
        '
        'khgLadder.Panel
        '
        Me.khgLadder.Panel.Controls.Add(Me.SplitContainerNetwork)
        Me.khgLadder.Size = New System.Drawing.Size(931, 328)
        Me.khgLadder.TabIndex = 1
        Me.khgLadder.ValuesPrimary.Heading = ""
        Me.khgLadder.ValuesPrimary.Image = CType(resources.GetObject("khgLadder.ValuesPrimary.Image"), System.Drawing.Image)
        Me.khgLadder.Visible = False
        '
        'ButtonSpecImpostazioni
        '
        Me.ButtonSpecImpostazioni.Image = CType(resources.GetObject("ButtonSpecImpostazioni.Image"), System.Drawing.Image)
        Me.ButtonSpecImpostazioni.Text = "Impostazioni"
        Me.ButtonSpecImpostazioni.ToolTipImage = CType(resources.GetObject("ButtonSpecImpostazioni.ToolTipImage"), System.Drawing.Image)
        Me.ButtonSpecImpostazioni.ToolTipTitle = "HELP"
        Me.ButtonSpecImpostazioni.UniqueName = "9C4738B5104B4029B0B51BCBEDCDB45D"
        '
        'SplitContainerNetwork
        '
        Me.SplitContainerNetwork.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerNetwork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerNetwork.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerNetwork.Name = "SplitContainerNetwork"
        '
        'SplitContainerNetwork.Panel1
        '
        Me.SplitContainerNetwork.Panel1.Controls.Add(Me.dgvNetwork)
        Me.SplitContainerNetwork.Panel1MinSize = 200
        '
        'SplitContainerNetwork.Panel2
        '
        Me.SplitContainerNetwork.Panel2.Controls.Add(Me.dgvCommLinea)
        Me.SplitContainerNetwork.Panel2.Controls.Add(Me.lblCommLineaTop)
        Me.SplitContainerNetwork.Panel2MinSize = 0
        Me.SplitContainerNetwork.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.SplitContainerNetwork.Size = New System.Drawing.Size(929, 278)
        Me.SplitContainerNetwork.SplitterDistance = 754
        Me.SplitContainerNetwork.TabIndex = 0
        '
        'dgvNetwork
        '
        Me.dgvNetwork.AllowUserToAddRows = False
        Me.dgvNetwork.AllowUserToDeleteRows = False
        Me.dgvNetwork.AllowUserToResizeColumns = False
        Me.dgvNetwork.AllowUserToResizeRows = False
        Me.dgvNetwork.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvNetwork.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        KryptonDataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        KryptonDataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        KryptonDataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        KryptonDataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        KryptonDataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNetwork.ColumnHeadersDefaultCellStyle = KryptonDataGridViewCellStyle18
        Me.dgvNetwork.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        KryptonDataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        KryptonDataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        KryptonDataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        KryptonDataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        KryptonDataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvNetwork.DefaultCellStyle = KryptonDataGridViewCellStyle19
        Me.dgvNetwork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNetwork.Location = New System.Drawing.Point(0, 0)
        Me.dgvNetwork.Name = "dgvNetwork"
        KryptonDataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        KryptonDataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        KryptonDataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        KryptonDataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        KryptonDataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNetwork.RowHeadersDefaultCellStyle = KryptonDataGridViewCellStyle1
        Me.dgvNetwork.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        KryptonDataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvNetwork.RowsDefaultCellStyle = KryptonDataGridViewCellStyle2
        Me.dgvNetwork.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvNetwork.Size = New System.Drawing.Size(754, 278)
        Me.dgvNetwork.TabIndex = 0
        Me.dgvNetwork.Tag = "Net0"
        '
        'dgvCommLinea
        '
        Me.dgvCommLinea.AllowUserToAddRows = False
        Me.dgvCommLinea.AllowUserToDeleteRows = False
        Me.dgvCommLinea.AllowUserToResizeColumns = False
        Me.dgvCommLinea.AllowUserToResizeRows = False
        KryptonDataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        KryptonDataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCommLinea.AlternatingRowsDefaultCellStyle = KryptonDataGridViewCellStyle3
        Me.dgvCommLinea.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCommLinea.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SunkenHorizontal
        Me.dgvCommLinea.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        KryptonDataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        KryptonDataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        KryptonDataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        KryptonDataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        KryptonDataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCommLinea.ColumnHeadersDefaultCellStyle = KryptonDataGridViewCellStyle4
        Me.dgvCommLinea.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCommLinea.ColumnHeadersVisible = False
        Me.dgvCommLinea.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCommLinea})
        KryptonDataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        KryptonDataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        KryptonDataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        KryptonDataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        KryptonDataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCommLinea.DefaultCellStyle = KryptonDataGridViewCellStyle5
        Me.dgvCommLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCommLinea.Location = New System.Drawing.Point(0, ALTEZZA_BAR)
        Me.dgvCommLinea.MultiSelect = False
        Me.dgvCommLinea.Name = "dgvCommLinea"
        KryptonDataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        KryptonDataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        KryptonDataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        KryptonDataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        KryptonDataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCommLinea.RowHeadersDefaultCellStyle = KryptonDataGridViewCellStyle6
        Me.dgvCommLinea.RowHeadersVisible = False
        Me.dgvCommLinea.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        KryptonDataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvCommLinea.RowsDefaultCellStyle = KryptonDataGridViewCellStyle7
        Me.dgvCommLinea.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCommLinea.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCommLinea.Size = New System.Drawing.Size(170, 258)
        Me.dgvCommLinea.TabIndex = 2
        '
        'ColCommLinea
        '
        Me.ColCommLinea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        KryptonDataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KryptonDataGridViewCellStyle20.BackColor = System.Drawing.Color.WhiteSmoke
        KryptonDataGridViewCellStyle20.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColCommLinea.DefaultCellStyle = KryptonDataGridViewCellStyle20
        Me.ColCommLinea.HeaderText = "Commenti Linea"
        Me.ColCommLinea.Name = "ColCommLinea"
        Me.ColCommLinea.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColCommLinea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lblCommLineaTop
        '
        Me.lblCommLineaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCommLineaTop.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblCommLineaTop.Location = New System.Drawing.Point(0, 0)
        Me.lblCommLineaTop.Name = "lblCommLineaTop"
        Me.lblCommLineaTop.Size = New System.Drawing.Size(170, ALTEZZA_BAR)
        Me.lblCommLineaTop.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommLineaTop.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommLineaTop.TabIndex = 0
        Me.lblCommLineaTop.Values.Image = CType(resources.GetObject("lblCommLineaTop.Values.Image"), System.Drawing.Image)
        Me.lblCommLineaTop.Values.Text = "Commenti di Riga"
        '
        'ToolStripLadder
        '
        Me.ToolStripLadder.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStripLadder.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLadder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCursore, Me.tsbContAperto, Me.tsbContNegato, Me.tsbUscita, Me.tsbUscitaNegata, Me.tsbHBar, Me.tsbFunzione, Me.tsbTimer, Me.tsbContatore, Me.tsbVBar, Me.tsbNegato, Me.tsbElimina, Me.tsbSub, Me.tsbFunctionBlock, Me.ToolStripSeparator47, Me.tslValRiga, Me.tslValCol})
        Me.ToolStripLadder.Location = New System.Drawing.Point(27, 0)
        Me.ToolStripLadder.Name = "ToolStripLadder"
        Me.ToolStripLadder.Size = New System.Drawing.Size(64, 328)
        Me.ToolStripLadder.TabIndex = 1
        Me.ToolStripLadder.Text = "ToolStrip1"
        '
        'tsbCursore
        '
        Me.tsbCursore.AutoSize = False
        Me.tsbCursore.Checked = True
        Me.tsbCursore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbCursore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCursore.Image = CType(resources.GetObject("tsbCursore.Image"), System.Drawing.Image)
        Me.tsbCursore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCursore.Name = "tsbCursore"
        Me.tsbCursore.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        '
        'tsbContAperto
        '
        Me.tsbContAperto.AutoSize = False
        Me.tsbContAperto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbContAperto.Image = CType(resources.GetObject("tsbContAperto.Image"), System.Drawing.Image)
        Me.tsbContAperto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbContAperto.Name = "tsbContAperto"
        Me.tsbContAperto.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbContAperto.Tag = "1"
        '
        'tsbContNegato
        '
        Me.tsbContNegato.AutoSize = False
        Me.tsbContNegato.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbContNegato.Image = CType(resources.GetObject("tsbContNegato.Image"), System.Drawing.Image)
        Me.tsbContNegato.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbContNegato.Name = "tsbContNegato"
        Me.tsbContNegato.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbContNegato.Tag = "2"
        '
        'tsbUscita
        '
        Me.tsbUscita.AutoSize = False
        Me.tsbUscita.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUscita.Image = CType(resources.GetObject("tsbUscita.Image"), System.Drawing.Image)
        Me.tsbUscita.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUscita.Name = "tsbUscita"
        Me.tsbUscita.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbUscita.Tag = "3"
        '
        'tsbUscitaNegata
        '
        Me.tsbUscitaNegata.AutoSize = False
        Me.tsbUscitaNegata.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUscitaNegata.Image = CType(resources.GetObject("tsbUscitaNegata.Image"), System.Drawing.Image)
        Me.tsbUscitaNegata.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUscitaNegata.Name = "tsbUscitaNegata"
        Me.tsbUscitaNegata.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbUscitaNegata.Tag = "4"
        '
        'tsbHBar
        '
        Me.tsbHBar.AutoSize = False
        Me.tsbHBar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHBar.Image = CType(resources.GetObject("tsbHBar.Image"), System.Drawing.Image)
        Me.tsbHBar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHBar.Name = "tsbHBar"
        Me.tsbHBar.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbHBar.Tag = "5"
        '
        'tsbFunzione
        '
        Me.tsbFunzione.AutoSize = False
        Me.tsbFunzione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFunzione.Image = CType(resources.GetObject("tsbFunzione.Image"), System.Drawing.Image)
        Me.tsbFunzione.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFunzione.Name = "tsbFunzione"
        Me.tsbFunzione.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbFunzione.Tag = "6"
        '
        'tsbTimer
        '
        Me.tsbTimer.AutoSize = False
        Me.tsbTimer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTimer.Image = CType(resources.GetObject("tsbTimer.Image"), System.Drawing.Image)
        Me.tsbTimer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTimer.Name = "tsbTimer"
        Me.tsbTimer.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbTimer.Tag = "7"
        '
        'tsbContatore
        '
        Me.tsbContatore.AutoSize = False
        Me.tsbContatore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbContatore.Image = CType(resources.GetObject("tsbContatore.Image"), System.Drawing.Image)
        Me.tsbContatore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbContatore.Name = "tsbContatore"
        Me.tsbContatore.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbContatore.Tag = "8"
        '
        'tsbVBar
        '
        Me.tsbVBar.AutoSize = False
        Me.tsbVBar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbVBar.Image = CType(resources.GetObject("tsbVBar.Image"), System.Drawing.Image)
        Me.tsbVBar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVBar.Name = "tsbVBar"
        Me.tsbVBar.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbVBar.Tag = "9"
        '
        'tsbNegato
        '
        Me.tsbNegato.AutoSize = False
        Me.tsbNegato.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNegato.Image = CType(resources.GetObject("tsbNegato.Image"), System.Drawing.Image)
        Me.tsbNegato.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNegato.Name = "tsbNegato"
        Me.tsbNegato.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbNegato.Tag = "10"
        '
        'tsbElimina
        '
        Me.tsbElimina.AutoSize = False
        Me.tsbElimina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbElimina.Image = CType(resources.GetObject("tsbElimina.Image"), System.Drawing.Image)
        Me.tsbElimina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbElimina.Name = "tsbElimina"
        Me.tsbElimina.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbElimina.Tag = "11"
        '
        'tsbSub
        '
        Me.tsbSub.AutoSize = False
        Me.tsbSub.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSub.Image = CType(resources.GetObject("tsbSub.Image"), System.Drawing.Image)
        Me.tsbSub.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSub.Name = "tsbSub"
        Me.tsbSub.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbSub.Tag = "12"
        '
        'tsbFunctionBlock
        '
        Me.tsbFunctionBlock.AutoSize = False
        Me.tsbFunctionBlock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFunctionBlock.Image = CType(resources.GetObject("tsbFunctionBlock.Image"), System.Drawing.Image)
        Me.tsbFunctionBlock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFunctionBlock.Name = "tsbFunctionBlock"
        Me.tsbFunctionBlock.Size = New System.Drawing.Size(61, ALTEZZA_BAR)
        Me.tsbFunctionBlock.Tag = "13"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.AutoSize = False
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(61, 6)
        '
        'tslValRiga
        '
        Me.tslValRiga.AutoSize = False
        Me.tslValRiga.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslValRiga.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslValRiga.Name = "tslValRiga"
        Me.tslValRiga.Size = New System.Drawing.Size(61, DISTANCE)
        Me.tslValRiga.Text = "Row: 999"
        '
        'tslValCol
        '
        Me.tslValCol.AutoSize = False
        Me.tslValCol.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslValCol.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslValCol.Name = "tslValCol"
        Me.tslValCol.Size = New System.Drawing.Size(63, DISTANCE)
        Me.tslValCol.Text = "Col: 999"
        '
        'VScroll_Ladder
        '
        Me.VScroll_Ladder.Dock = System.Windows.Forms.DockStyle.Left
        Me.VScroll_Ladder.Enabled = False
        Me.VScroll_Ladder.LargeChange = 1
        Me.VScroll_Ladder.Location = New System.Drawing.Point(0, 0)
        Me.VScroll_Ladder.Maximum = 0
        Me.VScroll_Ladder.Name = "VScroll_Ladder"
        Me.VScroll_Ladder.Size = New System.Drawing.Size(25, 328)
        Me.VScroll_Ladder.TabIndex = 0
        '
        'GroupCasellaStrumenti
        '
        Me.GroupCasellaStrumenti.AllowButtonSpecToolTips = True
        Me.GroupCasellaStrumenti.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnSpecVarFB, Me.btnSpecVarPagina, Me.btnSpecDebugger, Me.btnSpecCaratteriSpeciali, Me.btnSpecTrova, Me.btnSpecStrumenti, Me.buttonSpecUpDown})
        Me.GroupCasellaStrumenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupCasellaStrumenti.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.GroupCasellaStrumenti.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupCasellaStrumenti.HeaderVisibleSecondary = False
        Me.GroupCasellaStrumenti.Location = New System.Drawing.Point(0, 0)
        Me.GroupCasellaStrumenti.Name = "GroupCasellaStrumenti"
        '
        'GroupCasellaStrumenti.Panel
        '
        Me.GroupCasellaStrumenti.Panel.Controls.Add(Me.PanelDebugger)
        Me.GroupCasellaStrumenti.Panel.Controls.Add(Me.PanelVarPagina)
        Me.GroupCasellaStrumenti.Panel.Controls.Add(Me.PanelStrumenti)
        Me.GroupCasellaStrumenti.Panel.Controls.Add(Me.lwCaratteriSpeciali)
        Me.GroupCasellaStrumenti.Panel.Controls.Add(Me.PanelTrova)
        Me.GroupCasellaStrumenti.Panel.Controls.Add(Me.PanelVarFB)
        Me.GroupCasellaStrumenti.Panel.Padding = New System.Windows.Forms.Padding(1)
        Me.GroupCasellaStrumenti.Size = New System.Drawing.Size(1031, 267)
        Me.GroupCasellaStrumenti.TabIndex = 0
        Me.GroupCasellaStrumenti.ValuesPrimary.Heading = "Casella Strumenti"
        Me.GroupCasellaStrumenti.ValuesPrimary.Image = CType(resources.GetObject("GroupCasellaStrumenti.ValuesPrimary.Image"), System.Drawing.Image)
        Me.GroupCasellaStrumenti.ValuesSecondary.Heading = ""
        '
        'btnSpecVarFB
        '
        Me.btnSpecVarFB.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.btnSpecVarFB.Image = CType(resources.GetObject("btnSpecVarFB.Image"), System.Drawing.Image)
        Me.btnSpecVarFB.Text = "Variabili Blocco Funzione"
        Me.btnSpecVarFB.UniqueName = "B62AA99FE66641DE13B5DD6936C83EE4"
        '
        'btnSpecVarPagina
        '
        Me.btnSpecVarPagina.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.btnSpecVarPagina.Image = CType(resources.GetObject("btnSpecVarPagina.Image"), System.Drawing.Image)
        Me.btnSpecVarPagina.Text = "Variabili Pagina"
        Me.btnSpecVarPagina.UniqueName = "9B014001C698478F439D7825CF7CCBD9"
        '
        'btnSpecDebugger
        '
        Me.btnSpecDebugger.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.btnSpecDebugger.Image = CType(resources.GetObject("btnSpecDebugger.Image"), System.Drawing.Image)
        Me.btnSpecDebugger.Text = "Debugger"
        Me.btnSpecDebugger.UniqueName = "5ECAE1E4CF1A47B506B4C6FA35BF29DE"
        '
        'btnSpecCaratteriSpeciali
        '
        Me.btnSpecCaratteriSpeciali.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.btnSpecCaratteriSpeciali.Image = CType(resources.GetObject("btnSpecCaratteriSpeciali.Image"), System.Drawing.Image)
        Me.btnSpecCaratteriSpeciali.Text = "Caratteri Speciali"
        Me.btnSpecCaratteriSpeciali.UniqueName = "5086EAF451194C31A7851364855C7EF6"
        '
        'btnSpecTrova
        '
        Me.btnSpecTrova.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.btnSpecTrova.Image = CType(resources.GetObject("btnSpecTrova.Image"), System.Drawing.Image)
        Me.btnSpecTrova.Text = "Trova"
        Me.btnSpecTrova.UniqueName = "9006D2E5A43844AADD8E01729CC43C79"
        '
        'btnSpecStrumenti
        '
        Me.btnSpecStrumenti.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.btnSpecStrumenti.Image = CType(resources.GetObject("btnSpecStrumenti.Image"), System.Drawing.Image)
        Me.btnSpecStrumenti.Text = "Strumenti"
        Me.btnSpecStrumenti.UniqueName = "24E5EF5AE6B74833D2B07986DC7D1F2D"
        '
        'buttonSpecUpDown
        '
        Me.buttonSpecUpDown.ColorMap = System.Drawing.Color.Black
        Me.buttonSpecUpDown.Image = My.Resources.Resources.Down16
        Me.buttonSpecUpDown.UniqueName = "0A33A54B77ED443B0A33A54B77ED443B"
        '
        'PanelDebugger
        '
        Me.PanelDebugger.Controls.Add(Me.SplitContainerDebugger)
        Me.PanelDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDebugger.Location = New System.Drawing.Point(1, 1)
        Me.PanelDebugger.Name = "PanelDebugger"
        Me.PanelDebugger.Size = New System.Drawing.Size(1027, 236)
        Me.PanelDebugger.TabIndex = 0
        '
        'SplitContainerDebugger
        '
        Me.SplitContainerDebugger.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDebugger.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerDebugger.IsSplitterFixed = True
        Me.SplitContainerDebugger.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerDebugger.Name = "SplitContainerDebugger"
        '
        'SplitContainerDebugger.Panel1
        '
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.txtVelocitaScrittura)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.PanelSerRem)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.lblKeyOff)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.rbDebugOFF)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.lblVelocitaScrittura)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.rbDebugON)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.btnExpand)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.btnCancellaDebug)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.btnAggiungiDebug)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.chkScriviFileLog)
        Me.SplitContainerDebugger.Panel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.HeaderDockInactive
        Me.SplitContainerDebugger.Panel1MinSize = 180
        '
        'SplitContainerDebugger.Panel2
        '
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.dgvDebugger)
        Me.SplitContainerDebugger.Panel2.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.SplitContainerDebugger.Panel2.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.SplitContainerDebugger.Panel2MinSize = 180
        Me.SplitContainerDebugger.Size = New System.Drawing.Size(1027, 236)
        Me.SplitContainerDebugger.SplitterDistance = 180
        Me.SplitContainerDebugger.SplitterWidth = 2
        Me.SplitContainerDebugger.TabIndex = 1
        '
        'txtVelocitaScrittura
        '
        Me.txtVelocitaScrittura.Location = New System.Drawing.Point(134, 147)
        Me.txtVelocitaScrittura.MaxLength = 5
        Me.txtVelocitaScrittura.Name = "txtVelocitaScrittura"
        Me.txtVelocitaScrittura.Size = New System.Drawing.Size(37, ALTEZZA_BAR)
        Me.txtVelocitaScrittura.TabIndex = 113
        Me.txtVelocitaScrittura.Text = "100"
        Me.txtVelocitaScrittura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelSerRem
        '
        Me.PanelSerRem.Controls.Add(Me.rbRemoto)
        Me.PanelSerRem.Controls.Add(Me.rbSeriale)
        Me.PanelSerRem.Location = New System.Drawing.Point(1, 71)
        Me.PanelSerRem.Name = "PanelSerRem"
        Me.PanelSerRem.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.PanelSerRem.Size = New System.Drawing.Size(177, 24)
        Me.PanelSerRem.TabIndex = 13
        '
        'rbRemoto
        '
        Me.rbRemoto.AutoSize = False
        Me.rbRemoto.Images.CheckedNormal = CType(resources.GetObject("rbRemoto.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbRemoto.Images.CheckedPressed = CType(resources.GetObject("rbRemoto.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbRemoto.Images.CheckedTracking = CType(resources.GetObject("rbRemoto.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedNormal = CType(resources.GetObject("rbRemoto.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedPressed = CType(resources.GetObject("rbRemoto.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedTracking = CType(resources.GetObject("rbRemoto.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbRemoto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbRemoto.Location = New System.Drawing.Point(81, 0)
        Me.rbRemoto.Name = "rbRemoto"
        Me.rbRemoto.Size = New System.Drawing.Size(96, 24)
        Me.rbRemoto.TabIndex = 2
        Me.rbRemoto.Values.Text = "Remoto"
        '
        'rbSeriale
        '
        Me.rbSeriale.AutoSize = False
        Me.rbSeriale.Checked = True
        Me.rbSeriale.Images.CheckedNormal = CType(resources.GetObject("rbSeriale.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbSeriale.Images.CheckedPressed = CType(resources.GetObject("rbSeriale.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbSeriale.Images.CheckedTracking = CType(resources.GetObject("rbSeriale.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedNormal = CType(resources.GetObject("rbSeriale.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedPressed = CType(resources.GetObject("rbSeriale.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedTracking = CType(resources.GetObject("rbSeriale.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbSeriale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbSeriale.Location = New System.Drawing.Point(0, 0)
        Me.rbSeriale.Name = "rbSeriale"
        Me.rbSeriale.Size = New System.Drawing.Size(81, 24)
        Me.rbSeriale.TabIndex = 1
        Me.rbSeriale.Values.Text = "Seriale"
        '
        'lblKeyOff
        '
        Me.lblKeyOff.AutoSize = False
        Me.lblKeyOff.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblKeyOff.Location = New System.Drawing.Point(7, 50)
        Me.lblKeyOff.Name = "lblKeyOff"
        Me.lblKeyOff.Size = New System.Drawing.Size(166, 21)
        Me.lblKeyOff.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblKeyOff.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
    End Sub
End Class
