Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTotTrovati.StateCommon.ShortText.TextH = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTotTrovati.StateCommon.ShortText.TextV = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTotTrovati.TabIndex = 13
        Me.lblTotTrovati.Values.Text = "Totale Occorrenze : 0"
        '
        'lblLingua
        '
        Me.lblLingua.AutoSize = False
        Me.lblLingua.LabelStyle = Global.ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLingua.Location = New System.Drawing.Point(5, 40)
        Me.lblLingua.Name = "lblLingua"
        Me.lblLingua.Size = New System.Drawing.Size(146, 20)
        Me.lblLingua.StateCommon.Image.ImageH = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblLingua.StateCommon.LongText.TextH = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLingua.StateCommon.LongText.TextV = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLingua.StateCommon.ShortText.TextH = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLingua.StateCommon.ShortText.TextV = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLingua.TabIndex = 14
        Me.lblLingua.Values.Text = "Lingua : Italiano"
        '
        'PanelVarFB
        '
        Me.PanelVarFB.Controls.Add(Me.SplitContainerVarFB)
        Me.PanelVarFB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVarFB.Location = New System.Drawing.Point(1, 1)
        Me.PanelVarFB.Name = "PanelVarFB"
        Me.PanelVarFB.Size = New System.Drawing.Size(1027, 236)
        Me.PanelVarFB.TabIndex = 5
        '
        'SplitContainerVarFB
        '
        Me.SplitContainerVarFB.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerVarFB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerVarFB.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerVarFB.IsSplitterFixed = True
        Me.SplitContainerVarFB.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerVarFB.Name = "SplitContainerVarFB"
        '
        'SplitContainerVarFB.Panel1
        '
        Me.SplitContainerVarFB.Panel1.Controls.Add(Me.rbAll)
        Me.SplitContainerVarFB.Panel1.Controls.Add(Me.rbOut)
        Me.SplitContainerVarFB.Panel1.Controls.Add(Me.rbInp)
        Me.SplitContainerVarFB.Panel1.Controls.Add(Me.btnCancellaVarFB)
        Me.SplitContainerVarFB.Panel1.Controls.Add(Me.btnAggiungiVarFB)
        CType(Me.SplitContainerVarFB.Panel1, ComponentFactory.Krypton.Toolkit.KryptonPanel).PanelBackStyle = Global.ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelStandalone
        CType(Me.SplitContainerVarFB.Panel1, ComponentFactory.Krypton.Toolkit.KryptonPanel).StateCommon.Image = CType(resources.GetObject("SplitContainerVarFB.Panel1.StateCommon.Image"), System.Drawing.Image)
        CType(Me.SplitContainerVarFB.Panel1, ComponentFactory.Krypton.Toolkit.KryptonPanel).StateCommon.ImageStyle = Global.ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipXY
        Me.SplitContainerVarFB.Panel1MinSize = 90
        '
        'SplitContainerVarFB.Panel2
        '
        Me.SplitContainerVarFB.Panel2.Controls.Add(Me.picHelpFB)
        Me.SplitContainerVarFB.Panel2.Controls.Add(Me.dgvVarFB)
        CType(Me.SplitContainerVarFB.Panel2, ComponentFactory.Krypton.Toolkit.KryptonPanel).PanelBackStyle = Global.ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundList
        CType(Me.SplitContainerVarFB.Panel2, ComponentFactory.Krypton.Toolkit.KryptonPanel).StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.SplitContainerVarFB.Panel2MinSize = 180
        Me.SplitContainerVarFB.Size = New System.Drawing.Size(1027, 236)
        Me.SplitContainerVarFB.SplitterDistance = 90
        Me.SplitContainerVarFB.SplitterWidth = 2
        Me.SplitContainerVarFB.TabIndex = 1
        '
        'rbAll
        '
        Me.rbAll.Checked = True
        Me.rbAll.LabelStyle = Global.ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbAll.Location = New System.Drawing.Point(11, 168)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(54, 20)
        Me.rbAll.TabIndex = 6
        Me.rbAll.Values.Text = "Tutto"
        '
        'rbOut
        '
        Me.rbOut.LabelStyle = Global.ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbOut.Location = New System.Drawing.Point(11, 148)
        Me.rbOut.Name = "rbOut"
        Me.rbOut.Size = New System.Drawing.Size(58, 20)
        Me.rbOut.TabIndex = 5
        Me.rbOut.Values.Text = "Uscite"
        '
        'rbInp
        '
        Me.rbInp.LabelStyle = Global.ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbInp.Location = New System.Drawing.Point(11, 126)
        Me.rbInp.Name = "rbInp"
        Me.rbInp.Size = New System.Drawing.Size(68, 20)
        Me.rbInp.TabIndex = 4
        Me.rbInp.Values.Text = "Ingressi"
        '
        'btnCancellaVarFB
        '
        Me.btnCancellaVarFB.Location = New System.Drawing.Point(5, 35)
        Me.btnCancellaVarFB.Name = "btnCancellaVarFB"
        Me.btnCancellaVarFB.Size = New System.Drawing.Size(81, 32)
        Me.btnCancellaVarFB.StateCommon.Content.Image.ImageH = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaVarFB.StateCommon.Content.Image.ImageV = Global.ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaVarFB.StateCommon.Content.LongText.ColorAlign = Global.ComponentFactory.Krypton.Toolkit.PaletteRectangleAlign.Form
        Me.btnCancellaVarFB.TabIndex = 3
        Me.btnCancellaVarFB.Values.Image = CType(resources.GetObject("btnCancellaVarFB.Values.Image"), System.Drawing.Image)
        Me.btnCancellaVarFB.Values.Text = "Cancella"
        '
        'btnAggiungiVarFB
        '
        Me.btnAggiungiVarFB.Location = New System.Drawing.Point(5, 3)
        Me.btnAggiungiVarFB.Name = "btnAggiungiVarFB"
        Me.btnAggiungiVarFB.Size = New System.Drawing.Size(81, 32)
        Me.btnAggiungiVarFB.TabIndex = 2
        Me.btnAggiungiVarFB.Values.Image = CType(resources.GetObject("btnAggiungiVarFB.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiVarFB.Values.Text = "Aggiungi"
        '
        'picHelpFB
        '
        Me.picHelpFB.BackColor = System.Drawing.Color.Transparent
        Me.picHelpFB.Image = CType(resources.GetObject("picHelpFB.Image"), System.Drawing.Image)
        Me.picHelpFB.Location = New System.Drawing.Point(0, 0)
        Me.picHelpFB.Margin = New System.Windows.Forms.Padding(0)
        Me.picHelpFB.Name = "picHelpFB"
        Me.picHelpFB.Size = New System.Drawing.Size(45, 25)
        Me.picHelpFB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picHelpFB.TabIndex = 8
        Me.picHelpFB.TabStop = False
        '
        'dgvVarFB
        '
        Me.dgvVarFB.AllowUserToAddRows = False
        Me.dgvVarFB.AllowUserToDeleteRows = False
        Me.dgvVarFB.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvVarFB.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvVarFB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVarFB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColVarFB_Nome, Me.ColVarFB_Simbolico, Me.ColVarFB_Commento, Me.ColVarFB_Tipo, Me.ColVarFB_Op, Me.ColVarFB_Addr, Me.ColVarFB_SimbAddr})
        Me.dgvVarFB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvVarFB.GridStyles.Style = Global.ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvVarFB.GridStyles.StyleBackground = Global.ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvVarFB.GridStyles.StyleColumn = Global.ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.dgvVarFB.Location = New System.Drawing.Point(0, 0)
        Me.dgvVarFB.MultiSelect = False
        Me.dgvVarFB.Name = "dgvVarFB"
        Me.dgvVarFB.RowHeadersWidth = 45
        Me.dgvVarFB.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvVarFB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvVarFB.Size = New System.Drawing.Size(935, 236)
        Me.dgvVarFB.TabIndex = 2
        '
        'ColVarFB_Nome
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.PaleGreen
        Me.ColVarFB_Nome.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColVarFB_Nome.HeaderText = "Nome Variabile"
        Me.ColVarFB_Nome.MaxInputLength = 20
        Me.ColVarFB_Nome.Name = "ColVarFB_Nome"
        Me.ColVarFB_Nome.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColVarFB_Nome.Width = 140
        '
        'ColVarFB_Simbolico
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.PaleGreen
        Me.ColVarFB_Simbolico.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColVarFB_Simbolico.HeaderText = "Simbolico"
        Me.ColVarFB_Simbolico.MaxInputLength = 12
        Me.ColVarFB_Simbolico.Name = "ColVarFB_Simbolico"
        Me.ColVarFB_Simbolico.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColVarFB_Simbolico.Visible = False
        Me.ColVarFB_Simbolico.Width = 120
        '
        'ColVarFB_Commento
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.PaleGreen
        Me.ColVarFB_Commento.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColVarFB_Commento.HeaderText = "Commento"
        Me.ColVarFB_Commento.MaxInputLength = 40
        Me.ColVarFB_Commento.Name = "ColVarFB_Commento"
        Me.ColVarFB_Commento.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColVarFB_Commento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColVarFB_Commento.Width = 280
        '
        'ColVarFB_Tipo
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColVarFB_Tipo.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColVarFB_Tipo.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ColVarFB_Tipo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColVarFB_Tipo.HeaderText = "Tipo"
        Me.ColVarFB_Tipo.Name = "ColVarFB_Tipo"
        Me.ColVarFB_Tipo.Width = 120
        '
        'ColVarFB_Op
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Yellow
        Me.ColVarFB_Op.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColVarFB_Op.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ColVarFB_Op.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColVarFB_Op.HeaderText = "Operando"
        Me.ColVarFB_Op.Name = "ColVarFB_Op"
        Me.ColVarFB_Op.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColVarFB_Op.Width = 120
        '
        'ColVarFB_Addr
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Yellow
        Me.ColVarFB_Addr.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColVarFB_Addr.HeaderText = "Indirizzo"
        Me.ColVarFB_Addr.MaxInputLength = 5
        Me.ColVarFB_Addr.Name = "ColVarFB_Addr"
        '
        'ColVarFB_SimbAddr
        '
        Me.ColVarFB_SimbAddr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColVarFB_SimbAddr.HeaderText = "Scrivi Simbolico"
        Me.ColVarFB_SimbAddr.Name = "ColVarFB_SimbAddr"
        Me.ColVarFB_SimbAddr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColVarFB_SimbAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColVarFB_SimbAddr.Width = 200
        '
        'ToolStripStandard
        '
        Me.ToolStripStandard.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripStandard.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStandard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuovo, Me.tsbApri, Me.ToolStripSeparator6, Me.tsbSalva, Me.tsbSalvaConNome, Me.ToolStripSeparator7, Me.tsbStampa, Me.ToolStripSeparator8, Me.tsbTaglia, Me.tsbCopia, Me.tsbIncolla, Me.ToolStripSeparator15, Me.lblPassword, Me.tsbTrova, Me.ToolStripSeparator16, Me.tsbAnnulla, Me.tsbRipeti, Me.ToolStripSeparator17, Me.tsbEditorSimbolico, Me.tsbRiferimentiIncrociati, Me.tsbControllaDimensione, Me.tsbAutoLink, Me.tsbRimuoviLink, Me.ToolStripSeparator18, Me.tsbAllineaSx, Me.tsbAllineaCentro, Me.tsbAllineaDx, Me.ToolStripSeparator23, Me.tsbInfomazioniProgetto, Me.tsbOpzioniPagina, Me.tsbOpzioniProgetto, Me.ToolStripSeparator26, Me.tsbSimulatore, Me.tsbDebugger, Me.tsbSetDefault, Me.tsbImpostaTabMOVT, Me.ToolStripSeparator29, Me.tsbModem, Me.ToolStripSeparator27, Me.tsbInserisciLadder, Me.tsbAggiungiLadder, Me.tsbAggiungiXLadder, Me.tsbCancellaLadder, Me.ToolStripSeparator28, Me.tsbMascheraIstruzione, Me.tsbGestioneNetwork, Me.tsbCheckErrori, Me.ToolStripSeparator56, Me.tsbMostraCommenti, Me.tsbLibreriaImmaginiKernel, Me.tsbListaIstruzioni, Me.ToolStripSeparator31, Me.tslGrafica, Me.tsbAllineaGraficoSX, Me.tsbAllineaGraficoVERT, Me.tsbAllineaGraficoDX, Me.ToolStripSeparator32, Me.tsbAllineaGraficoSU, Me.tsbAllineaGraficoORIZ, Me.tsbAllineaGraficoGIU, Me.ToolStripSeparator33, Me.tsbPrimoPiano, Me.tsbSecondoPiano})
        Me.ToolStripStandard.Location = New System.Drawing.Point(3, 0)
        Me.ToolStripStandard.Name = "ToolStripStandard"
        Me.ToolStripStandard.Size = New System.Drawing.Size(1217, 25)
        Me.ToolStripStandard.TabIndex = 0
        '
        'tsbNuovo
        '
        Me.tsbNuovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNuovo.Image = CType(resources.GetObject("tsbNuovo.Image"), System.Drawing.Image)
        Me.tsbNuovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuovo.Name = "tsbNuovo"
        Me.tsbNuovo.Size = New System.Drawing.Size(23, 22)
        Me.tsbNuovo.Text = "Nuovo"
        '
        'tsbApri
        '
        Me.tsbApri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbApri.Image = CType(resources.GetObject("tsbApri.Image"), System.Drawing.Image)
        Me.tsbApri.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbApri.Name = "tsbApri"
        Me.tsbApri.Size = New System.Drawing.Size(23, 22)
        Me.tsbApri.Text = "Apri"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalva
        '
        Me.tsbSalva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSalva.Image = CType(resources.GetObject("tsbSalva.Image"), System.Drawing.Image)
        Me.tsbSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalva.Name = "tsbSalva"
        Me.tsbSalva.Size = New System.Drawing.Size(23, 22)
        Me.tsbSalva.Text = "Salva"
        '
        'tsbSalvaConNome
        '
        Me.tsbSalvaConNome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSalvaConNome.Image = CType(resources.GetObject("tsbSalvaConNome.Image"), System.Drawing.Image)
        Me.tsbSalvaConNome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalvaConNome.Name = "tsbSalvaConNome"
        Me.tsbSalvaConNome.Size = New System.Drawing.Size(23, 22)
        Me.tsbSalvaConNome.Text = "Salva con Nome"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbStampa
        '
        Me.tsbStampa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbStampa.Image = CType(resources.GetObject("tsbStampa.Image"), System.Drawing.Image)
        Me.tsbStampa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbStampa.Name = "tsbStampa"
        Me.tsbStampa.Size = New System.Drawing.Size(23, 22)
        Me.tsbStampa.Text = "Stampa"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTaglia
        '
        Me.tsbTaglia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaglia.Image = CType(resources.GetObject("tsbTaglia.Image"), System.Drawing.Image)
        Me.tsbTaglia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaglia.Name = "tsbTaglia"
        Me.tsbTaglia.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaglia.Text = "Taglia"
        '
        'tsbCopia
        '
        Me.tsbCopia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopia.Image = CType(resources.GetObject("tsbCopia.Image"), System.Drawing.Image)
        Me.tsbCopia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopia.Name = "tsbCopia"
        Me.tsbCopia.Size = New System.Drawing.Size(23, 22)
        Me.tsbCopia.Text = "Copia"
        '
        'tsbIncolla
        '
        Me.tsbIncolla.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbIncolla.Image = CType(resources.GetObject("tsbIncolla.Image"), System.Drawing.Image)
        Me.tsbIncolla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbIncolla.Name = "tsbIncolla"
        Me.tsbIncolla.Size = New System.Drawing.Size(23, 22)
        Me.tsbIncolla.Text = "Incolla"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'lblPassword
        '
        Me.lblPassword.BackColor = System.Drawing.Color.Yellow
        Me.lblPassword.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Image = My.Resources.Resources.Lock16
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(182, 22)
        Me.lblPassword.Text = "Pagina protetta da Password"
        Me.lblPassword.Visible = False
        '
        'tsbTrova
        '
        Me.tsbTrova.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTrova.Image = CType(resources.GetObject("tsbTrova.Image"), System.Drawing.Image)
        Me.tsbTrova.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTrova.Name = "tsbTrova"
        Me.tsbTrova.Size = New System.Drawing.Size(23, 22)
        Me.tsbTrova.Text = "Trova"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAnnulla
        '
        Me.tsbAnnulla.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAnnulla.Image = CType(resources.GetObject("tsbAnnulla.Image"), System.Drawing.Image)
        Me.tsbAnnulla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAnnulla.Name = "tsbAnnulla"
        Me.tsbAnnulla.Size = New System.Drawing.Size(23, 22)
        Me.tsbAnnulla.Text = "Annulla"
        '
        'tsbRipeti
        '
        Me.tsbRipeti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRipeti.Image = CType(resources.GetObject("tsbRipeti.Image"), System.Drawing.Image)
        Me.tsbRipeti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRipeti.Name = "tsbRipeti"
        Me.tsbRipeti.Size = New System.Drawing.Size(23, 22)
        Me.tsbRipeti.Text = "Ripeti"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEditorSimbolico
        '
        Me.tsbEditorSimbolico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditorSimbolico.Image = CType(resources.GetObject("tsbEditorSimbolico.Image"), System.Drawing.Image)
        Me.tsbEditorSimbolico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditorSimbolico.Name = "tsbEditorSimbolico"
        Me.tsbEditorSimbolico.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditorSimbolico.Text = "Editor Simbolico"
        '
        'tsbRiferimentiIncrociati
        '
        Me.tsbRiferimentiIncrociati.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRiferimentiIncrociati.Image = CType(resources.GetObject("tsbRiferimentiIncrociati.Image"), System.Drawing.Image)
        Me.tsbRiferimentiIncrociati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRiferimentiIncrociati.Name = "tsbRiferimentiIncrociati"
        Me.tsbRiferimentiIncrociati.Size = New System.Drawing.Size(23, 22)
        Me.tsbRiferimentiIncrociati.Text = "Riferimenti Incrociati"
        '
        'tsbControllaDimensione
        '
        Me.tsbControllaDimensione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbControllaDimensione.Image = CType(resources.GetObject("tsbControllaDimensione.Image"), System.Drawing.Image)
        Me.tsbControllaDimensione.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbControllaDimensione.Name = "tsbControllaDimensione"
        Me.tsbControllaDimensione.Size = New System.Drawing.Size(23, 22)
        Me.tsbControllaDimensione.Text = "Controlla Dimensione"
        '
        'tsbAutoLink
        '
        Me.tsbAutoLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAutoLink.Image = CType(resources.GetObject("tsbAutoLink.Image"), System.Drawing.Image)
        Me.tsbAutoLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAutoLink.Name = "tsbAutoLink"
        Me.tsbAutoLink.Size = New System.Drawing.Size(23, 22)
        Me.tsbAutoLink.Text = "Auto Link"
        '
        'tsbRimuoviLink
        '
        Me.tsbRimuoviLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRimuoviLink.Image = CType(resources.GetObject("tsbRimuoviLink.Image"), System.Drawing.Image)
        Me.tsbRimuoviLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRimuoviLink.Name = "tsbRimuoviLink"
        Me.tsbRimuoviLink.Size = New System.Drawing.Size(23, 22)
        Me.tsbRimuoviLink.Text = "Rimuovi Link"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAllineaSx
        '
        Me.tsbAllineaSx.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaSx.Image = CType(resources.GetObject("tsbAllineaSx.Image"), System.Drawing.Image)
        Me.tsbAllineaSx.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaSx.Name = "tsbAllineaSx"
        Me.tsbAllineaSx.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaSx.Text = "Allinea Sx"
        '
        'tsbAllineaCentro
        '
        Me.tsbAllineaCentro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaCentro.Image = CType(resources.GetObject("tsbAllineaCentro.Image"), System.Drawing.Image)
        Me.tsbAllineaCentro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaCentro.Name = "tsbAllineaCentro"
        Me.tsbAllineaCentro.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaCentro.Text = "Allinea Centro"
        '
        'tsbAllineaDx
        '
        Me.tsbAllineaDx.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaDx.Image = CType(resources.GetObject("tsbAllineaDx.Image"), System.Drawing.Image)
        Me.tsbAllineaDx.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaDx.Name = "tsbAllineaDx"
        Me.tsbAllineaDx.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaDx.Text = "Allinea Dx"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'tsbInfomazioniProgetto
        '
        Me.tsbInfomazioniProgetto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInfomazioniProgetto.Image = CType(resources.GetObject("tsbInfomazioniProgetto.Image"), System.Drawing.Image)
        Me.tsbInfomazioniProgetto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInfomazioniProgetto.Name = "tsbInfomazioniProgetto"
        Me.tsbInfomazioniProgetto.Size = New System.Drawing.Size(23, 22)
        Me.tsbInfomazioniProgetto.Text = "Infomazioni Progetto"
        '
        'tsbOpzioniPagina
        '
        Me.tsbOpzioniPagina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpzioniPagina.Image = CType(resources.GetObject("tsbOpzioniPagina.Image"), System.Drawing.Image)
        Me.tsbOpzioniPagina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpzioniPagina.Name = "tsbOpzioniPagina"
        Me.tsbOpzioniPagina.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpzioniPagina.Text = "Opzioni Pagina"
        '
        'tsbOpzioniProgetto
        '
        Me.tsbOpzioniProgetto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpzioniProgetto.Image = CType(resources.GetObject("tsbOpzioniProgetto.Image"), System.Drawing.Image)
        Me.tsbOpzioniProgetto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpzioniProgetto.Name = "tsbOpzioniProgetto"
        Me.tsbOpzioniProgetto.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpzioniProgetto.Text = "Opzioni Progetto"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSimulatore
        '
        Me.tsbSimulatore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSimulatore.Image = CType(resources.GetObject("tsbSimulatore.Image"), System.Drawing.Image)
        Me.tsbSimulatore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSimulatore.Name = "tsbSimulatore"
        Me.tsbSimulatore.Size = New System.Drawing.Size(23, 22)
        Me.tsbSimulatore.Text = "Simulatore Ingressi"
        '
        'tsbDebugger
        '
        Me.tsbDebugger.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDebugger.Image = CType(resources.GetObject("tsbDebugger.Image"), System.Drawing.Image)
        Me.tsbDebugger.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDebugger.Name = "tsbDebugger"
        Me.tsbDebugger.Size = New System.Drawing.Size(23, 22)
        Me.tsbDebugger.Text = "Debugger"
        '
        'tsbSetDefault
        '
        Me.tsbSetDefault.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSetDefault.Image = CType(resources.GetObject("tsbSetDefault.Image"), System.Drawing.Image)
        Me.tsbSetDefault.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSetDefault.Name = "tsbSetDefault"
        Me.tsbSetDefault.Size = New System.Drawing.Size(23, 22)
        Me.tsbSetDefault.Text = "Set Default da Remoto"
        '
        'tsbImpostaTabMOVT
        '
        Me.tsbImpostaTabMOVT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbImpostaTabMOVT.Image = CType(resources.GetObject("tsbImpostaTabMOVT.Image"), System.Drawing.Image)
        Me.tsbImpostaTabMOVT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImpostaTabMOVT.Name = "tsbImpostaTabMOVT"
        Me.tsbImpostaTabMOVT.Size = New System.Drawing.Size(23, 22)
        Me.tsbImpostaTabMOVT.Text = "Imposta Tab MOVT"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'tsbModem
        '
        Me.tsbModem.CheckOnClick = True
        Me.tsbModem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbModem.Image = CType(resources.GetObject("tsbModem.Image"), System.Drawing.Image)
        Me.tsbModem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModem.Name = "tsbModem"
        Me.tsbModem.Size = New System.Drawing.Size(23, 22)
        Me.tsbModem.Text = "Modem"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 25)
        '
        'tsbInserisciLadder
        '
        Me.tsbInserisciLadder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInserisciLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmInsRowLadder, Me.tsmInsColLadder})
        Me.tsbInserisciLadder.Image = CType(resources.GetObject("tsbInserisciLadder.Image"), System.Drawing.Image)
        Me.tsbInserisciLadder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInserisciLadder.Name = "tsbInserisciLadder"
        Me.tsbInserisciLadder.Size = New System.Drawing.Size(29, 22)
        Me.tsbInserisciLadder.Text = "Inserisci"
        '
        'tsmInsRowLadder
        '
        Me.tsmInsRowLadder.Image = CType(resources.GetObject("tsmInsRowLadder.Image"), System.Drawing.Image)
        Me.tsmInsRowLadder.Name = "tsmInsRowLadder"
        Me.tsmInsRowLadder.Size = New System.Drawing.Size(119, 22)
        Me.tsmInsRowLadder.Text = "&Riga"
        '
        'tsmInsColLadder
        '
        Me.tsmInsColLadder.Image = CType(resources.GetObject("tsmInsColLadder.Image"), System.Drawing.Image)
        Me.tsmInsColLadder.Name = "tsmInsColLadder"
        Me.tsmInsColLadder.Size = New System.Drawing.Size(119, 22)
        Me.tsmInsColLadder.Text = "&Colonna"
        '
        'tsbAggiungiLadder
        '
        Me.tsbAggiungiLadder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAggiungiLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAddRowLadder, Me.tsmAddColLadder})
        Me.tsbAggiungiLadder.Image = CType(resources.GetObject("tsbAggiungiLadder.Image"), System.Drawing.Image)
        Me.tsbAggiungiLadder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAggiungiLadder.Name = "tsbAggiungiLadder"
        Me.tsbAggiungiLadder.Size = New System.Drawing.Size(29, 22)
        Me.tsbAggiungiLadder.Text = "ToolStripDropDownButton2"
        '
        'tsmAddRowLadder
        '
        Me.tsmAddRowLadder.Image = CType(resources.GetObject("tsmAddRowLadder.Image"), System.Drawing.Image)
        Me.tsmAddRowLadder.Name = "tsmAddRowLadder"
        Me.tsmAddRowLadder.Size = New System.Drawing.Size(119, 22)
        Me.tsmAddRowLadder.Text = "&Riga"
        '
        'tsmAddColLadder
        '
        Me.tsmAddColLadder.Image = CType(resources.GetObject("tsmAddColLadder.Image"), System.Drawing.Image)
        Me.tsmAddColLadder.Name = "tsmAddColLadder"
        Me.tsmAddColLadder.Size = New System.Drawing.Size(119, 22)
        Me.tsmAddColLadder.Text = "&Colonna"
        '
        'tsbAggiungiXLadder
        '
        Me.tsbAggiungiXLadder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAggiungiXLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAddXRowLadder, Me.tsmAddXColLadder})
        Me.tsbAggiungiXLadder.Image = CType(resources.GetObject("tsbAggiungiXLadder.Image"), System.Drawing.Image)
        Me.tsbAggiungiXLadder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAggiungiXLadder.Name = "tsbAggiungiXLadder"
        Me.tsbAggiungiXLadder.Size = New System.Drawing.Size(29, 22)
        Me.tsbAggiungiXLadder.Text = "ToolStripDropDownButton1"
        '
        'tsmAddXRowLadder
        '
        Me.tsmAddXRowLadder.Image = CType(resources.GetObject("tsmAddXRowLadder.Image"), System.Drawing.Image)
        Me.tsmAddXRowLadder.Name = "tsmAddXRowLadder"
        Me.tsmAddXRowLadder.Size = New System.Drawing.Size(119, 22)
        Me.tsmAddXRowLadder.Text = "Righe"
        '
        'tsmAddXColLadder
        '
        Me.tsmAddXColLadder.Image = CType(resources.GetObject("tsmAddXColLadder.Image"), System.Drawing.Image)
        Me.tsmAddXColLadder.Name = "tsmAddXColLadder"
        Me.tsmAddXColLadder.Size = New System.Drawing.Size(119, 22)
        Me.tsmAddXColLadder.Text = "Colonne"
        '
        'tsbCancellaLadder
        '
        Me.tsbCancellaLadder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCancellaLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDelRowLadder, Me.tsmDelColLadder})
        Me.tsbCancellaLadder.Image = CType(resources.GetObject("tsbCancellaLadder.Image"), System.Drawing.Image)
        Me.tsbCancellaLadder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancellaLadder.Name = "tsbCancellaLadder"
        Me.tsbCancellaLadder.Size = New System.Drawing.Size(29, 22)
        Me.tsbCancellaLadder.Text = "ToolStripDropDownButton3"
        '
        'tsmDelRowLadder
        '
        Me.tsmDelRowLadder.Image = CType(resources.GetObject("tsmDelRowLadder.Image"), System.Drawing.Image)
        Me.tsmDelRowLadder.Name = "tsmDelRowLadder"
        Me.tsmDelRowLadder.Size = New System.Drawing.Size(119, 22)
        Me.tsmDelRowLadder.Text = "&Riga"
        '
        'tsmDelColLadder
        '
        Me.tsmDelColLadder.Image = CType(resources.GetObject("tsmDelColLadder.Image"), System.Drawing.Image)
        Me.tsmDelColLadder.Name = "tsmDelColLadder"
        Me.tsmDelColLadder.Size = New System.Drawing.Size(119, 22)
        Me.tsmDelColLadder.Text = "&Colonna"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
        'tsbMascheraIstruzione
        '
        Me.tsbMascheraIstruzione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMascheraIstruzione.Image = CType(resources.GetObject("tsbMascheraIstruzione.Image"), System.Drawing.Image)
        Me.tsbMascheraIstruzione.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMascheraIstruzione.Name = "tsbMascheraIstruzione"
        Me.tsbMascheraIstruzione.Size = New System.Drawing.Size(23, 22)
        Me.tsbMascheraIstruzione.Text = "Maschera Istruzione"
        '
        'tsbGestioneNetwork
        '
        Me.tsbGestioneNetwork.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbGestioneNetwork.Image = CType(resources.GetObject("tsbGestioneNetwork.Image"), System.Drawing.Image)
        Me.tsbGestioneNetwork.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGestioneNetwork.Name = "tsbGestioneNetwork"
        Me.tsbGestioneNetwork.Size = New System.Drawing.Size(23, 22)
        Me.tsbGestioneNetwork.Text = "Gestione Network"
        '
        'tsbCheckErrori
        '
        Me.tsbCheckErrori.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCheckErrori.Image = CType(resources.GetObject("tsbCheckErrori.Image"), System.Drawing.Image)
        Me.tsbCheckErrori.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCheckErrori.Name = "tsbCheckErrori"
        Me.tsbCheckErrori.Size = New System.Drawing.Size(23, 22)
        Me.tsbCheckErrori.Text = "Check Errori"
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        Me.ToolStripSeparator56.Size = New System.Drawing.Size(6, 25)
        '
        'tsbMostraCommenti
        '
        Me.tsbMostraCommenti.Checked = True
        Me.tsbMostraCommenti.CheckOnClick = True
        Me.tsbMostraCommenti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbMostraCommenti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMostraCommenti.Image = CType(resources.GetObject("tsbMostraCommenti.Image"), System.Drawing.Image)
        Me.tsbMostraCommenti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMostraCommenti.Name = "tsbMostraCommenti"
        Me.tsbMostraCommenti.Size = New System.Drawing.Size(23, 22)
        Me.tsbMostraCommenti.Text = "Mostra Commenti di Linea"
        '
        'tsbLibreriaImmaginiKernel
        '
        Me.tsbLibreriaImmaginiKernel.CheckOnClick = True
        Me.tsbLibreriaImmaginiKernel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLibreriaImmaginiKernel.Image = CType(resources.GetObject("tsbLibreriaImmaginiKernel.Image"), System.Drawing.Image)
        Me.tsbLibreriaImmaginiKernel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLibreriaImmaginiKernel.Name = "tsbLibreriaImmaginiKernel"
        Me.tsbLibreriaImmaginiKernel.Size = New System.Drawing.Size(23, 22)
        Me.tsbLibreriaImmaginiKernel.Text = "Cartella Iniziale = Libreria Immagini Kernel"
        '
        'tsbListaIstruzioni
        '
        Me.tsbListaIstruzioni.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbListaIstruzioni.Image = CType(resources.GetObject("tsbListaIstruzioni.Image"), System.Drawing.Image)
        Me.tsbListaIstruzioni.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbListaIstruzioni.Name = "tsbListaIstruzioni"
        Me.tsbListaIstruzioni.Size = New System.Drawing.Size(23, 22)
        Me.tsbListaIstruzioni.Text = "Lista Istruzioni"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(6, 25)
        '
        'tslGrafica
        '
        Me.tslGrafica.Name = "tslGrafica"
        Me.tslGrafica.Size = New System.Drawing.Size(50, 22)
        Me.tslGrafica.Text = "Grafica :"
        '
        'tsbAllineaGraficoSX
        '
        Me.tsbAllineaGraficoSX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaGraficoSX.Image = CType(resources.GetObject("tsbAllineaGraficoSX.Image"), System.Drawing.Image)
        Me.tsbAllineaGraficoSX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaGraficoSX.Name = "tsbAllineaGraficoSX"
        Me.tsbAllineaGraficoSX.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaGraficoSX.Text = "Allinea a sinistra"
        '
        'tsbAllineaGraficoVERT
        '
        Me.tsbAllineaGraficoVERT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaGraficoVERT.Image = CType(resources.GetObject("tsbAllineaGraficoVERT.Image"), System.Drawing.Image)
        Me.tsbAllineaGraficoVERT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaGraficoVERT.Name = "tsbAllineaGraficoVERT"
        Me.tsbAllineaGraficoVERT.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaGraficoVERT.Text = "Allinea all'asse verticale"
        '
        'tsbAllineaGraficoDX
        '
        Me.tsbAllineaGraficoDX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaGraficoDX.Image = CType(resources.GetObject("tsbAllineaGraficoDX.Image"), System.Drawing.Image)
        Me.tsbAllineaGraficoDX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaGraficoDX.Name = "tsbAllineaGraficoDX"
        Me.tsbAllineaGraficoDX.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaGraficoDX.Text = "Allinea a destra"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAllineaGraficoSU
        '
        Me.tsbAllineaGraficoSU.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaGraficoSU.Image = CType(resources.GetObject("tsbAllineaGraficoSU.Image"), System.Drawing.Image)
        Me.tsbAllineaGraficoSU.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaGraficoSU.Name = "tsbAllineaGraficoSU"
        Me.tsbAllineaGraficoSU.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaGraficoSU.Text = "Allinea in alto"
        '
        'tsbAllineaGraficoORIZ
        '
        Me.tsbAllineaGraficoORIZ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaGraficoORIZ.Image = CType(resources.GetObject("tsbAllineaGraficoORIZ.Image"), System.Drawing.Image)
        Me.tsbAllineaGraficoORIZ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaGraficoORIZ.Name = "tsbAllineaGraficoORIZ"
        Me.tsbAllineaGraficoORIZ.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaGraficoORIZ.Text = "Allinea all'asse orizzontale"
        '
        'tsbAllineaGraficoGIU
        '
        Me.tsbAllineaGraficoGIU.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllineaGraficoGIU.Image = CType(resources.GetObject("tsbAllineaGraficoGIU.Image"), System.Drawing.Image)
        Me.tsbAllineaGraficoGIU.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllineaGraficoGIU.Name = "tsbAllineaGraficoGIU"
        Me.tsbAllineaGraficoGIU.Size = New System.Drawing.Size(23, 22)
        Me.tsbAllineaGraficoGIU.Text = "Allinea in basso"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPrimoPiano
        '
        Me.tsbPrimoPiano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrimoPiano.Image = CType(resources.GetObject("tsbPrimoPiano.Image"), System.Drawing.Image)
        Me.tsbPrimoPiano.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrimoPiano.Name = "tsbPrimoPiano"
        Me.tsbPrimoPiano.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrimoPiano.Text = "Porta in primo piano"
        '
        'tsbSecondoPiano
        '
        Me.tsbSecondoPiano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSecondoPiano.Image = CType(resources.GetObject("tsbSecondoPiano.Image"), System.Drawing.Image)
        Me.tsbSecondoPiano.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSecondoPiano.Name = "tsbSecondoPiano"
        Me.tsbSecondoPiano.Size = New System.Drawing.Size(23, 22)
        Me.tsbSecondoPiano.Text = "Porta in secondo piano"
        '
        'ToolStripModifiche
        '
        Me.ToolStripModifiche.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripModifiche.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripModifiche.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslOggettoSelezionato, Me.tsbInserisci, Me.tsbAggiungi, Me.tsbAggiungiX, Me.tsbCancella, Me.ToolStripSeparator19, Me.tsbTagliaPagina, Me.tsbCopiaPagina, Me.tsbIncollaPagina, Me.ToolStripSeparator20, Me.tsbVai, Me.tsbPrimo, Me.tsbPrecedente, Me.tsbSuccessivo, Me.tsbUltimo, Me.ToolStripSeparator21, Me.tsbCompila, Me.tsbCompilaInvia, Me.tsbInviaApplicazione, Me.tsbCompilaInviaPag, Me.tsbTrasmettiPagine, Me.tsbCompilaInviaPLC, Me.tsbTrasmettiPLC, Me.ToolStripSeparator22, Me.tsbAggiornaBoot, Me.tsbAggiornaSistemaOperativo, Me.ToolStripSeparator24, Me.tslFlag, Me.tscbLingua, Me.ToolStripSeparator25, Me.tslZoom, Me.tsbZoomIn, Me.tscZoom, Me.tsbZoomOut, Me.ToolStripSeparator34, Me.tslTool, Me.tssToolSelezionato, Me.ToolStripSeparator35, Me.tslLadder, Me.tssToolLadder})
        Me.ToolStripModifiche.Location = New System.Drawing.Point(3, 25)
        Me.ToolStripModifiche.Name = "ToolStripModifiche"
        Me.ToolStripModifiche.Size = New System.Drawing.Size(934, 25)
        Me.ToolStripModifiche.TabIndex = 1
        '
        'tslOggettoSelezionato
        '
        Me.tslOggettoSelezionato.Image = CType(resources.GetObject("tslOggettoSelezionato.Image"), System.Drawing.Image)
        Me.tslOggettoSelezionato.Name = "tslOggettoSelezionato"
        Me.tslOggettoSelezionato.Size = New System.Drawing.Size(65, 22)
        Me.tslOggettoSelezionato.Text = "Pagine :"
        '
        'tsbInserisci
        '
        Me.tsbInserisci.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInserisci.Image = CType(resources.GetObject("tsbInserisci.Image"), System.Drawing.Image)
        Me.tsbInserisci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInserisci.Name = "tsbInserisci"
        Me.tsbInserisci.Size = New System.Drawing.Size(23, 22)
        Me.tsbInserisci.Text = "Inserisci"
        '
        'tsbAggiungi
        '
        Me.tsbAggiungi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAggiungi.Image = CType(resources.GetObject("tsbAggiungi.Image"), System.Drawing.Image)
        Me.tsbAggiungi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAggiungi.Name = "tsbAggiungi"
        Me.tsbAggiungi.Size = New System.Drawing.Size(23, 22)
        Me.tsbAggiungi.Text = "Aggiungi"
        '
        'tsbAggiungiX
        '
        Me.tsbAggiungiX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAggiungiX.Image = CType(resources.GetObject("tsbAggiungiX.Image"), System.Drawing.Image)
        Me.tsbAggiungiX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAggiungiX.Name = "tsbAggiungiX"
        Me.tsbAggiungiX.Size = New System.Drawing.Size(23, 22)
        Me.tsbAggiungiX.Text = "Aggiungi X"
        '
        'tsbCancella
        '
        Me.tsbCancella.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCancella.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCancellaSelezione, Me.tsbCancellaX})
        Me.tsbCancella.Image = CType(resources.GetObject("tsbCancella.Image"), System.Drawing.Image)
        Me.tsbCancella.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancella.Name = "tsbCancella"
        Me.tsbCancella.Size = New System.Drawing.Size(32, 22)
        Me.tsbCancella.Text = "Cancella"
        '
        'tsbCancellaSelezione
        '
        Me.tsbCancellaSelezione.Image = CType(resources.GetObject("tsbCancellaSelezione.Image"), System.Drawing.Image)
        Me.tsbCancellaSelezione.Name = "tsbCancellaSelezione"
        Me.tsbCancellaSelezione.Size = New System.Drawing.Size(172, 22)
        Me.tsbCancellaSelezione.Text = "Pagina Selezionata"
        '
        'tsbCancellaX
        '
        Me.tsbCancellaX.Image = CType(resources.GetObject("tsbCancellaX.Image"), System.Drawing.Image)
        Me.tsbCancellaX.Name = "tsbCancellaX"
        Me.tsbCancellaX.Size = New System.Drawing.Size(172, 22)
        Me.tsbCancellaX.Text = "X Pagine"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTagliaPagina
        '
        Me.tsbTagliaPagina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTagliaPagina.Image = CType(resources.GetObject("tsbTagliaPagina.Image"), System.Drawing.Image)
        Me.tsbTagliaPagina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTagliaPagina.Name = "tsbTagliaPagina"
        Me.tsbTagliaPagina.Size = New System.Drawing.Size(23, 22)
        Me.tsbTagliaPagina.Text = "Taglia Pagina"
        '
        'tsbCopiaPagina
        '
        Me.tsbCopiaPagina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopiaPagina.Image = CType(resources.GetObject("tsbCopiaPagina.Image"), System.Drawing.Image)
        Me.tsbCopiaPagina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopiaPagina.Name = "tsbCopiaPagina"
        Me.tsbCopiaPagina.Size = New System.Drawing.Size(23, 22)
        Me.tsbCopiaPagina.Text = "Copia Pagina"
        '
        'tsbIncollaPagina
        '
        Me.tsbIncollaPagina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbIncollaPagina.Image = CType(resources.GetObject("tsbIncollaPagina.Image"), System.Drawing.Image)
        Me.tsbIncollaPagina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbIncollaPagina.Name = "tsbIncollaPagina"
    End Sub

End Class
