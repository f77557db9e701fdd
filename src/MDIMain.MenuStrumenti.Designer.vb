Partial Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata nell'ambiente di Progettazione Windows Form.  
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'tscInvioSerRem
        '
        Me.tscInvioSerRem.Size = New System.Drawing.Size(250, 23)
        '
        'tsmCompilaInviaApp
        '
        Me.tsmCompilaInviaApp.Name = "tsmCompilaInviaApp"
        Me.tsmCompilaInviaApp.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.tsmCompilaInviaApp.Size = New System.Drawing.Size(325, 22)
        Me.tsmCompilaInviaApp.Text = "&Compila + Invia Applicazione"
        '
        'tsmInviaApplicazione
        '
        Me.tsmInviaApplicazione.Name = "tsmInviaApplicazione"
        Me.tsmInviaApplicazione.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.tsmInviaApplicazione.Size = New System.Drawing.Size(325, 22)
        Me.tsmInviaApplicazione.Text = "&Invia Applicazione"
        '
        'tsmCompilaInviaPag
        '
        Me.tsmCompilaInviaPag.Name = "tsmCompilaInviaPag"
        Me.tsmCompilaInviaPag.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.tsmCompilaInviaPag.Size = New System.Drawing.Size(325, 22)
        Me.tsmCompilaInviaPag.Text = "&Compila + Trasmetti Pagine"
        '
        'tsmTrasmettiPagine
        '
        Me.tsmTrasmettiPagine.Name = "tsmTrasmettiPagine"
        Me.tsmTrasmettiPagine.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.tsmTrasmettiPagine.Size = New System.Drawing.Size(325, 22)
        Me.tsmTrasmettiPagine.Text = "&Trasmetti Pagine"
        '
        'tsmCompilaInviaPLC
        '
        Me.tsmCompilaInviaPLC.Name = "tsmCompilaInviaPLC"
        Me.tsmCompilaInviaPLC.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.tsmCompilaInviaPLC.Size = New System.Drawing.Size(325, 22)
        Me.tsmCompilaInviaPLC.Text = "&Compila + Trasmetti PLC"
        '
        'tsmTrasmettiPLC
        '
        Me.tsmTrasmettiPLC.Name = "tsmTrasmettiPLC"
        Me.tsmTrasmettiPLC.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.tsmTrasmettiPLC.Size = New System.Drawing.Size(325, 22)
        Me.tsmTrasmettiPLC.Text = "&Trasmetti PLC"
        '
        'ToolStripSeparator76
        '
        Me.ToolStripSeparator76.Name = "ToolStripSeparator76"
        Me.ToolStripSeparator76.Size = New System.Drawing.Size(322, 6)
        '
        'tsmGestioneFont
        '
        Me.tsmGestioneFont.Name = "tsmGestioneFont"
        Me.tsmGestioneFont.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.tsmGestioneFont.Size = New System.Drawing.Size(325, 22)
        Me.tsmGestioneFont.Text = "Gestione Font"
        '
        'tsmRicevi
        '
        Me.tsmRicevi.Name = "tsmRicevi"
        Me.tsmRicevi.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.tsmRicevi.Size = New System.Drawing.Size(325, 22)
        Me.tsmRicevi.Text = "&Ricevi"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(322, 6)
        '
        'tsmAggiornaBoot
        '
        Me.tsmAggiornaBoot.Name = "tsmAggiornaBoot"
        Me.tsmAggiornaBoot.Size = New System.Drawing.Size(325, 22)
        Me.tsmAggiornaBoot.Text = "&Aggiorna Boot"
        '
        'tsmAggiornaSistemaOperativo
        '
        Me.tsmAggiornaSistemaOperativo.Name = "tsmAggiornaSistemaOperativo"
        Me.tsmAggiornaSistemaOperativo.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.tsmAggiornaSistemaOperativo.Size = New System.Drawing.Size(325, 22)
        Me.tsmAggiornaSistemaOperativo.Text = "&Aggiorna Sistema Operativo"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(322, 6)
        '
        'tsmAggionamentiAutomatici
        '
        Me.tsmAggionamentiAutomatici.Checked = True
        Me.tsmAggionamentiAutomatici.CheckOnClick = True
        Me.tsmAggionamentiAutomatici.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmAggionamentiAutomatici.Name = "tsmAggionamentiAutomatici"
        Me.tsmAggionamentiAutomatici.Size = New System.Drawing.Size(325, 22)
        Me.tsmAggionamentiAutomatici.Text = "&Aggionamenti Automatici"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(322, 6)
        '
        'tsmAggiungiVar
        '
        Me.tsmAggiungiVar.Name = "tsmAggiungiVar"
        Me.tsmAggiungiVar.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.tsmAggiungiVar.Size = New System.Drawing.Size(325, 22)
        Me.tsmAggiungiVar.Text = "&Aggiungi Variabile"
        '
        'tsmCancellaVar
        '
        Me.tsmCancellaVar.Enabled = False
        Me.tsmCancellaVar.Name = "tsmCancellaVar"
        Me.tsmCancellaVar.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmCancellaVar.Size = New System.Drawing.Size(325, 22)
        Me.tsmCancellaVar.Text = "&Cancella Variabile"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(322, 6)
        '
        'tsmControllaDimensione
        '
        Me.tsmControllaDimensione.Name = "tsmControllaDimensione"
        Me.tsmControllaDimensione.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.tsmControllaDimensione.Size = New System.Drawing.Size(325, 22)
        Me.tsmControllaDimensione.Text = "Controlla &Dimensione"
        Me.tsmControllaDimensione.Visible = False
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(322, 6)
        '
        'tsmAutoControlloPagine
        '
        Me.tsmAutoControlloPagine.Checked = True
        Me.tsmAutoControlloPagine.CheckOnClick = True
        Me.tsmAutoControlloPagine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmAutoControlloPagine.Name = "tsmAutoControlloPagine"
        Me.tsmAutoControlloPagine.Size = New System.Drawing.Size(325, 22)
        Me.tsmAutoControlloPagine.Text = "Esegui Controllo Pagine Caricate in Automatico"
        '
        'tsmControlloPagine
        '
        Me.tsmControlloPagine.Name = "tsmControlloPagine"
        Me.tsmControlloPagine.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.tsmControlloPagine.Size = New System.Drawing.Size(325, 22)
        Me.tsmControlloPagine.Text = "Controllo Pagine Caricate"
        '
        'tsmRisorse
        '
        Me.tsmRisorse.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmEncoders, Me.tsmRegolatorePID, Me.tsmRTC, Me.tsmAnalogica, Me.tsmEnaWeekProgs, Me.ToolStripSeparator67, Me.tsmWeekProgs, Me.ToolStripSeparator68, Me.tsmConfigSerInp, Me.ToolStripSeparator72, Me.tsmConfigurazioneEth})
        Me.tsmRisorse.Name = "tsmRisorse"
        Me.tsmRisorse.Size = New System.Drawing.Size(56, 20)
        Me.tsmRisorse.Text = "&Risorse"
        '
        'tsmEncoders
        '
        Me.tsmEncoders.Name = "tsmEncoders"
        Me.tsmEncoders.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.tsmEncoders.Size = New System.Drawing.Size(379, 22)
        Me.tsmEncoders.Text = "&Encoders"
        '
        'tsmRegolatorePID
        '
        Me.tsmRegolatorePID.Name = "tsmRegolatorePID"
        Me.tsmRegolatorePID.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmRegolatorePID.Size = New System.Drawing.Size(379, 22)
        Me.tsmRegolatorePID.Text = "Regolatore &PID"
        '
        'tsmRTC
        '
        Me.tsmRTC.CheckOnClick = True
        Me.tsmRTC.Name = "tsmRTC"
        Me.tsmRTC.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.tsmRTC.Size = New System.Drawing.Size(379, 22)
        Me.tsmRTC.Text = "&Real Time Clock [SYS_18]"
        '
        'tsmAnalogica
        '
        Me.tsmAnalogica.CheckOnClick = True
        Me.tsmAnalogica.Name = "tsmAnalogica"
        Me.tsmAnalogica.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmAnalogica.Size = New System.Drawing.Size(379, 22)
        Me.tsmAnalogica.Text = "&Analogica [SYS_19]"
        '
        'tsmEnaWeekProgs
        '
        Me.tsmEnaWeekProgs.CheckOnClick = True
        Me.tsmEnaWeekProgs.Name = "tsmEnaWeekProgs"
        Me.tsmEnaWeekProgs.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.tsmEnaWeekProgs.Size = New System.Drawing.Size(379, 22)
        Me.tsmEnaWeekProgs.Text = "&Abilitazione Programmi Settimanali [SYS_79]"
        '
        'ToolStripSeparator67
        '
        Me.ToolStripSeparator67.Name = "ToolStripSeparator67"
        Me.ToolStripSeparator67.Size = New System.Drawing.Size(376, 6)
        '
        'tsmWeekProgs
        '
        Me.tsmWeekProgs.Name = "tsmWeekProgs"
        Me.tsmWeekProgs.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.tsmWeekProgs.Size = New System.Drawing.Size(379, 22)
        Me.tsmWeekProgs.Text = "&Programmi Settimanali"
        '
        'ToolStripSeparator68
        '
        Me.ToolStripSeparator68.Name = "ToolStripSeparator68"
        Me.ToolStripSeparator68.Size = New System.Drawing.Size(376, 6)
        '
        'tsmConfigSerInp
        '
        Me.tsmConfigSerInp.Name = "tsmConfigSerInp"
        Me.tsmConfigSerInp.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.tsmConfigSerInp.Size = New System.Drawing.Size(379, 22)
        Me.tsmConfigSerInp.Text = "Configurazione &Ingressi Seriali"
        '
        'ToolStripSeparator72
        '
        Me.ToolStripSeparator72.Name = "ToolStripSeparator72"
        Me.ToolStripSeparator72.Size = New System.Drawing.Size(376, 6)
        '
        'tsmConfigurazioneEth
        '
        Me.tsmConfigurazioneEth.Name = "tsmConfigurazioneEth"
        Me.tsmConfigurazioneEth.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmConfigurazioneEth.Size = New System.Drawing.Size(379, 22)
        Me.tsmConfigurazioneEth.Text = "&Ethernet : Configurazione Email / FTP"
        '
        'tsmStrumenti
        '
        Me.tsmStrumenti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmEditorSimbolico, Me.tsmRiferimentiIncrociati, Me.ToolStripSeparator64, Me.tsmRemoteControl, Me.tsmDebugger, Me.tsmAccendiSpegniDebug, Me.ToolStripSeparator43, Me.tsmImpostaNetAddr, Me.tsmImpostaDataOra, Me.tsmImpostaSimboliciFissi, Me.ToolStripSeparator41, Me.tsmImpostaTabMOVT, Me.ToolStripSeparator70, Me.tsmGestioneLog, Me.tsmDownloadLogEEprom, Me.tsmDownloadLogFlash, Me.ToolStripSeparator40, Me.tsmSimulatore})
        Me.tsmStrumenti.Name = "tsmStrumenti"
        Me.tsmStrumenti.Size = New System.Drawing.Size(53, 20)
        Me.tsmStrumenti.Text = "&Esegui"
        '
        'tsmEditorSimbolico
        '
        Me.tsmEditorSimbolico.Name = "tsmEditorSimbolico"
        Me.tsmEditorSimbolico.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.tsmEditorSimbolico.Size = New System.Drawing.Size(319, 22)
        Me.tsmEditorSimbolico.Text = "&Editor Simbolico"
        '
        'tsmRiferimentiIncrociati
        '
        Me.tsmRiferimentiIncrociati.Name = "tsmRiferimentiIncrociati"
        Me.tsmRiferimentiIncrociati.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.tsmRiferimentiIncrociati.Size = New System.Drawing.Size(319, 22)
        Me.tsmRiferimentiIncrociati.Text = "&Riferimenti Incrociati"
        '
        'ToolStripSeparator64
        '
        Me.ToolStripSeparator64.Name = "ToolStripSeparator64"
        Me.ToolStripSeparator64.Size = New System.Drawing.Size(316, 6)
        '
        'tsmRemoteControl
        '
        Me.tsmRemoteControl.Name = "tsmRemoteControl"
        Me.tsmRemoteControl.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmRemoteControl.Size = New System.Drawing.Size(319, 22)
        Me.tsmRemoteControl.Text = "Controllo Remoto"
        '
        'tsmDebugger
        '
        Me.tsmDebugger.Name = "tsmDebugger"
        Me.tsmDebugger.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.tsmDebugger.Size = New System.Drawing.Size(319, 22)
        Me.tsmDebugger.Text = "&Debugger"
        '
        'tsmAccendiSpegniDebug
        '
        Me.tsmAccendiSpegniDebug.CheckOnClick = True
        Me.tsmAccendiSpegniDebug.Name = "tsmAccendiSpegniDebug"
        Me.tsmAccendiSpegniDebug.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmAccendiSpegniDebug.Size = New System.Drawing.Size(319, 22)
        Me.tsmAccendiSpegniDebug.Text = "DEBUG = OFF"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(316, 6)
        '
        'tsmImpostaNetAddr
        '
        Me.tsmImpostaNetAddr.Name = "tsmImpostaNetAddr"
        Me.tsmImpostaNetAddr.Size = New System.Drawing.Size(319, 22)
        Me.tsmImpostaNetAddr.Text = "Imposta Indirizzo di Nodo"
        '
        'tsmImpostaDataOra
        '
        Me.tsmImpostaDataOra.Name = "tsmImpostaDataOra"
        Me.tsmImpostaDataOra.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmImpostaDataOra.Size = New System.Drawing.Size(319, 22)
        Me.tsmImpostaDataOra.Text = "Imposta &Data e Ora"
        '
        'tsmImpostaSimboliciFissi
        '
        Me.tsmImpostaSimboliciFissi.Name = "tsmImpostaSimboliciFissi"
        Me.tsmImpostaSimboliciFissi.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.tsmImpostaSimboliciFissi.Size = New System.Drawing.Size(319, 22)
        Me.tsmImpostaSimboliciFissi.Text = "Imposta &Simbolici Fissi"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(316, 6)
        Me.ToolStripSeparator41.Visible = False
        '
        'tsmImpostaTabMOVT
        '
        Me.tsmImpostaTabMOVT.Name = "tsmImpostaTabMOVT"
        Me.tsmImpostaTabMOVT.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.tsmImpostaTabMOVT.Size = New System.Drawing.Size(319, 22)
        Me.tsmImpostaTabMOVT.Text = "Imposta &Tabelle MOVT"
        '
        'ToolStripSeparator70
        '
        Me.ToolStripSeparator70.Name = "ToolStripSeparator70"
        Me.ToolStripSeparator70.Size = New System.Drawing.Size(316, 6)
        '
        'tsmGestioneLog
        '
        Me.tsmGestioneLog.Name = "tsmGestioneLog"
        Me.tsmGestioneLog.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.tsmGestioneLog.Size = New System.Drawing.Size(319, 22)
        Me.tsmGestioneLog.Text = "Gestione Log"
        '
        'tsmDownloadLogEEprom
        '
        Me.tsmDownloadLogEEprom.Name = "tsmDownloadLogEEprom"
        Me.tsmDownloadLogEEprom.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.tsmDownloadLogEEprom.Size = New System.Drawing.Size(319, 22)
        Me.tsmDownloadLogEEprom.Text = "Scarica File di Log : EEprom"
        '
        'tsmDownloadLogFlash
        '
        Me.tsmDownloadLogFlash.Name = "tsmDownloadLogFlash"
        Me.tsmDownloadLogFlash.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.tsmDownloadLogFlash.Size = New System.Drawing.Size(319, 22)
        Me.tsmDownloadLogFlash.Text = "Scarica File di Log : Flash"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(316, 6)
        '
        'tsmSimulatore
        '
        Me.tsmSimulatore.Name = "tsmSimulatore"
        Me.tsmSimulatore.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsmSimulatore.Size = New System.Drawing.Size(319, 22)
        Me.tsmSimulatore.Text = "Simulatore Ingressi"
        '
        'tsmLink
        '
        Me.tsmLink.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAutoLink, Me.tsmRimuoviLink})
        Me.tsmLink.Name = "tsmLink"
        Me.tsmLink.Size = New System.Drawing.Size(41, 20)
        Me.tsmLink.Text = "&Link"
        '
        'tsmAutoLink
        '
        Me.tsmAutoLink.Name = "tsmAutoLink"
        Me.tsmAutoLink.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.tsmAutoLink.Size = New System.Drawing.Size(192, 22)
        Me.tsmAutoLink.Text = "&Auto Link"
        '
        'tsmRimuoviLink
        '
        Me.tsmRimuoviLink.Name = "tsmRimuoviLink"
        Me.tsmRimuoviLink.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.tsmRimuoviLink.Size = New System.Drawing.Size(192, 22)
        Me.tsmRimuoviLink.Text = "&Rimuovi Link"
        '
        'tsmLadder
        '
        Me.tsmLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNetwork, Me.tsmGestioneNetwork, Me.ToolStripSeparator50, Me.tsmInserisciLadder, Me.tsmAggiungiLadder, Me.tsmAggiungiXLadder, Me.tsmCancellaLadder, Me.ToolStripSeparator51, Me.tsmMascheraIstruzione, Me.ToolStripSeparator52, Me.tsmGrigliaLadder, Me.tsmVaiRiga, Me.tsmMostraCommenti, Me.ToolStripSeparator53, Me.tsmListaIstruzioni})
        Me.tsmLadder.Name = "tsmLadder"
        Me.tsmLadder.Size = New System.Drawing.Size(55, 20)
        Me.tsmLadder.Text = "&Ladder"
        '
        'tsmNetwork
        '
        Me.tsmNetwork.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmImporta, Me.tsmEsporta, Me.ToolStripSeparator46, Me.tsmCheckErrori})
        Me.tsmNetwork.Name = "tsmNetwork"
        Me.tsmNetwork.Size = New System.Drawing.Size(273, 22)
        Me.tsmNetwork.Text = "N&etwork"
        '
        'tsmImporta
        '
        Me.tsmImporta.Name = "tsmImporta"
        Me.tsmImporta.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.tsmImporta.Size = New System.Drawing.Size(192, 22)
        Me.tsmImporta.Text = "&Importa"
        '
        'tsmEsporta
        '
        Me.tsmEsporta.Name = "tsmEsporta"
        Me.tsmEsporta.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmEsporta.Size = New System.Drawing.Size(192, 22)
        Me.tsmEsporta.Text = "&Esporta"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(189, 6)
        '
        'tsmCheckErrori
        '
        Me.tsmCheckErrori.Name = "tsmCheckErrori"
        Me.tsmCheckErrori.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.tsmCheckErrori.Size = New System.Drawing.Size(192, 22)
        Me.tsmCheckErrori.Text = "&Check Errori"
        '
        'tsmGestioneNetwork
        '
        Me.tsmGestioneNetwork.Name = "tsmGestioneNetwork"
        Me.tsmGestioneNetwork.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmGestioneNetwork.Size = New System.Drawing.Size(273, 22)
        Me.tsmGestioneNetwork.Text = "Gestione &Network"
        '
        'ToolStripSeparator50
        '
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Size = New System.Drawing.Size(270, 6)
        '
        'tsmInserisciLadder
        '
        Me.tsmInserisciLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmInserisciRiga, Me.tsmInserisciColonna})
        Me.tsmInserisciLadder.Name = "tsmInserisciLadder"
        Me.tsmInserisciLadder.Size = New System.Drawing.Size(273, 22)
        Me.tsmInserisciLadder.Text = "&Inserisci"
        '
        'tsmInserisciRiga
        '
        Me.tsmInserisciRiga.Name = "tsmInserisciRiga"
        Me.tsmInserisciRiga.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmInserisciRiga.Size = New System.Drawing.Size(138, 22)
        Me.tsmInserisciRiga.Text = "&Riga"
        '
        'tsmInserisciColonna
        '
        Me.tsmInserisciColonna.Name = "tsmInserisciColonna"
        Me.tsmInserisciColonna.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.tsmInserisciColonna.Size = New System.Drawing.Size(138, 22)
        Me.tsmInserisciColonna.Text = "&Colonna"
        '
        'tsmAggiungiLadder
        '
        Me.tsmAggiungiLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAggiungiRiga, Me.tsmAggiungiColonna})
        Me.tsmAggiungiLadder.Name = "tsmAggiungiLadder"
        Me.tsmAggiungiLadder.Size = New System.Drawing.Size(273, 22)
        Me.tsmAggiungiLadder.Text = "&Aggiungi"
        '
        'tsmAggiungiRiga
        '
        Me.tsmAggiungiRiga.Name = "tsmAggiungiRiga"
        Me.tsmAggiungiRiga.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmAggiungiRiga.Size = New System.Drawing.Size(138, 22)
        Me.tsmAggiungiRiga.Text = "&Riga"
        '
        'tsmAggiungiColonna
        '
        Me.tsmAggiungiColonna.Name = "tsmAggiungiColonna"
        Me.tsmAggiungiColonna.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmAggiungiColonna.Size = New System.Drawing.Size(138, 22)
        Me.tsmAggiungiColonna.Text = "&Colonna"
        '
        'tsmAggiungiXLadder
        '
        Me.tsmAggiungiXLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAggiungiXRighe, Me.tsmAggiungiXColonne})
        Me.tsmAggiungiXLadder.Name = "tsmAggiungiXLadder"
        Me.tsmAggiungiXLadder.Size = New System.Drawing.Size(273, 22)
        Me.tsmAggiungiXLadder.Text = "Aggiungi X"
        '
        'tsmAggiungiXRighe
        '
        Me.tsmAggiungiXRighe.Name = "tsmAggiungiXRighe"
        Me.tsmAggiungiXRighe.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.tsmAggiungiXRighe.Size = New System.Drawing.Size(190, 22)
        Me.tsmAggiungiXRighe.Text = "Righe"
        '
        'tsmAggiungiXColonne
        '
        Me.tsmAggiungiXColonne.Name = "tsmAggiungiXColonne"
        Me.tsmAggiungiXColonne.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.tsmAggiungiXColonne.Size = New System.Drawing.Size(190, 22)
        Me.tsmAggiungiXColonne.Text = "Colonne"
        '
        'tsmCancellaLadder
        '
        Me.tsmCancellaLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCancellaRiga, Me.tsmCancellaColonna})
        Me.tsmCancellaLadder.Name = "tsmCancellaLadder"
        Me.tsmCancellaLadder.Size = New System.Drawing.Size(273, 22)
        Me.tsmCancellaLadder.Text = "Cance&lla"
        '
        'tsmCancellaRiga
        '
        Me.tsmCancellaRiga.Name = "tsmCancellaRiga"
        Me.tsmCancellaRiga.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.tsmCancellaRiga.Size = New System.Drawing.Size(190, 22)
        Me.tsmCancellaRiga.Text = "&Riga"
        '
        'tsmCancellaColonna
        '
        Me.tsmCancellaColonna.Name = "tsmCancellaColonna"
        Me.tsmCancellaColonna.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.tsmCancellaColonna.Size = New System.Drawing.Size(190, 22)
        Me.tsmCancellaColonna.Text = "&Colonna"
        '
        'ToolStripSeparator51
        '
        Me.ToolStripSeparator51.Name = "ToolStripSeparator51"
        Me.ToolStripSeparator51.Size = New System.Drawing.Size(270, 6)
        '
        'tsmMascheraIstruzione
        '
        Me.tsmMascheraIstruzione.Name = "tsmMascheraIstruzione"
        Me.tsmMascheraIstruzione.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.tsmMascheraIstruzione.Size = New System.Drawing.Size(273, 22)
        Me.tsmMascheraIstruzione.Text = "&Maschera Istruzione"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Size = New System.Drawing.Size(270, 6)
        '
        'tsmGrigliaLadder
        '
        Me.tsmGrigliaLadder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscGrigliaLadder})
        Me.tsmGrigliaLadder.Name = "tsmGrigliaLadder"
        Me.tsmGrigliaLadder.Size = New System.Drawing.Size(273, 22)
        Me.tsmGrigliaLadder.Text = "&Griglia Ladder"
        '
        'tscGrigliaLadder
        '
        Me.tscGrigliaLadder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscGrigliaLadder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscGrigliaLadder.Name = "tscGrigliaLadder"
        Me.tscGrigliaLadder.Size = New System.Drawing.Size(121, 23)
        '
        'tsmVaiRiga
        '
        Me.tsmVaiRiga.Name = "tsmVaiRiga"
        Me.tsmVaiRiga.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.tsmVaiRiga.Size = New System.Drawing.Size(273, 22)
        Me.tsmVaiRiga.Text = "Vai alla Riga ..."
        '
        'tsmMostraCommenti
        '
        Me.tsmMostraCommenti.Checked = True
        Me.tsmMostraCommenti.CheckOnClick = True
        Me.tsmMostraCommenti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmMostraCommenti.Name = "tsmMostraCommenti"
        Me.tsmMostraCommenti.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.tsmMostraCommenti.Size = New System.Drawing.Size(273, 22)
        Me.tsmMostraCommenti.Text = "Mostra &Commenti di Linea"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(270, 6)
        '
        'tsmListaIstruzioni
        '
        Me.tsmListaIstruzioni.Name = "tsmListaIstruzioni"
        Me.tsmListaIstruzioni.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.tsmListaIstruzioni.Size = New System.Drawing.Size(273, 22)
        Me.tsmListaIstruzioni.Text = "Visualizza Lista Istru&zioni"
        '
        'tsmOpzioni
        '
        Me.tsmOpzioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTema, Me.tsmPortaComPc, Me.tsmLinguaPC, Me.tsmTastiera, Me.tsmGriglia, Me.tsmIcone, Me.ToolStripSeparator48, Me.tsmProtocolloTrasmissione, Me.tsmBaudRateOnLine, Me.tsmBaudRateGTS240, Me.tsmLibreriaImmaginiKernel, Me.tsmCompilazioneKS556, Me.ToolStripSeparator74, Me.tsmFastLoadPages})
        Me.tsmOpzioni.Name = "tsmOpzioni"
        Me.tsmOpzioni.Size = New System.Drawing.Size(74, 20)
        Me.tsmOpzioni.Text = "&Preferenze"
        '
        'tsmTema
        '
        Me.tsmTema.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTemaOffice2010Blue, Me.tsmTemaOffice2010Silver, Me.tsmTemaOffice2010Black, Me.ToolStripSeparator54, Me.tsmTemaSparkleOrange, Me.tsmTemaSparklePurple, Me.tsmTemaSparkleBlue, Me.ToolStripSeparator55, Me.tsmTemaProfessionalSystem, Me.tsmTemaProfessionalOffice2003})
        Me.tsmTema.Name = "tsmTema"
        Me.tsmTema.Size = New System.Drawing.Size(402, 22)
        Me.tsmTema.Text = "&Temi del Programma"
        '
        'tsmTemaOffice2010Blue
        '
        Me.tsmTemaOffice2010Blue.Checked = True
        Me.tsmTemaOffice2010Blue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmTemaOffice2010Blue.Name = "tsmTemaOffice2010Blue"
        Me.tsmTemaOffice2010Blue.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaOffice2010Blue.Text = "&Blu"
        '
        'tsmTemaOffice2010Silver
        '
        Me.tsmTemaOffice2010Silver.Name = "tsmTemaOffice2010Silver"
        Me.tsmTemaOffice2010Silver.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaOffice2010Silver.Text = "&Argento"
        '
        'tsmTemaOffice2010Black
        '
        Me.tsmTemaOffice2010Black.Name = "tsmTemaOffice2010Black"
        Me.tsmTemaOffice2010Black.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaOffice2010Black.Text = "&Nero"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(212, 6)
        '
        'tsmTemaSparkleOrange
        '
        Me.tsmTemaSparkleOrange.Name = "tsmTemaSparkleOrange"
        Me.tsmTemaSparkleOrange.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaSparkleOrange.Text = "&Scuro con Effetti Arancioni"
        '
        'tsmTemaSparklePurple
        '
        Me.tsmTemaSparklePurple.Name = "tsmTemaSparklePurple"
        Me.tsmTemaSparklePurple.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaSparklePurple.Text = "&Scuro con Effetti Viola"
        '
        'tsmTemaSparkleBlue
        '
        Me.tsmTemaSparkleBlue.Name = "tsmTemaSparkleBlue"
        Me.tsmTemaSparkleBlue.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaSparkleBlue.Text = "&Scuro con Effetti Blu"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Size = New System.Drawing.Size(212, 6)
        '
        'tsmTemaProfessionalSystem
        '
        Me.tsmTemaProfessionalSystem.Name = "tsmTemaProfessionalSystem"
        Me.tsmTemaProfessionalSystem.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaProfessionalSystem.Text = "&Sistema"
        '
        'tsmTemaProfessionalOffice2003
        '
        Me.tsmTemaProfessionalOffice2003.Name = "tsmTemaProfessionalOffice2003"
        Me.tsmTemaProfessionalOffice2003.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaProfessionalOffice2003.Text = "&Professionale"
        '
        'tsmPortaComPc
        '
        Me.tsmPortaComPc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscPortaComPc})
        Me.tsmPortaComPc.Name = "tsmPortaComPc"
        Me.tsmPortaComPc.Size = New System.Drawing.Size(402, 22)
        Me.tsmPortaComPc.Text = "Porta &COM PC"
        '
        'tscPortaComPc
        '
        Me.tscPortaComPc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscPortaComPc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscPortaComPc.Items.AddRange(New Object() {"COM 1", "COM 2", "COM 3", "COM 4", "COM 5", "COM 6", "COM 7", "COM 8", "COM 9", "COM 10", "COM 11", "COM 12", "COM 13", "COM 14", "COM 15", "COM 16", "COM 17", "COM 18", "COM 19", "COM 20", "COM 21", "COM 22", "COM 23", "COM 24", "COM 25", "COM 26", "COM 27", "COM 28", "COM 29", "COM 30", "COM 31", "COM 3" & _
                "2", "COM 33", "COM 34", "COM 35", "COM 36", "COM 37", "COM 38", "COM 39", "COM 40", "COM 41", "COM 42", "COM 43", "COM 44", "COM 45", "COM 46", "COM 47", "COM 48", "COM 49", "COM 50", "COM 51", "COM 52", "COM 53", "COM 54", "COM 55", "COM 56", "COM 57", "COM 58", "COM 59", "COM 60", "COM 6" & _
                "1", "COM 62", "COM 63", "COM 64"})
        Me.tscPortaComPc.Name = "tscPortaComPc"
        Me.tscPortaComPc.Size = New System.Drawing.Size(121, 23)
        '
        'tsmLinguaPC
        '
        Me.tsmLinguaPC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItaliano, Me.tsmInglese, Me.tsmPolacco, Me.tsmTedesco})
        Me.tsmLinguaPC.Name = "tsmLinguaPC"
        Me.tsmLinguaPC.Size = New System.Drawing.Size(402, 22)
        Me.tsmLinguaPC.Text = "&Lingua PC"
        '
        'tsmItaliano
        '
        Me.tsmItaliano.Name = "tsmItaliano"
        Me.tsmItaliano.Size = New System.Drawing.Size(116, 22)
        Me.tsmItaliano.Tag = "0"
        Me.tsmItaliano.Text = "&Italiano"
        '
        'tsmInglese
        '
        Me.tsmInglese.Name = "tsmInglese"
        Me.tsmInglese.Size = New System.Drawing.Size(116, 22)
        Me.tsmInglese.Tag = "1"
        Me.tsmInglese.Text = "Ingles&e"
        '
        'tsmPolacco
        '
        Me.tsmPolacco.Enabled = False
        Me.tsmPolacco.Name = "tsmPolacco"
        Me.tsmPolacco.Size = New System.Drawing.Size(116, 22)
        Me.tsmPolacco.Tag = "2"
        Me.tsmPolacco.Text = "&Polacco"
        Me.tsmPolacco.Visible = False
        '
        'tsmTedesco
        '
        Me.tsmTedesco.Enabled = False
        Me.tsmTedesco.Name = "tsmTedesco"
        Me.tsmTedesco.Size = New System.Drawing.Size(116, 22)
        Me.tsmTedesco.Tag = "3"
        Me.tsmTedesco.Text = "&Tedesco"
        Me.tsmTedesco.Visible = False
        '
        'tsmTastiera
        '
        Me.tsmTastiera.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscTastiera})
        Me.tsmTastiera.Name = "tsmTastiera"
        Me.tsmTastiera.Size = New System.Drawing.Size(402, 22)
        Me.tsmTastiera.Text = "&Tastiera"
        '
        'tscTastiera
        '
        Me.tscTastiera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscTastiera.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscTastiera.Items.AddRange(New Object() {"Standard", "Cirillico"})
        Me.tscTastiera.Name = "tscTastiera"
        Me.tscTastiera.Size = New System.Drawing.Size(121, 23)
        '
        'tsmGriglia
        '
        Me.tsmGriglia.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscGriglia})
        Me.tsmGriglia.Name = "tsmGriglia"
        Me.tsmGriglia.Size = New System.Drawing.Size(402, 22)
        Me.tsmGriglia.Text = "&Griglia"
        '
        'tscGriglia
        '
        Me.tscGriglia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscGriglia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscGriglia.Name = "tscGriglia"
        Me.tscGriglia.Size = New System.Drawing.Size(121, 23)
        '
        'tsmIcone
        '
        Me.tsmIcone.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscIcone})
        Me.tsmIcone.Name = "tsmIcone"
        Me.tsmIcone.Size = New System.Drawing.Size(402, 22)
        Me.tsmIcone.Text = "&Icone"
        '
        'tscIcone
        '
        Me.tscIcone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscIcone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscIcone.Items.AddRange(New Object() {"Grandi", "Piccole"})
        Me.tscIcone.Name = "tscIcone"
        Me.tscIcone.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(399, 6)
        '
        'tsmProtocolloTrasmissione
        '
        Me.tsmProtocolloTrasmissione.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscProtocolloTrasmissione})
        Me.tsmProtocolloTrasmissione.Name = "tsmProtocolloTrasmissione"
        Me.tsmProtocolloTrasmissione.Size = New System.Drawing.Size(402, 22)
        Me.tsmProtocolloTrasmissione.Text = "P&rotocollo Trasmissione"
        '
        'tscProtocolloTrasmissione
        '
        Me.tscProtocolloTrasmissione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscProtocolloTrasmissione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscProtocolloTrasmissione.Items.AddRange(New Object() {"KERNEL", "DOMO"})
        Me.tscProtocolloTrasmissione.Name = "tscProtocolloTrasmissione"
        Me.tscProtocolloTrasmissione.Size = New System.Drawing.Size(121, 23)
        '
        'tsmBaudRateOnLine
        '
        Me.tsmBaudRateOnLine.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscBaudRateOnLine})
        Me.tsmBaudRateOnLine.Name = "tsmBaudRateOnLine"
        Me.tsmBaudRateOnLine.Size = New System.Drawing.Size(402, 22)
        Me.tsmBaudRateOnLine.Text = "&Baud Rate OnLine"
        '
        'tscBaudRateOnLine
        '
        Me.tscBaudRateOnLine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscBaudRateOnLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscBaudRateOnLine.Items.AddRange(New Object() {"9600", "19200", "38400", "115200", "230400", "460800"})
        Me.tscBaudRateOnLine.Name = "tscBaudRateOnLine"
        Me.tscBaudRateOnLine.Size = New System.Drawing.Size(121, 23)
        '
        'tsmBaudRateGTS240
        '
        Me.tsmBaudRateGTS240.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscBaudRateGTS_240})
        Me.tsmBaudRateGTS240.Name = "tsmBaudRateGTS240"
        Me.tsmBaudRateGTS240.Size = New System.Drawing.Size(402, 22)
        Me.tsmBaudRateGTS240.Text = "Baud Rate &GTS_240"
        '
        'tscBaudRateGTS_240
        '
        Me.tscBaudRateGTS_240.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscBaudRateGTS_240.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscBaudRateGTS_240.Items.AddRange(New Object() {"19200", "38400"})
        Me.tscBaudRateGTS_240.Name = "tscBaudRateGTS_240"
        Me.tscBaudRateGTS_240.Size = New System.Drawing.Size(121, 23)
        '
        'tsmLibreriaImmaginiKernel
        '
        Me.tsmLibreriaImmaginiKernel.CheckOnClick = True
        Me.tsmLibreriaImmaginiKernel.Name = "tsmLibreriaImmaginiKernel"
        Me.tsmLibreriaImmaginiKernel.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.tsmLibreriaImmaginiKernel.Size = New System.Drawing.Size(402, 22)
        Me.tsmLibreriaImmaginiKernel.Text = "Cartella Iniziale = Libreria Immagini Kernel"
        '
        'tsmCompilazioneKS556
        '
        Me.tsmCompilazioneKS556.CheckOnClick = True
        Me.tsmCompilazioneKS556.Name = "tsmCompilazioneKS556"
        Me.tsmCompilazioneKS556.Size = New System.Drawing.Size(402, 22)
        Me.tsmCompilazioneKS556.Text = "Compilazione KS_556"
        '
        'ToolStripSeparator74
        '
        Me.ToolStripSeparator74.Name = "ToolStripSeparator74"
        Me.ToolStripSeparator74.Size = New System.Drawing.Size(399, 6)
        '
        'tsmFastLoadPages
        '
        Me.tsmFastLoadPages.Checked = True
        Me.tsmFastLoadPages.CheckOnClick = True
        Me.tsmFastLoadPages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmFastLoadPages.Name = "tsmFastLoadPages"
        Me.tsmFastLoadPages.Size = New System.Drawing.Size(402, 22)
        Me.tsmFastLoadPages.Text = "Caricamento Pagine : RAPIDO"
        '
        'tsmGestioneModem
        '
        Me.tsmGestioneModem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDebugGPRS, Me.ToolStripSeparator58, Me.tsmModem, Me.ToolStripSeparator65, Me.tsmModemScript, Me.tsmConfigModem, Me.ToolStripSeparator75, Me.tsmDocModem})
        Me.tsmGestioneModem.Name = "tsmGestioneModem"
        Me.tsmGestioneModem.Size = New System.Drawing.Size(61, 20)
        Me.tsmGestioneModem.Text = "&Modem"
        '
        'tsmDebugGPRS
        '
        Me.tsmDebugGPRS.CheckOnClick = True
        Me.tsmDebugGPRS.Name = "tsmDebugGPRS"
        Me.tsmDebugGPRS.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.tsmDebugGPRS.Size = New System.Drawing.Size(340, 22)
        Me.tsmDebugGPRS.Text = "&Debugger MODEM GPRS = OFF"
        Me.tsmDebugGPRS.Visible = False
        '
        'ToolStripSeparator58
        '
        Me.ToolStripSeparator58.Name = "ToolStripSeparator58"
        Me.ToolStripSeparator58.Size = New System.Drawing.Size(337, 6)
        '
        'tsmModem
        '
        Me.tsmModem.Name = "tsmModem"
        Me.tsmModem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.tsmModem.Size = New System.Drawing.Size(340, 22)
        Me.tsmModem.Text = "&Connetti Modem"
        '
        'ToolStripSeparator65
        '
        Me.ToolStripSeparator65.Name = "ToolStripSeparator65"
        Me.ToolStripSeparator65.Size = New System.Drawing.Size(337, 6)
        '
        'tsmModemScript
        '
        Me.tsmModemScript.Name = "tsmModemScript"
        Me.tsmModemScript.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.tsmModemScript.Size = New System.Drawing.Size(340, 22)
        Me.tsmModemScript.Text = "&Download Script"
        '
        'tsmConfigModem
        '
        Me.tsmConfigModem.Name = "tsmConfigModem"
        Me.tsmConfigModem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.tsmConfigModem.Size = New System.Drawing.Size(340, 22)
        Me.tsmConfigModem.Text = "&Configurazione Modem"
        '
        'ToolStripSeparator75
        '
        Me.ToolStripSeparator75.Name = "ToolStripSeparator75"
        Me.ToolStripSeparator75.Size = New System.Drawing.Size(337, 6)
        '
        'tsmDocModem
        '
        Me.tsmDocModem.Name = "tsmDocModem"
        Me.tsmDocModem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.tsmDocModem.Size = New System.Drawing.Size(340, 22)
        Me.tsmDocModem.Text = "Documentazione Caratteristiche Modem"
        '
        'tsmHTML
        '
        Me.tsmHTML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCreaPagineHTML, Me.ToolStripSeparator73, Me.tsmCompilaPagineHTML, Me.ToolStripSeparator71, Me.tsmTxPagineHTML, Me.tsmTxAppliPagHTML})
        Me.tsmHTML.Name = "tsmHTML"
        Me.tsmHTML.Size = New System.Drawing.Size(51, 20)
        Me.tsmHTML.Text = "&HTML"
        '
        'tsmCreaPagineHTML
        '
        Me.tsmCreaPagineHTML.Name = "tsmCreaPagineHTML"
        Me.tsmCreaPagineHTML.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.tsmCreaPagineHTML.Size = New System.Drawing.Size(384, 22)
        Me.tsmCreaPagineHTML.Text = "&Crea Pagine HTML"
        '
        'ToolStripSeparator73
        '
        Me.ToolStripSeparator73.Name = "ToolStripSeparator73"
        Me.ToolStripSeparator73.Size = New System.Drawing.Size(381, 6)
        '
        'tsmCompilaPagineHTML
        '
        Me.tsmCompilaPagineHTML.Name = "tsmCompilaPagineHTML"
        Me.tsmCompilaPagineHTML.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.tsmCompilaPagineHTML.Size = New System.Drawing.Size(384, 22)
        Me.tsmCompilaPagineHTML.Text = "&Compila Pagine HTML"
        '
        'ToolStripSeparator71
        '
        Me.ToolStripSeparator71.Name = "ToolStripSeparator71"
        Me.ToolStripSeparator71.Size = New System.Drawing.Size(381, 6)
        '
        'tsmTxPagineHTML
        '
        Me.tsmTxPagineHTML.Name = "tsmTxPagineHTML"
        Me.tsmTxPagineHTML.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.tsmTxPagineHTML.Size = New System.Drawing.Size(384, 22)
        Me.tsmTxPagineHTML.Text = "&Trasmetti Pagine HTML"
        '
        'tsmTxAppliPagHTML
        '
        Me.tsmTxAppliPagHTML.Name = "tsmTxAppliPagHTML"
        Me.tsmTxAppliPagHTML.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.tsmTxAppliPagHTML.Size = New System.Drawing.Size(384, 22)
        Me.tsmTxAppliPagHTML.Text = "&Trasmetti Applicazione + Pagine HTML"
        '
        'tsmEditor
        '
        Me.tsmEditor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOpzioniPagina, Me.tsmOpzioniProgetto, Me.ToolStripSeparator42, Me.tsmSfondo, Me.ToolStripSeparator78, Me.tsmImpostaEditorImmagini, Me.tsmApriEditorImmagini})
        Me.tsmEditor.Name = "tsmEditor"
        Me.tsmEditor.Size = New System.Drawing.Size(60, 20)
        Me.tsmEditor.Text = "&Opzioni"
        '
        'tsmOpzioniPagina
        '
        Me.tsmOpzioniPagina.Name = "tsmOpzioniPagina"
        Me.tsmOpzioniPagina.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmOpzioniPagina.Size = New System.Drawing.Size(259, 22)
        Me.tsmOpzioniPagina.Text = "&Opzioni Pagina"
        '
        'tsmOpzioniProgetto
        '
        Me.tsmOpzioniProgetto.Name = "tsmOpzioniProgetto"
        Me.tsmOpzioniProgetto.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmOpzioniProgetto.Size = New System.Drawing.Size(259, 22)
        Me.tsmOpzioniProgetto.Text = "Opzioni &Progetto"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(256, 6)
        '
        'tsmSfondo
        '
        Me.tsmSfondo.Name = "tsmSfondo"
        Me.tsmSfondo.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.tsmSfondo.Size = New System.Drawing.Size(259, 22)
        Me.tsmSfondo.Text = "&Colori Sfondi"
        '
        'ToolStripSeparator78
        '
        Me.ToolStripSeparator78.Name = "ToolStripSeparator78"
        Me.ToolStripSeparator78.Size = New System.Drawing.Size(256, 6)
        '
        'tsmImpostaEditorImmagini
        '
        Me.tsmImpostaEditorImmagini.Name = "tsmImpostaEditorImmagini"
        Me.tsmImpostaEditorImmagini.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.tsmImpostaEditorImmagini.Size = New System.Drawing.Size(259, 22)
        Me.tsmImpostaEditorImmagini.Text = "Imposta Editor &Immagini"
        '
        'tsmApriEditorImmagini
        '
        Me.tsmApriEditorImmagini.Name = "tsmApriEditorImmagini"
        Me.tsmApriEditorImmagini.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.tsmApriEditorImmagini.Size = New System.Drawing.Size(259, 22)
        Me.tsmApriEditorImmagini.Text = "&Apri Editor Immagini "
    End Sub

End Class
