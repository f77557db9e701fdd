' Reconfigures the main MDI window to match the terminal description in Terminale, and resets
' editing state, either on load or after an undo. It clears selection and debug memories, rebuilds
' the ladder cursor and network clipboard for a PLC in programming mode, and, unless FlgUndo is
' True, also resets indices, window geometry, zoom choices and the clipboards for the display
' type. It then shows, hides, enables or checks menu items, toolbar buttons and separators from
' the terminal's flags, VERSIONE_PROGRAMMA and NumColors, and ends by opening the panel that fits
' the display type. FlgOnLoad stays True for most of the setup and is cleared before the final
' refresh calls. Option Compare Text makes plain = string tests in this file case-insensitive, but
' String.Contains, as used for "ARM", stays case-sensitive.
Option Compare Text

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Binary

Partial Module Funzioni_Programma

    ''' <summary>
    ''' FlgUndo True skips the whole reset block, so page, alarm, network and function-block
    ''' indices, window size, zoom list and clipboards keep their current values. Everything outside
    ''' that block runs in both cases.
    ''' </summary>
    Public Sub ImpostaInterfacciaDLC(ByVal FlgUndo As Boolean)

        ' Inside this block a leading dot refers to Terminale. A few lines name Terminale
        ' explicitly, and they read the same object.
        With Terminale

            ' Raised for the duration of the interface setup and lowered again only after the
            ' display-specific panel has been opened further down.
            FlgOnLoad = True

            ' Resets the modem flag and the debug and cross-reference memories to their starting
            ' values, so no selection or scroll position carries over from the previous project
            ' state.
            FlgModemConnesso = False
            SaveSelezione = -1
            MemSelDebug = True
            MemFirstRowDebug = -1
            MemSelCrossRef = False
            MemFirstRowCross = -1
            MemOpCrossRef = String.Empty

            ' ReDim with upper bound -1 leaves a zero-length array rather than Nothing, so code
            ' reading OggettiSelezionati sees an empty selection.
            ReDim OggettiSelezionati(-1)

            MDIMain.Avvio_Display()

            MDIMain.tsmDebugGPRS.Checked = False

            ChiudiFormSempreInPrimoPiano()

            ' The ladder editor state is rebuilt only when the terminal is a PLC and is in
            ' programming mode. Other configurations leave CursoreLadder and the network clipboard
            ' as they were.
            If .Plc = True AndAlso .Programmazione = True Then

                CursoreLadder = New StrutturaCursoreDisplay

                ' The grid tag is set to "Net0" before the cursor tool is activated by calling its
                ' toolbar click handler directly, with the button itself as the sender.
                MDIMain.dgvNetwork.Tag = "Net0"
                MDIMain.CambioOggettoLadderToolStripButton(MDIMain.tsbCursore, New EventArgs)

                TagliaCopiaIncollaNetwork = New StrutturaNetwork

                ' The function blocks are initialised only while the collection is empty, so
                ' repeated calls keep any blocks already loaded.
                If FunctionBlock.Count = 0 Then
                    InizializzaFunctionBlock()
                End If

            End If

            If FlgUndo = False Then

                ' For a PLC the FB data/flag fields are set up and MultiPort is forced on, on
                ' every non-undo pass.
                If .Plc Then
                    ImpostaCampiDataFlagFB()
                    .MultiPort = True
                End If

                ' A "TEXT" display shows the text-page grid and its cursor label. Any other value,
                ' including "NONE", shows the graphic page picture instead.
                MDIMain.DisplayPagine.Visible = If(.Display.ToUpper = "TEXT", True, False)
                MDIMain.picPagineGraph.Visible = If(.Display.ToUpper = "TEXT", False, True)

                MDIMain.lblCursorePagine.Visible = If(.Display.ToUpper = "TEXT", True, False)

                ' Each display type gets a fresh clipboard of its own kind. Text mode gets a new
                ' cursor and an empty text page, while graphic mode gets an empty object list and
                ' clears both graphic page and alarm buffers.
                If .Display.ToUpper = "TEXT" Then

                    CursoreDisplay = New StrutturaCursoreDisplay

                    TagliaCopiaIncollaText = New StrutturaPaginaText()

                Else

                    ' The foreground and background colour swatches take either the
                    ' black-and-white or the colour defaults from the settings, depending on
                    ' DisplayColori. The same choice is applied again in the graphic branch near
                    ' the end.
                    If .DisplayColori = False Then

                        MDIMain.lblForeColor.BackColor = My.Settings.ForeColor_BW
                        MDIMain.lblBackColor.BackColor = My.Settings.BackColor_BW

                    Else

                        MDIMain.lblForeColor.BackColor = My.Settings.ForeColor_COLOR
                        MDIMain.lblBackColor.BackColor = My.Settings.BackColor_COLOR

                    End If

                    My.Settings.Save()
                    TagliaCopiaIncollaOggetti = New List(Of StrutturaOggetto)
                    TagliaCopiaIncollaPagGraph = Nothing

                    TagliaCopiaIncollaAlrGraph = Nothing

                End If

                ' Resets the current page, alarm, network and function-block indices to the first
                ' item before the selection tree is rebuilt.
                IdPag = 0
                IdAlr = 0
                IdNet = 0
                IdFB = 0

                ' Puts the main window at a fixed top position and a fixed size of 1060 by 440.
                MDIMain.Top = 0
                MDIMain.Width = 1060
                MDIMain.Height = 440

                MDIMain.AggiornaAlberoSelezione(False)
                MDIMain.TreeViewSelezione.ExpandAll()

                ' The pages button is hidden when there is no display. The alarms button is also
                ' hidden when VERSIONE_PROGRAMMA is 1, and the function-block button needs both
                ' Plc and Programmazione.
                MDIMain.btnSpecPagine.Visible = If(.Display.ToUpper = "NONE", False, True)
                MDIMain.btnSpecAllarmi.Visible = If(.Display.ToUpper = "NONE" Or VERSIONE_PROGRAMMA = 1, False, True)
                MDIMain.btnSpecPLC.Visible = .Plc
                MDIMain.btnSpecFunBlock.Visible = If(.Plc And .Programmazione, True, False)

                MDIMain.tscZoom.Items.Clear()

                ' Fills the zoom list with eight entries, "50 %" through "400 %" in steps of 50,
                ' so list index i means (i + 1) × 50 %. For example, index 1 is "100 %" and index
                ' 7 is "400 %".
                For intI As Integer = 50 To 400 Step 50
                    MDIMain.tscZoom.Items.Add(intI & " %")
                Next

                ' Passes 2 when the terminal has no display and 0 otherwise.
                PagineAllarmiPLC(If(.Display.ToUpper = "NONE", 2, 0))

                ZoomPlc = My.Settings.ZoomPlc

                ZoomPagine = .Zoom

                ' The stored zoom values are used directly as list indices, so they must lie
                ' between 0 and 7, or the combo box rejects the assignment. A terminal without a
                ' display uses the PLC zoom setting, and any other terminal uses its own Zoom.
                MDIMain.tscZoom.SelectedIndex = If(.Display.ToUpper = "NONE", My.Settings.ZoomPlc, .Zoom)

                MDIMain.PanelText.Visible = If(.Display.ToUpper = "TEXT", True, False)
                MDIMain.PanelGraph.Visible = If(.Display.ToUpper = "TEXT", False, True)

                If .Plc Then
                    ' The scroll position is reset only when the network grid has rows or columns,
                    ' because setting the first displayed row or column of an empty grid raises an
                    ' exception.
                    If MDIMain.dgvNetwork.RowCount > 0 Then
                        MDIMain.dgvNetwork.FirstDisplayedScrollingRowIndex = 0
                    End If
                    If MDIMain.dgvNetwork.ColumnCount > 0 Then
                        MDIMain.dgvNetwork.FirstDisplayedScrollingColumnIndex = 0
                    End If
                End If

                MDIMain.AggiornaCasellaStrumenti()

                ' In text mode the cursor label is moved back to the top-left corner of its panel.
                If .Display.ToUpper = "TEXT" Then
                    MDIMain.lblCursorePagine.Left = 0
                    MDIMain.lblCursorePagine.Top = 0
                End If

            End If

            AggiornaNomeVersioneDescrizione()

            ' The third button on the display group reads "Ladder" with image 5 in programming
            ' mode. Otherwise it shows resource string 70 with image 3.
            MDIMain.GroupDisplay.ButtonSpecs(2).Text = If(.Programmazione, "Ladder", ResourcesLang(70))
            MDIMain.GroupDisplay.ButtonSpecs(2).Image = MDIMain.ImageListIcone16x16.Images(If(.Programmazione, 5, 3))

            MDIMain.tsmLadder.Visible = If(.Plc And .Programmazione, True, False)
            MDIMain.tsmBloccoFunzione.Visible = If(.Plc And .Programmazione, True, False)
            MDIMain.ToolStripSeparator60.Visible = If(.Plc And .Programmazione, True, False)

            MDIMain.txtVelocitaScrittura.Text = .VelocitaScrittura

            ' The flash-erase and font-management items and their separators appear only when
            ' NumColors equals 65536. The same test gates the ControllaSetFonts call near the end.
            MDIMain.tsmEraseFlash.Enabled = If(NumColors = 65536, True, False)
            MDIMain.tsmEraseFlash.Visible = If(NumColors = 65536, True, False)

            MDIMain.ToolStripSeparator69.Visible = If(NumColors = 65536, True, False)

            MDIMain.tsmGestioneFont.Enabled = If(NumColors = 65536, True, False)
            MDIMain.tsmGestioneFont.Visible = If(NumColors = 65536, True, False)

            MDIMain.ToolStripSeparator76.Visible = If(NumColors = 65536, True, False)

            ' Network-address setup requires VERSIONE_PROGRAMMA 0 and a microprocessor name
            ' containing "ARM" in upper case, since Contains is case-sensitive.
            MDIMain.tsmImpostaNetAddr.Enabled = If(VERSIONE_PROGRAMMA = 0 AndAlso .Microprocessore.Contains("ARM"), True, False)
            MDIMain.tsmImpostaNetAddr.Visible = If(VERSIONE_PROGRAMMA = 0 AndAlso .Microprocessore.Contains("ARM"), True, False)

            MDIMain.ToolStripSeparator41.Visible = If(VERSIONE_PROGRAMMA = 1, False, True)
            MDIMain.ToolStripSeparator70.Visible = If(VERSIONE_PROGRAMMA = 1, False, True)

            ' Boot update is hidden when VERSIONE_PROGRAMMA is 1 or PathBoot is "NONE". The
            ' operating-system update below depends only on PathSys.
            MDIMain.tsmAggiornaBoot.Enabled = If(VERSIONE_PROGRAMMA = 1 OrElse .PathBoot.ToUpper = "NONE", False, True)
            MDIMain.tsmAggiornaBoot.Visible = If(VERSIONE_PROGRAMMA = 1 OrElse .PathBoot.ToUpper = "NONE", False, True)
            MDIMain.tsbAggiornaBoot.Visible = If(VERSIONE_PROGRAMMA = 1 OrElse .PathBoot.ToUpper = "NONE", False, True)

            MDIMain.tsmAggiornaSistemaOperativo.Enabled = If(.PathSys.ToUpper = "NONE", False, True)
            MDIMain.tsmAggiornaSistemaOperativo.Visible = If(.PathSys.ToUpper = "NONE", False, True)
            MDIMain.tsbAggiornaSistemaOperativo.Visible = If(.PathSys.ToUpper = "NONE", False, True)

            ' The shared separators disappear only when both the boot path and the system path are
            ' "NONE". If either update remains, they stay visible.
            If .PathBoot.ToUpper = "NONE" And .PathSys.ToUpper = "NONE" Then
                MDIMain.ToolStripSeparator38.Visible = False
                MDIMain.ToolStripSeparator24.Visible = False
            Else
                MDIMain.ToolStripSeparator38.Visible = True
                MDIMain.ToolStripSeparator24.Visible = True
            End If

            ' When the remote serial sender is unavailable but the SerRem setting is still on, the
            ' setting is switched off and saved. The transmission language texts are then
            ' refreshed, so nothing stays configured for a hidden option.
            If .Microprocessore.Contains("ARM") AndAlso Terminale.Opzioni(18) = True Then
                MDIMain.tscInvioSerRem.Visible = True
            Else
                MDIMain.tscInvioSerRem.Visible = False
                If My.Settings.SerRem = True Then
                    My.Settings.SerRem = False
                    My.Settings.Save()
                    AggiornaLinguaTrasmissioni()
                End If
            End If

            MDIMain.tsmAggionamentiAutomatici.Visible = If(.Plc OrElse .Microprocessore.Contains("ARM"), True, False)
            MDIMain.ToolStripSeparator39.Visible = If(.Plc OrElse .Microprocessore.Contains("ARM"), True, False)

            MDIMain.tsmStrumenti.Visible = .Plc
            MDIMain.tsmRisorse.Visible = .Plc
            MDIMain.ToolStripSeparator11.Visible = .Plc

            MDIMain.tsmSalvaElencoVarDebug.Visible = .Plc
            MDIMain.tsmCaricaElencoVarDebug.Visible = .Plc

            MDIMain.tsmImpostaDataOra.Visible = If(VERSIONE_PROGRAMMA = 1, False, True)
            MDIMain.tsmImpostaDataOra.Enabled = If(VERSIONE_PROGRAMMA = 1, False, True)
            MDIMain.tsmImpostaTabMOVT.Visible = If(VERSIONE_PROGRAMMA = 1, False, True)
            MDIMain.tsmImpostaTabMOVT.Enabled = If(VERSIONE_PROGRAMMA = 1, False, True)

            MDIMain.tsmHelp_ETH_GPRS.Visible = If(VERSIONE_PROGRAMMA = 1, False, True)
            MDIMain.tsmHelp_ETH_GPRS.Enabled = If(VERSIONE_PROGRAMMA = 1, False, True)

            ' With VERSIONE_PROGRAMMA 1, encoder, PID, weekly-program and log items are hidden and
            ' disabled. Otherwise they stay as they were for visibility, and each is enabled only
            ' for a PLC whose matching count (NumENCO, NumPID, NumWeekProgs, NumLogs) is non-zero.
            If VERSIONE_PROGRAMMA = 1 Then
                MDIMain.tsmEncoders.Visible = False
                MDIMain.tsmEncoders.Enabled = False
                MDIMain.tsmRegolatorePID.Visible = False
                MDIMain.tsmRegolatorePID.Enabled = False
                MDIMain.tsmWeekProgs.Visible = False
                MDIMain.tsmWeekProgs.Enabled = False
                MDIMain.ToolStripSeparator67.Visible = False
                MDIMain.tsmGestioneLog.Visible = False
                MDIMain.tsmGestioneLog.Enabled = False
            Else
                MDIMain.tsmEncoders.Enabled = If(.Plc = False Or NumENCO = 0, False, True)
                MDIMain.tsmRegolatorePID.Enabled = If(.Plc = False Or NumPID = 0, False, True)
                MDIMain.tsmWeekProgs.Enabled = If(.Plc = False Or NumWeekProgs = 0, False, True)
                MDIMain.tsmGestioneLog.Enabled = If(.Plc = False Or NumLogs = 0, False, True)
            End If

            Dim bolCarPagInUno As Boolean = False

            MDIMain.tsmFastLoadPages.Enabled = bolCarPagInUno
            MDIMain.tsmFastLoadPages.Visible = bolCarPagInUno
            MDIMain.ToolStripSeparator74.Visible = bolCarPagInUno

            ' The kernel image library is offered only for a "GRAPHIC" display, not for "TEXT" or
            ' "NONE".
            MDIMain.tsmLibreriaImmaginiKernel.Enabled = If(.Display.ToUpper = "GRAPHIC", True, False)
            MDIMain.tsmLibreriaImmaginiKernel.Visible = If(.Display.ToUpper = "GRAPHIC", True, False)

            MDIMain.tsbLibreriaImmaginiKernel.Enabled = If(.Display.ToUpper = "GRAPHIC", True, False)
            MDIMain.tsbLibreriaImmaginiKernel.Visible = If(.Display.ToUpper = "GRAPHIC", True, False)

            If VERSIONE_PROGRAMMA = 1 Then
                MDIMain.ToolStripSeparator68.Visible = False
            Else
                ' Outside VERSIONE_PROGRAMMA 1, the separator follows the same condition as the
                ' serial-input configuration items below: a PLC with option 16 set.
                MDIMain.ToolStripSeparator68.Visible = If(.Plc = False Or .Opzioni(16) = False, False, True)
            End If

            MDIMain.tsmConfigSerInp.Enabled = If(.Plc = False Or .Opzioni(16) = False, False, True)
            MDIMain.tsmConfigSerInp.Visible = If(.Plc = False Or .Opzioni(16) = False, False, True)

            ' Remote control, Ethernet configuration and their separator need an ARM
            ' microprocessor together with option 18.
            MDIMain.tsmRemoteControl.Enabled = If(.Microprocessore.Contains("ARM") And .Opzioni(18), True, False)
            MDIMain.tsmRemoteControl.Visible = If(.Microprocessore.Contains("ARM") And .Opzioni(18), True, False)

            MDIMain.ToolStripSeparator72.Visible = If(.Microprocessore.Contains("ARM") And .Opzioni(18), True, False)

            MDIMain.tsmConfigurazioneEth.Enabled = If(.Microprocessore.Contains("ARM") And .Opzioni(18), True, False)
            MDIMain.tsmConfigurazioneEth.Visible = If(.Microprocessore.Contains("ARM") And .Opzioni(18), True, False)

            ' The RTC, analog and weekly-program items are offered only for a PLC whose ladder is
            ' not interpreted. Their check marks mirror the terminal's Ena_ flags whether or not
            ' the items are shown.
            MDIMain.tsmRTC.Enabled = If(.Plc AndAlso .LadderInterpretato = False, True, False)
            MDIMain.tsmRTC.Visible = If(.Plc AndAlso .LadderInterpretato = False, True, False)
            MDIMain.tsmRTC.Checked = .Ena_RTC

            MDIMain.tsmAnalogica.Enabled = If(.Plc AndAlso .LadderInterpretato = False, True, False)
            MDIMain.tsmAnalogica.Visible = If(.Plc AndAlso .LadderInterpretato = False, True, False)
            MDIMain.tsmAnalogica.Checked = .Ena_ANA

            MDIMain.tsmEnaWeekProgs.Enabled = If(.Plc AndAlso .LadderInterpretato = False, True, False)
            MDIMain.tsmEnaWeekProgs.Visible = If(.Plc AndAlso .LadderInterpretato = False, True, False)
            MDIMain.tsmEnaWeekProgs.Checked = .Ena_WeekProgs

            MDIMain.ToolStripSeparator77.Visible = Terminale.Opzioni(19)
            MDIMain.tsmConfigurazioneWiFi.Visible = Terminale.Opzioni(19)

            MDIMain.tsbEditorSimbolico.Visible = .Plc
            MDIMain.tsbRiferimentiIncrociati.Visible = .Plc
            MDIMain.tsbDebugger.Visible = .Plc

            ' When option 13 is set and the terminal is in PLC-terminal mode, set-default is
            ' always shown. Otherwise it is shown only for a PLC.
            If Terminale.Opzioni(13) And Terminale.ModePLCTerm Then
                MDIMain.ToolStripSeparator66.Visible = True
                MDIMain.tsmSetDefault.Visible = True
                MDIMain.tsbSetDefault.Visible = True
            Else
                MDIMain.ToolStripSeparator66.Visible = .Plc
                MDIMain.tsmSetDefault.Visible = .Plc
                MDIMain.tsbSetDefault.Visible = .Plc
            End If
            MDIMain.tsbImpostaTabMOVT.Visible = .Plc

            ' Page transmission is allowed when TxPagine is "YES", but the same option-13 /
            ' PLC-terminal condition used for set-default overrides it and hides all six page send
            ' and compile-and-send entries.
            Dim bolEnableTrasmetti As Boolean = If(.TxPagine.ToUpper = "YES", True, False)

            If Terminale.Opzioni(13) And Terminale.ModePLCTerm Then
                bolEnableTrasmetti = False
            End If
            MDIMain.tsmTrasmettiPagine.Enabled = bolEnableTrasmetti
            MDIMain.tsmCompilaInviaPag.Enabled = bolEnableTrasmetti
            MDIMain.tsmTrasmettiPagine.Visible = bolEnableTrasmetti
            MDIMain.tsmCompilaInviaPag.Visible = bolEnableTrasmetti
            MDIMain.tsbTrasmettiPagine.Visible = bolEnableTrasmetti
            MDIMain.tsbCompilaInviaPag.Visible = bolEnableTrasmetti

            ' PLC transmission follows TxPlc in the same way, including the same option-13 /
            ' PLC-terminal override.
            Dim bolEnableTrasmettiPlc As Boolean = If(.TxPlc.ToUpper = "YES", True, False)

            If Terminale.Opzioni(13) And Terminale.ModePLCTerm Then
                bolEnableTrasmettiPlc = False
            End If
            MDIMain.tsmTrasmettiPLC.Enabled = bolEnableTrasmettiPlc
            MDIMain.tsmCompilaInviaPLC.Enabled = bolEnableTrasmettiPlc
            MDIMain.tsmTrasmettiPLC.Visible = bolEnableTrasmettiPlc
            MDIMain.tsmCompilaInviaPLC.Visible = bolEnableTrasmettiPlc
            MDIMain.tsbTrasmettiPLC.Visible = bolEnableTrasmettiPlc
            MDIMain.tsbCompilaInviaPLC.Visible = bolEnableTrasmettiPlc

            MDIMain.tsmRicevi.Enabled = False
            MDIMain.tsmRicevi.Visible = False
            MDIMain.ToolStripSeparator37.Visible = True

            ' The simulator is never offered when VERSIONE_PROGRAMMA is 1. Otherwise it needs an
            ' ARM microprocessor or CanOpen.
            Dim bolEnableSimulatore As Boolean = If(VERSIONE_PROGRAMMA = 1, False, If(.Microprocessore.Contains("ARM") Or .CanOpen, True, False))

            MDIMain.tsmSimulatore.Enabled = bolEnableSimulatore
            MDIMain.tsmSimulatore.Visible = bolEnableSimulatore

            ' ToolStripSeparator64 is assigned again a few lines below from the log-download
            ' condition, and that later value is the one that remains.
            MDIMain.ToolStripSeparator64.Visible = bolEnableSimulatore

            MDIMain.tsbSimulatore.Enabled = bolEnableSimulatore
            MDIMain.tsbSimulatore.Visible = bolEnableSimulatore

            ' The size-check items appear for ARM microprocessors and for any PLC.
            MDIMain.tsmControllaDimensione.Enabled = If(.Microprocessore.Contains("ARM") Or .Plc, True, False)
            MDIMain.tsmControllaDimensione.Visible = If(.Microprocessore.Contains("ARM") Or .Plc, True, False)

            MDIMain.tsbControllaDimensione.Visible = If(.Microprocessore.Contains("ARM") Or .Plc, True, False)

            MDIMain.ToolStripSeparator44.Visible = If(.Microprocessore.Contains("ARM") Or .Plc, True, False)

            Dim bolEnableAutoCtrPages As Boolean = True

            MDIMain.tsmAutoControlloPagine.Enabled = bolEnableAutoCtrPages
            MDIMain.tsmAutoControlloPagine.Visible = bolEnableAutoCtrPages

            MDIMain.tsmControlloPagine.Enabled = bolEnableAutoCtrPages
            MDIMain.tsmControlloPagine.Visible = bolEnableAutoCtrPages

            MDIMain.ToolStripSeparator49.Visible = bolEnableAutoCtrPages

            ' EEPROM and flash log downloads need VERSIONE_PROGRAMMA 0 and an ARM microprocessor,
            ' and they also decide the final visibility of ToolStripSeparator64.
            Dim bolEnableLogEeFl As Boolean = If(VERSIONE_PROGRAMMA = 0 AndAlso .Microprocessore.Contains("ARM"), True, False)
            MDIMain.ToolStripSeparator64.Visible = bolEnableLogEeFl
            MDIMain.tsmDownloadLogEEprom.Enabled = bolEnableLogEeFl
            MDIMain.tsmDownloadLogEEprom.Visible = bolEnableLogEeFl
            MDIMain.tsmDownloadLogFlash.Enabled = bolEnableLogEeFl
            MDIMain.tsmDownloadLogFlash.Visible = bolEnableLogEeFl

            MDIMain.tsmProtocolloTrasmissione.Visible = .Versione_D

            MDIMain.btnSpecDebugger.Visible = .Plc
            MDIMain.tsmBaudRateOnLine.Visible = .Plc
            MDIMain.ToolStripSeparator26.Visible = .Plc

            ' The online baud rate list starts at index 3 for CanOpen terminals and at index 1
            ' otherwise.
            MDIMain.tscBaudRateOnLine.SelectedIndex = If(.CanOpen, 3, 1)

            ' Under Option Compare Text this name test matches "GTS_240" in any letter case.
            MDIMain.tsmBaudRateGTS240.Visible = If(.Nome = "GTS_240", True, False)
            MDIMain.tsmIndirizziVariabili.Visible = If(.Display.ToUpper = "TEXT", False, True)

            MDIMain.tsmGriglia.Visible = If(.Display.ToUpper = "GRAPHIC", True, False)
            MDIMain.ToolStripSeparator31.Visible = If(.Display.ToUpper = "GRAPHIC", True, False)
            MDIMain.ToolStripSeparator32.Visible = If(.Display.ToUpper = "GRAPHIC", True, False)
            MDIMain.ToolStripSeparator33.Visible = If(.Display.ToUpper = "GRAPHIC", True, False)

            MDIMain.tsmEditor.Visible = True
            MDIMain.tsmImpostaEditorImmagini.Enabled = If(.Display.ToUpper = "GRAPHIC", True, False)
            MDIMain.tsmApriEditorImmagini.Enabled = If(.Display.ToUpper = "GRAPHIC", True, False)

            MDIMain.AggiornaElencoLingue()

            ' The Ethernet mode, configuration and protocol items and the HTML page tools all
            ' share the ARM-plus-option-18 condition.
            MDIMain.tsmModeEth.Visible = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)
            MDIMain.tsmModeEth.Enabled = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)

            MDIMain.tsmShowConfEth.Visible = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)
            MDIMain.tsmShowConfEth.Enabled = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)

            MDIMain.tsmConfigProtEth.Visible = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)
            MDIMain.tsmConfigProtEth.Enabled = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)

            MDIMain.tsmHTML.Visible = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)

            MDIMain.tsmCreaPagineHTML.Visible = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)
            MDIMain.tsmCreaPagineHTML.Enabled = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)

            MDIMain.tsmCompilaPagineHTML.Visible = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)
            MDIMain.tsmCompilaPagineHTML.Enabled = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)

            MDIMain.tsmTxPagineHTML.Visible = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)
            MDIMain.tsmTxPagineHTML.Enabled = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)

            MDIMain.tsmTxAppliPagHTML.Visible = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)
            MDIMain.tsmTxAppliPagHTML.Enabled = If(.Microprocessore.Contains("ARM") AndAlso .Opzioni(18), True, False)

            ' Debug always starts switched off, with the radio button, the menu check and the menu
            ' text all set to match.
            MDIMain.rbDebugOFF.Checked = True
            MDIMain.tsmAccendiSpegniDebug.Checked = False
            MDIMain.tsmAccendiSpegniDebug.Text = "DEBUG = OFF"

            If Terminale.Plc = True Then
                MDIMain.AggiornatsmDebugGPRS()
            End If

            ImpostaColori()

            MDIMain.AggiornaCaratteriSpeciali()

            ' For a PLC outside programming mode, both instruction-list boxes are loaded as plain
            ' text from Resources\TmpIstructionList.txt under WorkDirectory, so that file must
            ' exist there.
            If .Plc AndAlso .Programmazione = False Then
                MDIMain.rtbListaIstruzioniSmall.LoadFile(WorkDirectory & "\Resources\TmpIstructionList.txt", RichTextBoxStreamType.PlainText)
                MDIMain.rtbListaIstruzioni.LoadFile(WorkDirectory & "\Resources\TmpIstructionList.txt", RichTextBoxStreamType.PlainText)
            End If

            ' The comments item and its toolbar button each show resource text 69 while unchecked
            ' and text 770 while checked.
            MDIMain.tsmMostraCommenti.Text = If(MDIMain.tsmMostraCommenti.Checked = False, "&" & ResourcesLang(69), "&" & ResourcesLang(770))
            MDIMain.tsbMostraCommenti.ToolTipText = If(MDIMain.tsbMostraCommenti.Checked = False, ResourcesLang(69), ResourcesLang(770))

            ' The resolution and grid status labels are hidden for text displays.
            MDIMain.ToolStripStatusLabel17.Visible = If(.Display.ToUpper = "TEXT", False, True)
            MDIMain.lblRisoluzione.Visible = If(.Display.ToUpper = "TEXT", False, True)
            MDIMain.ToolStripStatusLabel21.Visible = If(.Display.ToUpper = "TEXT", False, True)
            MDIMain.lblGriglia.Visible = If(.Display.ToUpper = "TEXT", False, True)

            ' The variable list's current top item is captured before AggiornaElencoVariabili
            ' rebuilds the list, so SaveTopItem still holds the previous value afterwards.
            SaveTopItem = MDIMain.lwVariabili.TopItem
            MDIMain.AggiornaElencoVariabili()

            ' The final panel depends on the display type: text mode refreshes the cursor position
            ' and runs the search button handler, "NONE" runs the debugger button handler, and any
            ' other display is set up as a graphic editor with the tools panel. Each handler is
            ' called directly with a placeholder sender.
            If .Display.ToUpper = "TEXT" Then

                MDIMain.AggiornaPosizioneCursore()
                MDIMain.btnSpecTrova_Click(New Object, New EventArgs)

            ElseIf .Display.ToUpper = "NONE" Then

                MDIMain.btnSpecDebugger_Click(New Object, New EventArgs)

            Else

                ' Tool 0 is selected as the active drawing tool before the tools panel opens.
                Tool = 0

                MDIMain.AggiornaStrumentoSelezionato(Tool)

                MDIMain.lblForeColor.Visible = True
                MDIMain.lblTextForeColor.Visible = True

                MDIMain.lblBackColor.Visible = True
                MDIMain.lblTextBackColor.Visible = True

                ' The grid checkbox is visible only on colour displays, but its checked state is
                ' always taken from the InGriglia setting.
                MDIMain.chkInGriglia.Visible = .DisplayColori
                MDIMain.chkInGriglia.Checked = My.Settings.InGriglia

                If .DisplayColori = False Then
                    MDIMain.lblForeColor.BackColor = My.Settings.ForeColor_BW
                    MDIMain.lblBackColor.BackColor = My.Settings.BackColor_BW
                Else
                    MDIMain.lblForeColor.BackColor = My.Settings.ForeColor_COLOR
                    MDIMain.lblBackColor.BackColor = My.Settings.BackColor_COLOR
                End If

                MDIMain.lblInfoColor.Visible = True
                ' Width and height are left-padded to three characters. For example, XMax 320 and
                ' YMax 240 give "W: 320 - H: 240", and XMax 64 gives "W:  64".
                MDIMain.lblRisoluzione.Text = "W: " & .XMax.ToString.PadLeft(3, " "c) & " - H: " & .YMax.ToString.PadLeft(3, " "c)
                MDIMain.lblRow.Text = "X:   0"
                MDIMain.lblCol.Text = "Y:   0"

                ' The colour info and swatch captions use resource strings 898, 78 and 542 for
                ' colour displays, and 899, 900 and 901 otherwise.
                MDIMain.lblInfoColor.Text = ResourcesLang(If(.DisplayColori = True, 898, 899))
                MDIMain.lblTextForeColor.Text = ResourcesLang(If(.DisplayColori = True, 78, 900))
                MDIMain.lblTextBackColor.Text = ResourcesLang(If(.DisplayColori = True, 542, 901))

                MDIMain.btnSpecStrumenti_Click(New Object, New EventArgs)

            End If

            MDIMain.CheckButtonVar.Checked = True

            ' Cleared here, before VisualizzazioneReer and the later refresh calls run.
            FlgOnLoad = False

            ' Colour displays, and ARM terminals with a graphic display, have SetCaratteri forced
            ' to 1. The Display test is case-insensitive because of Option Compare Text.
            If (.DisplayColori = True Or (.Microprocessore.Contains("ARM") AndAlso .Display = "GRAPHIC")) Then
                If .SetCaratteri <> 1 Then
                    .SetCaratteri = 1
                End If
            End If

            VisualizzazioneReer()

            If NumColors = 65536 Then
                ControllaSetFonts()
            End If

            AggiornaStatusTastiera()

            VisualizzazioneAllineamentiGrafici()

            AggiornaVarAreaProtocollo()

            MDIMain.ImpostaVisualizzazioneHScrollBarStrumenti()

            ' Focus is moved to txtFocus as the last step, after all panels and handlers have run.
            MDIMain.txtFocus.Focus()

        End With

    End Sub

End Module
