Partial Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.StatusStripMain.SuspendLayout()
        Me.MenuStripMain.SuspendLayout()
        Me.MainToolStripContainer.ContentPanel.SuspendLayout()
        Me.MainToolStripContainer.TopToolStripPanel.SuspendLayout()
        Me.MainToolStripContainer.SuspendLayout()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainSplitContainerHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitContainerHorizontal.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainerHorizontal.Panel1.SuspendLayout()
        CType(Me.MainSplitContainerHorizontal.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainerHorizontal.Panel2.SuspendLayout()
        Me.MainSplitContainerHorizontal.SuspendLayout()
        CType(Me.GroupGestioneProgetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupGestioneProgetto.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupGestioneProgetto.Panel.SuspendLayout()
        Me.GroupGestioneProgetto.SuspendLayout()
        CType(Me.SplitContainerGestioneProgetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerGestioneProgetto.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerGestioneProgetto.Panel1.SuspendLayout()
        CType(Me.SplitContainerGestioneProgetto.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerGestioneProgetto.Panel2.SuspendLayout()
        Me.SplitContainerGestioneProgetto.SuspendLayout()
        Me.ContextMenuGestPrj.SuspendLayout()
        CType(Me.GroupFinestraProprieta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupFinestraProprieta.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupFinestraProprieta.Panel.SuspendLayout()
        Me.GroupFinestraProprieta.SuspendLayout()
        CType(Me.PanelSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSelect.SuspendLayout()
        CType(Me.cmbListaOggettiGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelLadder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLadder.SuspendLayout()
        CType(Me.PanelText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelText.SuspendLayout()
        CType(Me.cmbColonna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRiga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGraph.SuspendLayout()
        CType(Me.cmbOggettoSelezionato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxSpicchi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitContainerVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitContainerVertical.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainerVertical.Panel1.SuspendLayout()
        CType(Me.MainSplitContainerVertical.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainerVertical.Panel2.SuspendLayout()
        Me.MainSplitContainerVertical.SuspendLayout()
        CType(Me.GroupDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupDisplay.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupDisplay.Panel.SuspendLayout()
        Me.GroupDisplay.SuspendLayout()
        CType(Me.SplitContainerDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerDisplay.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDisplay.Panel1.SuspendLayout()
        CType(Me.SplitContainerDisplay.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDisplay.Panel2.SuspendLayout()
        Me.SplitContainerDisplay.SuspendLayout()
        CType(Me.picHelpPagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPagine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picPagine.SuspendLayout()
        CType(Me.picLed27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayPagine.SuspendLayout()
        CType(Me.picLedC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPagineGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLedE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLed11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripPagine.SuspendLayout()
        CType(Me.kryptonGroupMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kryptonGroupMain.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kryptonGroupMain.Panel.SuspendLayout()
        Me.kryptonGroupMain.SuspendLayout()
        CType(Me.SplitContainerPLC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerPLC.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerPLC.Panel1.SuspendLayout()
        CType(Me.SplitContainerPLC.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerPLC.Panel2.SuspendLayout()
        Me.SplitContainerPLC.SuspendLayout()
        CType(Me.dgvLinkPagina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerListaIstruzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerListaIstruzioni.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerListaIstruzioni.Panel1.SuspendLayout()
        CType(Me.SplitContainerListaIstruzioni.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerListaIstruzioni.Panel2.SuspendLayout()
        Me.SplitContainerListaIstruzioni.SuspendLayout()
        CType(Me.picHelpPLC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerLadder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerLadder.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerLadder.Panel1.SuspendLayout()
        CType(Me.SplitContainerLadder.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerLadder.Panel2.SuspendLayout()
        Me.SplitContainerLadder.SuspendLayout()
        CType(Me.khgLadder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.khgLadder.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.khgLadder.Panel.SuspendLayout()
        Me.khgLadder.SuspendLayout()
        CType(Me.SplitContainerNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerNetwork.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerNetwork.Panel1.SuspendLayout()
        CType(Me.SplitContainerNetwork.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerNetwork.Panel2.SuspendLayout()
        Me.SplitContainerNetwork.SuspendLayout()
        CType(Me.dgvNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCommLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripLadder.SuspendLayout()
        CType(Me.GroupCasellaStrumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupCasellaStrumenti.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupCasellaStrumenti.Panel.SuspendLayout()
        Me.GroupCasellaStrumenti.SuspendLayout()
        CType(Me.PanelDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDebugger.SuspendLayout()
        CType(Me.SplitContainerDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerDebugger.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDebugger.Panel1.SuspendLayout()
        CType(Me.SplitContainerDebugger.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDebugger.Panel2.SuspendLayout()
        Me.SplitContainerDebugger.SuspendLayout()
        CType(Me.PanelSerRem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSerRem.SuspendLayout()
        CType(Me.dgvDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelVarPagina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVarPagina.SuspendLayout()
        CType(Me.KryptonSplitContainerVarPag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainerVarPag.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainerVarPag.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainerVarPag.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainerVarPag.Panel2.SuspendLayout()
        Me.KryptonSplitContainerVarPag.SuspendLayout()
        CType(Me.PanelStrumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStrumenti.SuspendLayout()
        CType(Me.PanelStrumentiInside, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStrumentiInside.SuspendLayout()
        CType(Me.gbColori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbColori.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbColori.Panel.SuspendLayout()
        Me.gbColori.SuspendLayout()
        CType(Me.gbFormaPulsanteTouch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbFormaPulsanteTouch.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFormaPulsanteTouch.Panel.SuspendLayout()
        Me.gbFormaPulsanteTouch.SuspendLayout()
        CType(Me.PanelTrova, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTrova.SuspendLayout()
        CType(Me.picTrovaBig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCerca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlTrova.SuspendLayout()
        Me.TabTrova.SuspendLayout()
        Me.TabSostituisci.SuspendLayout()
        CType(Me.GroupBoxImpostazioniTrova, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpostazioniTrova.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxImpostazioniTrova.Panel.SuspendLayout()
        Me.GroupBoxImpostazioniTrova.SuspendLayout()
        CType(Me.GroupBoxInfoTrova, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxInfoTrova.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInfoTrova.Panel.SuspendLayout()
        Me.GroupBoxInfoTrova.SuspendLayout()
        CType(Me.PanelVarFB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVarFB.SuspendLayout()
        CType(Me.SplitContainerVarFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerVarFB.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerVarFB.Panel1.SuspendLayout()
        CType(Me.SplitContainerVarFB.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerVarFB.Panel2.SuspendLayout()
        Me.SplitContainerVarFB.SuspendLayout()
        CType(Me.picHelpFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvVarFB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripStandard.SuspendLayout()
        Me.ToolStripModifiche.SuspendLayout()
        CType(Me.CheckSetKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckSetDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DLC_Manager
        '
        Me.DLC_Manager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
        '
        'StatusStripMain
        '
        Me.StatusStripMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLinguaPC, _
                Me.tssSeparator1, _
                Me.tssSelCOM, _
                Me.tssSeparator2, _
                Me.tssBaudRateOnline, _
                Me.tssSeparator3, _
                Me.tssTastiera, _
                Me.tssSeparator4, _
                Me.tssIcone, _
                Me.tssSeparator5, _
                Me.tssTema, _
                Me.tssSeparator6, _
                Me.tssRisorseAttive, _
                Me.tssSeparator7, _
                Me.tssModem})
        Me.StatusStripMain.Location = New System.Drawing.Point(0, 715)
        Me.StatusStripMain.Name = "StatusStripMain"
        Me.StatusStripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStripMain.Size = New System.Drawing.Size(1246, 22)
        Me.StatusStripMain.TabIndex = 5
        Me.StatusStripMain.Text = "statusStrip1"
        '
        'tssLinguaPC
        '
        Me.tssLinguaPC.Image = CType(resources.GetObject("tssLinguaPC.Image"), System.Drawing.Image)
        Me.tssLinguaPC.Name = "tssLinguaPC"
        Me.tssLinguaPC.Size = New System.Drawing.Size(125, 17)
        Me.tssLinguaPC.Text = "Lingua PC : Italiano"
        '
        'tssSeparator1
        '
        Me.tssSeparator1.Name = "tssSeparator1"
        Me.tssSeparator1.Size = New System.Drawing.Size(10, 17)
        Me.tssSeparator1.Text = "|"
        '
        'tssSelCOM
        '
        Me.tssSelCOM.Image = CType(resources.GetObject("tssSelCOM.Image"), System.Drawing.Image)
        Me.tssSelCOM.LinkColor = System.Drawing.SystemColors.ControlLight
        Me.tssSelCOM.Name = "tssSelCOM"
        Me.tssSelCOM.Size = New System.Drawing.Size(128, 17)
        Me.tssSelCOM.Text = "Porta COM : COM 1"
        '
        'tssSeparator2
        '
        Me.tssSeparator2.Name = "tssSeparator2"
        Me.tssSeparator2.Size = New System.Drawing.Size(10, 17)
        Me.tssSeparator2.Text = "|"
        '
        'tssBaudRateOnline
        '
        Me.tssBaudRateOnline.Image = CType(resources.GetObject("tssBaudRateOnline.Image"), System.Drawing.Image)
        Me.tssBaudRateOnline.Name = "tssBaudRateOnline"
        Me.tssBaudRateOnline.Size = New System.Drawing.Size(159, 17)
        Me.tssBaudRateOnline.Text = "Baud Rate Online : 115200"
        '
        'tssSeparator3
        '
        Me.tssSeparator3.Name = "tssSeparator3"
        Me.tssSeparator3.Size = New System.Drawing.Size(10, 17)
        Me.tssSeparator3.Text = "|"
        '
        'tssTastiera
        '
        Me.tssTastiera.Image = CType(resources.GetObject("tssTastiera.Image"), System.Drawing.Image)
        Me.tssTastiera.LinkColor = System.Drawing.SystemColors.ControlLight
        Me.tssTastiera.Name = "tssTastiera"
        Me.tssTastiera.Size = New System.Drawing.Size(118, 17)
        Me.tssTastiera.Text = "Tastiera : Standard"
        '
        'tssSeparator4
        '
        Me.tssSeparator4.Name = "tssSeparator4"
        Me.tssSeparator4.Size = New System.Drawing.Size(10, 17)
        Me.tssSeparator4.Text = "|"
        '
        'tssIcone
        '
        Me.tssIcone.Image = CType(resources.GetObject("tssIcone.Image"), System.Drawing.Image)
        Me.tssIcone.Name = "tssIcone"
        Me.tssIcone.Size = New System.Drawing.Size(96, 17)
        Me.tssIcone.Text = "Icone : Grandi"
        '
        'tssSeparator5
        '
        Me.tssSeparator5.Name = "tssSeparator5"
        Me.tssSeparator5.Size = New System.Drawing.Size(10, 17)
        Me.tssSeparator5.Text = "|"
        '
        'tssTema
        '
        Me.tssTema.Image = CType(resources.GetObject("tssTema.Image"), System.Drawing.Image)
        Me.tssTema.Name = "tssTema"
        Me.tssTema.Size = New System.Drawing.Size(168, 17)
        Me.tssTema.Text = "Tema del Programma : Blue"
        '
        'tssSeparator6
        '
        Me.tssSeparator6.Name = "tssSeparator6"
        Me.tssSeparator6.Size = New System.Drawing.Size(10, 18)
        Me.tssSeparator6.Text = "|"
        Me.tssSeparator6.Visible = False
        '
        'tssRisorseAttive
        '
        Me.tssRisorseAttive.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tssRisorseAttive.Image = CType(resources.GetObject("tssRisorseAttive.Image"), System.Drawing.Image)
        Me.tssRisorseAttive.Name = "tssRisorseAttive"
        Me.tssRisorseAttive.Size = New System.Drawing.Size(119, 18)
        Me.tssRisorseAttive.Text = "RISORSE ATTIVE"
        Me.tssRisorseAttive.Visible = False
        '
        'tssSeparator7
        '
        Me.tssSeparator7.Name = "tssSeparator7"
        Me.tssSeparator7.Size = New System.Drawing.Size(10, 18)
        Me.tssSeparator7.Text = "|"
        Me.tssSeparator7.Visible = False
        '
        'tssModem
        '
        Me.tssModem.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tssModem.Image = CType(resources.GetObject("tssModem.Image"), System.Drawing.Image)
        Me.tssModem.Name = "tssModem"
        Me.tssModem.Size = New System.Drawing.Size(125, 18)
        Me.tssModem.Text = "Modem Connesso!"
        Me.tssModem.Visible = False
        '
        'MenuStripMain
        '
        Me.MenuStripMain.AllowItemReorder = True
        Me.MenuStripMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmModifica, Me.tsmLingua, Me.tsmVisualizza, Me.tsmProgetto, Me.tsmRisorse, Me.tsmStrumenti, Me.tsmLink, Me.tsmLadder, Me.tsmOpzioni, Me.tsmGestioneModem, Me.tsmHTML, Me.tsmEditor, Me.tsmQuestion})
        Me.MenuStripMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.MenuStripMain.Size = New System.Drawing.Size(1246, 24)
        Me.MenuStripMain.TabIndex = 0
        Me.MenuStripMain.Text = "MenuStrip"
        '
        'tsmFile
        '
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNuovo, Me.tsmApri, Me.tsmNuovaLista, Me.toolStripSeparator, Me.tsmSalva, Me.tsmSalvaConNome, Me.ToolStripSeparator9, Me.tsmAutoSave, Me.toolStripSeparator1, Me.tsmStampa, Me.toolStripSeparator2, Me.tsmImportaTesti, Me.tsmEsportaTesti, Me.tsmGestioneTesti, Me.ToolStripSeparator10, Me.tsmLeggiEEprom, Me.tsmScriviEEprom, Me.ToolStripSeparator66, Me.tsmModeEth, Me.tsmShowConfEth, Me.tsmConfigProtEth, Me.tsmConfigurazioneWiFi, Me.ToolStripSeparator77, Me.tsmSetDefault, Me.ToolStripSeparator11, Me.tsmSalvaElencoVarDebug, Me.tsmCaricaElencoVarDebug, Me.ToolStripSeparator59, Me.tsmBloccoFunzione, Me.ToolStripSeparator60, Me.tsmEraseFlash, Me.ToolStripSeparator69, Me.tsmRecentFile1, Me.tsmRecentFile2, Me.tsmRecentFile3, Me.tsmRecentFile4, Me.ToolStripMenuItem1, Me.tsmEsci})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(37, 20)
        Me.tsmFile.Text = "&File"
        '
        'tsmNuovo
        '
        Me.tsmNuovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmNuovo.Name = "tsmNuovo"
        Me.tsmNuovo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmNuovo.Size = New System.Drawing.Size(374, 22)
        Me.tsmNuovo.Text = "&Nuovo"
        '
        'tsmApri
        '
        Me.tsmApri.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmApri.Name = "tsmApri"
        Me.tsmApri.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmApri.Size = New System.Drawing.Size(374, 22)
        Me.tsmApri.Text = "&Apri"
        '
        'tsmNuovaLista
        '
        Me.tsmNuovaLista.Name = "tsmNuovaLista"
        Me.tsmNuovaLista.Size = New System.Drawing.Size(374, 22)
        Me.tsmNuovaLista.Text = "Seleziona nuova Lista Istruzioni"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(371, 6)
        '
        'tsmSalva
        '
        Me.tsmSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmSalva.Name = "tsmSalva"
        Me.tsmSalva.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.tsmSalva.Size = New System.Drawing.Size(374, 22)
        Me.tsmSalva.Text = "&Save"
        '
        'tsmSalvaConNome
        '
        Me.tsmSalvaConNome.Name = "tsmSalvaConNome"
        Me.tsmSalvaConNome.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.tsmSalvaConNome.Size = New System.Drawing.Size(374, 22)
        Me.tsmSalvaConNome.Text = "Save &con nome..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(371, 6)
        '
        'tsmAutoSave
        '
        Me.tsmAutoSave.Checked = True
        Me.tsmAutoSave.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmAutoSave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstMinAutoSave, Me.tscMinAutoSave})
        Me.tsmAutoSave.Name = "tsmAutoSave"
        Me.tsmAutoSave.Size = New System.Drawing.Size(374, 22)
        Me.tsmAutoSave.Text = "&Salvataggio Automatico"
        '
        'tstMinAutoSave
        '
        Me.tstMinAutoSave.Name = "tstMinAutoSave"
        Me.tstMinAutoSave.Size = New System.Drawing.Size(274, 22)
        Me.tstMinAutoSave.Text = "Salva automaticamente ogni: (minuti)"
        '
        'tscMinAutoSave
        '
        Me.tscMinAutoSave.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscMinAutoSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscMinAutoSave.Items.AddRange(New Object() {" 1 min.", " 2 min.", " 3 min.", " 4 min.", " 5 min.", " 6 min.", " 7 min.", " 8 min.", " 9 min.", "10 min.", "15 min.", "20 min.", "25 min.", "30 min.", "40 min.", "50 min.", "60 min."})
        Me.tscMinAutoSave.Name = "tscMinAutoSave"
        Me.tscMinAutoSave.Size = New System.Drawing.Size(121, 23)
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(371, 6)
        '
        'tsmStampa
        '
        Me.tsmStampa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmStampa.Name = "tsmStampa"
        Me.tsmStampa.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.tsmStampa.Size = New System.Drawing.Size(374, 22)
        Me.tsmStampa.Text = "S&tampa"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(371, 6)
        '
        'tsmImportaTesti
        '
        Me.tsmImportaTesti.Name = "tsmImportaTesti"
        Me.tsmImportaTesti.Size = New System.Drawing.Size(374, 22)
        Me.tsmImportaTesti.Text = "&Importa Testi"
        Me.tsmImportaTesti.Visible = False
        '
        'tsmEsportaTesti
        '
        Me.tsmEsportaTesti.Name = "tsmEsportaTesti"
        Me.tsmEsportaTesti.Size = New System.Drawing.Size(374, 22)
        Me.tsmEsportaTesti.Text = "E&sporta Testi"
        Me.tsmEsportaTesti.Visible = False
        '
        'tsmGestioneTesti
        '
        Me.tsmGestioneTesti.Name = "tsmGestioneTesti"
        Me.tsmGestioneTesti.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.tsmGestioneTesti.Size = New System.Drawing.Size(374, 22)
        Me.tsmGestioneTesti.Text = "&Gestione Testi progetto"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(371, 6)
        '
        'tsmLeggiEEprom
        '
        Me.tsmLeggiEEprom.Name = "tsmLeggiEEprom"
        Me.tsmLeggiEEprom.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.tsmLeggiEEprom.Size = New System.Drawing.Size(374, 22)
        Me.tsmLeggiEEprom.Text = "&Leggi EEprom"
        '
        'tsmScriviEEprom
        '
        Me.tsmScriviEEprom.Name = "tsmScriviEEprom"
        Me.tsmScriviEEprom.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.tsmScriviEEprom.Size = New System.Drawing.Size(374, 22)
        Me.tsmScriviEEprom.Text = "Sc&rivi EEprom"
        '
        'ToolStripSeparator66
        '
        Me.ToolStripSeparator66.Name = "ToolStripSeparator66"
        Me.ToolStripSeparator66.Size = New System.Drawing.Size(371, 6)
        '
        'tsmModeEth
        '
        Me.tsmModeEth.Name = "tsmModeEth"
        Me.tsmModeEth.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.tsmModeEth.Size = New System.Drawing.Size(374, 22)
        Me.tsmModeEth.Text = "&Imposta Modalità Ethernet"
        '
        'tsmShowConfEth
        '
        Me.tsmShowConfEth.Name = "tsmShowConfEth"
        Me.tsmShowConfEth.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmShowConfEth.Size = New System.Drawing.Size(374, 22)
        Me.tsmShowConfEth.Text = "&Mostra Configurazione Porta Ethernet"
        '
        'tsmConfigProtEth
        '
        Me.tsmConfigProtEth.Name = "tsmConfigProtEth"
        Me.tsmConfigProtEth.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.tsmConfigProtEth.Size = New System.Drawing.Size(374, 22)
        Me.tsmConfigProtEth.Text = "Configurazione Protocolli Ethernet"
        '
        'tsmConfigurazioneWiFi
        '
        Me.tsmConfigurazioneWiFi.Name = "tsmConfigurazioneWiFi"
        Me.tsmConfigurazioneWiFi.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.tsmConfigurazioneWiFi.Size = New System.Drawing.Size(374, 22)
        Me.tsmConfigurazioneWiFi.Text = "Configurazione WiFi - SPW"
        '
        'ToolStripSeparator77
        '
        Me.ToolStripSeparator77.Name = "ToolStripSeparator77"
        Me.ToolStripSeparator77.Size = New System.Drawing.Size(371, 6)
        '
        'tsmSetDefault
        '
        Me.tsmSetDefault.Name = "tsmSetDefault"
        Me.tsmSetDefault.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.tsmSetDefault.Size = New System.Drawing.Size(374, 22)
        Me.tsmSetDefault.Text = "Set Default da Remoto"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(371, 6)
        '
        'tsmSalvaElencoVarDebug
        '
        Me.tsmSalvaElencoVarDebug.Name = "tsmSalvaElencoVarDebug"
        Me.tsmSalvaElencoVarDebug.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmSalvaElencoVarDebug.Size = New System.Drawing.Size(374, 22)
        Me.tsmSalvaElencoVarDebug.Text = "Salva Elenco Variabili Debug"
        '
        'tsmCaricaElencoVarDebug
        '
        Me.tsmCaricaElencoVarDebug.Name = "tsmCaricaElencoVarDebug"
        Me.tsmCaricaElencoVarDebug.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.tsmCaricaElencoVarDebug.Size = New System.Drawing.Size(374, 22)
        Me.tsmCaricaElencoVarDebug.Text = "Carica Elenco Variabili Debug"
        '
        'ToolStripSeparator59
        '
        Me.ToolStripSeparator59.Name = "ToolStripSeparator59"
        Me.ToolStripSeparator59.Size = New System.Drawing.Size(371, 6)
        '
        'tsmBloccoFunzione
        '
        Me.tsmBloccoFunzione.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSalvaBloccoFunzione, Me.tsmCaricaBloccoFunzione})
        Me.tsmBloccoFunzione.Name = "tsmBloccoFunzione"
        Me.tsmBloccoFunzione.Size = New System.Drawing.Size(374, 22)
        Me.tsmBloccoFunzione.Text = "Blocco Funzione"
        Me.tsmBloccoFunzione.Visible = False
        '
        'tsmSalvaBloccoFunzione
        '
        Me.tsmSalvaBloccoFunzione.Name = "tsmSalvaBloccoFunzione"
        Me.tsmSalvaBloccoFunzione.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.tsmSalvaBloccoFunzione.Size = New System.Drawing.Size(340, 22)
        Me.tsmSalvaBloccoFunzione.Text = "Salva Blocco Funzione da File"
        '
        'tsmCaricaBloccoFunzione
        '
        Me.tsmCaricaBloccoFunzione.Name = "tsmCaricaBloccoFunzione"
        Me.tsmCaricaBloccoFunzione.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.tsmCaricaBloccoFunzione.Size = New System.Drawing.Size(340, 22)
        Me.tsmCaricaBloccoFunzione.Text = "Carica Blocco Funzione da File"
        '
        'ToolStripSeparator60
        '
        Me.ToolStripSeparator60.Name = "ToolStripSeparator60"
        Me.ToolStripSeparator60.Size = New System.Drawing.Size(371, 6)
        Me.ToolStripSeparator60.Visible = False
        '
        'tsmEraseFlash
        '
        Me.tsmEraseFlash.Name = "tsmEraseFlash"
        Me.tsmEraseFlash.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsmEraseFlash.Size = New System.Drawing.Size(374, 22)
        Me.tsmEraseFlash.Text = "Cancellazione Completa della Flash"
        '
        'ToolStripSeparator69
        '
        Me.ToolStripSeparator69.Name = "ToolStripSeparator69"
        Me.ToolStripSeparator69.Size = New System.Drawing.Size(371, 6)
        '
        'tsmRecentFile1
        '
        Me.tsmRecentFile1.Name = "tsmRecentFile1"
        Me.tsmRecentFile1.Size = New System.Drawing.Size(374, 22)
        Me.tsmRecentFile1.Text = "x"
        '
        'tsmRecentFile2
        '
        Me.tsmRecentFile2.Name = "tsmRecentFile2"
        Me.tsmRecentFile2.Size = New System.Drawing.Size(374, 22)
        Me.tsmRecentFile2.Text = "x"
        '
        'tsmRecentFile3
        '
        Me.tsmRecentFile3.Name = "tsmRecentFile3"
        Me.tsmRecentFile3.Size = New System.Drawing.Size(374, 22)
        Me.tsmRecentFile3.Text = "x"
        '
        'tsmRecentFile4
        '
        Me.tsmRecentFile4.Name = "tsmRecentFile4"
        Me.tsmRecentFile4.Size = New System.Drawing.Size(374, 22)
        Me.tsmRecentFile4.Text = "x"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(371, 6)
        '
        'tsmEsci
        '
        Me.tsmEsci.Name = "tsmEsci"
        Me.tsmEsci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.tsmEsci.Size = New System.Drawing.Size(374, 22)
        Me.tsmEsci.Text = "E&sci"
        '
        'tsmModifica
        '
        Me.tsmModifica.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAnnulla, Me.tsmRipeti, Me.ToolStripSeparator12, Me.tsmTaglia, Me.tsmCopia, Me.tsmIncolla, Me.tsmIncollaInserisci, Me.ToolStripSeparator13, Me.tsmTagliaPagina, Me.tsmCopiaPagina, Me.tsmIncollaPagina, Me.ToolStripSeparator14, Me.tsmInserisci, Me.tsmAggiungi, Me.tsmAggiungiX, Me.tsmCancella})
        Me.tsmModifica.Name = "tsmModifica"
        Me.tsmModifica.Size = New System.Drawing.Size(66, 20)
        Me.tsmModifica.Text = "&Modifica"
        '
        'tsmAnnulla
        '
        Me.tsmAnnulla.Name = "tsmAnnulla"
        Me.tsmAnnulla.ShortcutKeyDisplayString = ""
        Me.tsmAnnulla.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.tsmAnnulla.Size = New System.Drawing.Size(219, 22)
        Me.tsmAnnulla.Text = "&Annulla"
        '
        'tsmRipeti
        '
        Me.tsmRipeti.Name = "tsmRipeti"
        Me.tsmRipeti.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.tsmRipeti.Size = New System.Drawing.Size(219, 22)
        Me.tsmRipeti.Text = "&Ripeti"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(216, 6)
        '
        'tsmTaglia
        '
        Me.tsmTaglia.Name = "tsmTaglia"
        Me.tsmTaglia.Size = New System.Drawing.Size(219, 22)
        Me.tsmTaglia.Text = "&Taglia"
        '
        'tsmCopia
        '
        Me.tsmCopia.Name = "tsmCopia"
        Me.tsmCopia.Size = New System.Drawing.Size(219, 22)
        Me.tsmCopia.Text = "&Copia"
        '
        'tsmIncolla
        '
        Me.tsmIncolla.Name = "tsmIncolla"
        Me.tsmIncolla.Size = New System.Drawing.Size(219, 22)
        Me.tsmIncolla.Text = "&Incolla"
        '
        'tsmIncollaInserisci
        '
        Me.tsmIncollaInserisci.Name = "tsmIncollaInserisci"
        Me.tsmIncollaInserisci.Size = New System.Drawing.Size(219, 22)
        Me.tsmIncollaInserisci.Text = "Incolla + Inserisci"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(216, 6)
        '
        'tsmTagliaPagina
        '
        Me.tsmTagliaPagina.Name = "tsmTagliaPagina"
        Me.tsmTagliaPagina.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.tsmTagliaPagina.Size = New System.Drawing.Size(219, 22)
        Me.tsmTagliaPagina.Text = "&Taglia Pagina"
        '
        'tsmCopiaPagina
        '
        Me.tsmCopiaPagina.Name = "tsmCopiaPagina"
        Me.tsmCopiaPagina.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.tsmCopiaPagina.Size = New System.Drawing.Size(219, 22)
        Me.tsmCopiaPagina.Text = "&Copia Pagina"
        '
        'tsmIncollaPagina
        '
        Me.tsmIncollaPagina.Name = "tsmIncollaPagina"
        Me.tsmIncollaPagina.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.tsmIncollaPagina.Size = New System.Drawing.Size(219, 22)
        Me.tsmIncollaPagina.Text = "&Incolla Pagina"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(216, 6)
        '
        'tsmInserisci
        '
        Me.tsmInserisci.Name = "tsmInserisci"
        Me.tsmInserisci.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsmInserisci.Size = New System.Drawing.Size(219, 22)
        Me.tsmInserisci.Text = "&Inserisci"
        '
        'tsmAggiungi
        '
        Me.tsmAggiungi.Name = "tsmAggiungi"
        Me.tsmAggiungi.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmAggiungi.Size = New System.Drawing.Size(219, 22)
        Me.tsmAggiungi.Text = "&Aggiungi"
        '
        'tsmAggiungiX
        '
        Me.tsmAggiungiX.Name = "tsmAggiungiX"
        Me.tsmAggiungiX.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.tsmAggiungiX.Size = New System.Drawing.Size(219, 22)
        Me.tsmAggiungiX.Text = "Aggiungi &X"
        '
        'tsmCancella
        '
        Me.tsmCancella.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCancellaSelezione, Me.tsmCancellaX})
        Me.tsmCancella.Name = "tsmCancella"
        Me.tsmCancella.Size = New System.Drawing.Size(219, 22)
        Me.tsmCancella.Text = "&Cancella"
        '
        'tsmCancellaSelezione
        '
        Me.tsmCancellaSelezione.Name = "tsmCancellaSelezione"
        Me.tsmCancellaSelezione.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.tsmCancellaSelezione.Size = New System.Drawing.Size(218, 22)
        Me.tsmCancellaSelezione.Text = "Pagina Selezionata"
        '
        'tsmCancellaX
        '
        Me.tsmCancellaX.Name = "tsmCancellaX"
        Me.tsmCancellaX.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.tsmCancellaX.Size = New System.Drawing.Size(218, 22)
        Me.tsmCancellaX.Text = "X Pagine"
        '
        'tsmLingua
        '
        Me.tsmLingua.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAggiungiLingua, Me.tsmEliminaLingua, Me.tsmRinominaLingua})
        Me.tsmLingua.Name = "tsmLingua"
        Me.tsmLingua.Size = New System.Drawing.Size(55, 20)
        Me.tsmLingua.Text = "Lingua"
        '
        'tsmAggiungiLingua
        '
        Me.tsmAggiungiLingua.Name = "tsmAggiungiLingua"
        Me.tsmAggiungiLingua.Size = New System.Drawing.Size(211, 22)
        Me.tsmAggiungiLingua.Text = "&Inserisci nuova Lingua"
        '
        'tsmEliminaLingua
        '
        Me.tsmEliminaLingua.Name = "tsmEliminaLingua"
        Me.tsmEliminaLingua.Size = New System.Drawing.Size(211, 22)
        Me.tsmEliminaLingua.Text = "&Elimina Lingua corrente"
        '
        'tsmRinominaLingua
        '
        Me.tsmRinominaLingua.Name = "tsmRinominaLingua"
        Me.tsmRinominaLingua.Size = New System.Drawing.Size(211, 22)
        Me.tsmRinominaLingua.Text = "&Rinomina Lingua corrente"
        '
        'tsmVisualizza
        '
        Me.tsmVisualizza.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmVai, Me.tsmPrimo, Me.tsmPrecedente, Me.tsmSuccessivo, Me.tsmUltimo, Me.ToolStripSeparator36, Me.tsmInfomazioniProgetto, Me.toolStripSeparator3, Me.tsmFinestraGestioneProgetto, Me.tsmCasellaStrumenti, Me.tsmImpostazioniPagine, Me.tsmFinestraProprieta, Me.toolStripSeparator4, Me.tsmTrova, Me.tsmIndirizziVariabili})
        Me.tsmVisualizza.Name = "tsmVisualizza"
        Me.tsmVisualizza.Size = New System.Drawing.Size(69, 20)
        Me.tsmVisualizza.Text = "&Visualizza"
        '
        'tsmVai
        '
        Me.tsmVai.Name = "tsmVai"
        Me.tsmVai.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.tsmVai.Size = New System.Drawing.Size(287, 22)
        Me.tsmVai.Text = "Vai"
        '
        'tsmPrimo
        '
        Me.tsmPrimo.Name = "tsmPrimo"
        Me.tsmPrimo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.tsmPrimo.Size = New System.Drawing.Size(287, 22)
        Me.tsmPrimo.Text = "Primo"
        '
        'tsmPrecedente
        '
        Me.tsmPrecedente.Name = "tsmPrecedente"
        Me.tsmPrecedente.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.tsmPrecedente.Size = New System.Drawing.Size(287, 22)
        Me.tsmPrecedente.Text = "Precedente"
        '
        'tsmSuccessivo
        '
        Me.tsmSuccessivo.Name = "tsmSuccessivo"
        Me.tsmSuccessivo.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.tsmSuccessivo.Size = New System.Drawing.Size(287, 22)
        Me.tsmSuccessivo.Text = "Successivo"
        '
        'tsmUltimo
        '
        Me.tsmUltimo.Name = "tsmUltimo"
        Me.tsmUltimo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.tsmUltimo.Size = New System.Drawing.Size(287, 22)
        Me.tsmUltimo.Text = "Ultimo"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(284, 6)
        '
        'tsmInfomazioniProgetto
        '
        Me.tsmInfomazioniProgetto.Name = "tsmInfomazioniProgetto"
        Me.tsmInfomazioniProgetto.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsmInfomazioniProgetto.Size = New System.Drawing.Size(287, 22)
        Me.tsmInfomazioniProgetto.Text = "&Infomazioni Progetto"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(284, 6)
        '
        'tsmFinestraGestioneProgetto
        '
        Me.tsmFinestraGestioneProgetto.Checked = True
        Me.tsmFinestraGestioneProgetto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmFinestraGestioneProgetto.Name = "tsmFinestraGestioneProgetto"
        Me.tsmFinestraGestioneProgetto.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.tsmFinestraGestioneProgetto.Size = New System.Drawing.Size(287, 22)
        Me.tsmFinestraGestioneProgetto.Text = "&Finestra Gestione Progetto"
        '
        'tsmCasellaStrumenti
        '
        Me.tsmCasellaStrumenti.Checked = True
        Me.tsmCasellaStrumenti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmCasellaStrumenti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmCasellaStrumenti.Name = "tsmCasellaStrumenti"
        Me.tsmCasellaStrumenti.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.tsmCasellaStrumenti.Size = New System.Drawing.Size(287, 22)
        Me.tsmCasellaStrumenti.Text = "&Casella Strumenti"
        '
        'tsmImpostazioniPagine
        '
        Me.tsmImpostazioniPagine.Checked = True
        Me.tsmImpostazioniPagine.CheckOnClick = True
        Me.tsmImpostazioniPagine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmImpostazioniPagine.Name = "tsmImpostazioniPagine"
        Me.tsmImpostazioniPagine.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.tsmImpostazioniPagine.Size = New System.Drawing.Size(287, 22)
        Me.tsmImpostazioniPagine.Text = "&Finestra Impostazioni Pagine"
        '
        'tsmFinestraProprieta
        '
        Me.tsmFinestraProprieta.Checked = True
        Me.tsmFinestraProprieta.CheckOnClick = True
        Me.tsmFinestraProprieta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmFinestraProprieta.Name = "tsmFinestraProprieta"
        Me.tsmFinestraProprieta.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.tsmFinestraProprieta.Size = New System.Drawing.Size(287, 22)
        Me.tsmFinestraProprieta.Text = "&Finestra Proprietà"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(284, 6)
        '
        'tsmTrova
        '
        Me.tsmTrova.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmTrova.Name = "tsmTrova"
        Me.tsmTrova.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.tsmTrova.Size = New System.Drawing.Size(287, 22)
        Me.tsmTrova.Text = "&Trova"
        '
        'tsmIndirizziVariabili
        '
        Me.tsmIndirizziVariabili.Checked = True
        Me.tsmIndirizziVariabili.CheckOnClick = True
        Me.tsmIndirizziVariabili.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmIndirizziVariabili.Name = "tsmIndirizziVariabili"
        Me.tsmIndirizziVariabili.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.tsmIndirizziVariabili.Size = New System.Drawing.Size(287, 22)
        Me.tsmIndirizziVariabili.Text = "Indirizzi dentro alle &Variabili"
        '
        'tsmProgetto
        '
        Me.tsmProgetto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCompila, Me.ToolStripSeparator57, Me.tscInvioSerRem, Me.tsmCompilaInviaApp, Me.tsmInviaApplicazione, Me.tsmCompilaInviaPag, Me.tsmTrasmettiPagine, Me.tsmCompilaInviaPLC, Me.tsmTrasmettiPLC, Me.ToolStripSeparator76, Me.tsmGestioneFont, Me.tsmRicevi, Me.ToolStripSeparator37, Me.tsmAggiornaBoot, Me.tsmAggiornaSistemaOperativo, Me.ToolStripSeparator38, Me.tsmAggionamentiAutomatici, Me.ToolStripSeparator39, Me.tsmAggiungiVar, Me.tsmCancellaVar, Me.ToolStripSeparator44, Me.tsmControllaDimensione, Me.ToolStripSeparator49, Me.tsmAutoControlloPagine, Me.tsmControlloPagine})
        Me.tsmProgetto.Name = "tsmProgetto"
        Me.tsmProgetto.Size = New System.Drawing.Size(65, 20)
        Me.tsmProgetto.Text = "&Progetto"
        '
        'tsmCompila
        '
        Me.tsmCompila.Name = "tsmCompila"
        Me.tsmCompila.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.tsmCompila.Size = New System.Drawing.Size(325, 22)
        Me.tsmCompila.Text = "&Compila"
        '
        'ToolStripSeparator57
        '
        Me.ToolStripSeparator57.Name = "ToolStripSeparator57"
        Me.ToolStripSeparator57.Size = New System.Drawing.Size(322, 6)
        '
        'tscInvioSerRem
        '
        Me.tscInvioSerRem.AutoSize = False
        Me.tscInvioSerRem.BackColor = System.Drawing.Color.LightSeaGreen
        Me.tscInvioSerRem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscInvioSerRem.DropDownWidth = 200
        Me.tscInvioSerRem.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.tscInvioSerRem.ForeColor = System.Drawing.Color.White
        Me.tscInvioSerRem.Name = "tscInvioSerRem"
    End Sub

End Class
