' Reloads every user-interface text of the main MDI window from a plain-text language file chosen
' by a numeric setting, so the program can switch language at run time. AggiornaLingua reads the
' file line by line into the shared ResourcesLang dictionary, keyed by position, and then copies
' entries by fixed keys into menu items, toolbar tooltips, combo box lists and the status strip of
' MDIMain. The language shown in the status strip gets its own flag image. It then fills the
' module-level ElencoEnaExpa array and hands over to AggiornaLinguaTrasmissioni and to MDIMain's
' own text-refresh methods. The shared FlgAggiornaLingua flag is True while a reload is under way,
' and other code can read both the flag and the dictionary.
Option Compare Text
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Net.Sockets
Imports System.Text
Imports System.Drawing

Partial Module Funzioni_Programma

    ''' <summary>
    ''' Rebuilds ResourcesLang from scratch and reapplies it to MDIMain, so it can be called again
    ''' after My.Settings.LinguaPC changes. Any failure after the file is opened, such as a missing
    ''' key or a selection index out of range, is caught. It is shown in a message box, and every
    ''' text assigned before the failing line keeps its new value while every later one keeps the
    ''' old value.
    ''' </summary>
    Public Sub AggiornaLingua(ByVal FlgAvvio As Boolean)
        Dim StrFileLanguage As String

        ' The setting picks one of four files under WorkDirectory. The language values are 0 for
        ' Italiano, 1 for Inglese and 2 for Polacco. Case Else sends 3 and any other value to the
        ' Tedesco file, but the status-strip Select below handles only 0 to 3, so a value such as
        ' 5 loads the Tedesco texts and leaves the flag image and label as they were.
        Select Case My.Settings.LinguaPC
            Case 0 : StrFileLanguage = WorkDirectory & "\Languages\Italiano.txt"
            Case 1 : StrFileLanguage = WorkDirectory & "\Languages\Inglese.txt"
            Case 2 : StrFileLanguage = WorkDirectory & "\Languages\Polacco.txt"
            Case Else : StrFileLanguage = WorkDirectory & "\Languages\Tedesco.txt"
        End Select

        ' When the file is missing the method returns before the Try block. ResourcesLang,
        ' FlgAggiornaLingua and every control therefore keep their previous state, and the English
        ' message is the only feedback.
        If Not File.Exists(StrFileLanguage) Then
            MessageBox.Show("The file '" & StrFileLanguage & "' does not exists! ", "File Not Found!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Encoding.Default reads the file in the system's ANSI code page, so language files must
        ' be saved in that encoding for accented or Polish characters to come out right. The
        ' reader is opened outside the Try block, so an error while opening it is not caught here.
        Dim bReader As New StreamReader(StrFileLanguage, System.Text.Encoding.Default)

        Dim RigaLetta As String
        Dim CtrlFineBlocco, CtrlFineVariabili, NumRes As Integer

        Try
            CtrlFineBlocco = 0
            CtrlFineVariabili = 0
            NumRes = 0
            ' The flag is raised before any control is touched and cleared only in Finally. It
            ' therefore stays True for the whole reload, including the SelectedIndex assignments
            ' below that can raise change events, and it is cleared even when an exception ends
            ' the reload early.
            FlgAggiornaLingua = True
            ' A new dictionary replaces the old one rather than being edited, so no key from a
            ' longer file loaded earlier can survive into the new language.
            ResourcesLang = New Dictionary(Of Integer, String)
            ResourcesLang.Clear()

            ' Keys are the positions of non-empty lines only, counted from 0. Blank lines are
            ' skipped and do not use up a number. For a file whose lines are "Nuovo", "", "Apri",
            ' those texts get keys 0 and 1, and the blank line has no key. Every language file
            ' must therefore keep the same texts in the same order with no stray non-empty lines.
            Do While Not bReader.EndOfStream
                RigaLetta = bReader.ReadLine
                If RigaLetta.Length > 0 Then
                    ' The indexer assigns rather than adds, so a key could not be rejected as a
                    ' duplicate. Because NumRes only grows, each key is written once per load.
                    ResourcesLang(NumRes) = RigaLetta
                    NumRes += 1
                End If
            Loop

            ' Every read below uses the dictionary indexer, which throws KeyNotFoundException for
            ' a key past the end of a short file. For example, a file with 1000 non-empty lines
            ' has keys 0 to 999. The first failing read is key 1229 for tsmModeEth, after the menu
            ' texts down to tsmScriviEEprom have already been updated.
            With MDIMain
                ' The status-strip label uses the same keys as the language menu items further
                ' down, 72, 73, 74 and 477. As a result it shows the current language's own name
                ' for that language.
                Select Case My.Settings.LinguaPC

                    Case 0
                        .tssLinguaPC.Image = My.Resources.Ita
                        .tssLinguaPC.Text = ResourcesLang(72)

                    Case 1
                        .tssLinguaPC.Image = My.Resources.Eng
                        .tssLinguaPC.Text = ResourcesLang(73)

                    Case 2
                        .tssLinguaPC.Image = My.Resources.Pol
                        .tssLinguaPC.Text = ResourcesLang(74)

                    Case 3
                        .tssLinguaPC.Image = My.Resources.Ger
                        .tssLinguaPC.Text = ResourcesLang(477)

                End Select

                ' The leading "&" makes the first character of each translated text the item's Alt
                ' access key in Windows Forms. For the access keys to change with the language,
                ' the prefix must be added here and not put in the language file.
                .tsmNuovo.Text = "&" & ResourcesLang(0)
                .tsmApri.Text = "&" & ResourcesLang(1)
                .tsmNuovaLista.Text = "&" & ResourcesLang(606)
                .tsmSalva.Text = "&" & ResourcesLang(2)
                .tsmSalvaConNome.Text = "&" & ResourcesLang(3)
                ' The label is built from the current check state, 895 when checked and 896 when
                ' not. It must be rebuilt here because switching language would otherwise leave
                ' the state word in the previous language.
                .tsmAutoSave.Text = "&" & ResourcesLang(519) & " : " & ResourcesLang(If(.tsmAutoSave.Checked, 895, 896))
                .tstMinAutoSave.Text = ResourcesLang(520)
                .tsmStampa.Text = "&" & ResourcesLang(4)
                '---------------------------------------------------------------------------------------------
                .tsmImportaTesti.Text = "&" & ResourcesLang(5)
                .tsmEsportaTesti.Text = "&" & ResourcesLang(6)
                .tsmGestioneTesti.Text = "&" & ResourcesLang(135)
                '---------------------------------------------------------------------------------------------
                .tsmLeggiEEprom.Text = "&" & ResourcesLang(7)
                .tsmScriviEEprom.Text = "&" & ResourcesLang(8)
                .tsmModeEth.Text = ResourcesLang(1229)
                .tsmShowConfEth.Text = ResourcesLang(1281)
                .tsmConfigProtEth.Text = ResourcesLang(1449)
                .tsmConfigurazioneWiFi.Text = ResourcesLang(1373)
                '---------------------------------------------------------------------------------------------
                .tsmSalvaElencoVarDebug.Text = "&" & ResourcesLang(997)
                .tsmCaricaElencoVarDebug.Text = "&" & ResourcesLang(998)
                '---------------------------------------------------------------------------------------------
                .tsmBloccoFunzione.Text = "&" & ResourcesLang(1000)
                .tsmSalvaBloccoFunzione.Text = "&" & ResourcesLang(1001)
                .tsmCaricaBloccoFunzione.Text = "&" & ResourcesLang(1002)

                .tsmEraseFlash.Text = "&" & ResourcesLang(1196)
                '---------------------------------------------------------------------------------------------
                .tsmEsci.Text = "&" & ResourcesLang(9)
                '---------------------------------------------------------------------------------------------
                .tsmAnnulla.Text = "&" & ResourcesLang(10)
                .tsmRipeti.Text = "&" & ResourcesLang(11)
                ' Keyboard shortcut hints are appended as fixed text after the translated word, so
                ' they are the same in every language.
                .tsmTaglia.Text = "&" & ResourcesLang(12) & " [CTRL + X]"
                .tsmCopia.Text = "&" & ResourcesLang(13) & " [CTRL + C]"
                .tsmIncolla.Text = "&" & ResourcesLang(14) & " [CTRL + V]"
                ' The paste-and-insert entry is built from two keys, 14 and 20, joined by " + ",
                ' and no single text exists for it.
                .tsmIncollaInserisci.Text = "&" & ResourcesLang(14) & " + " & ResourcesLang(20) & " [CTRL + SHIFT + V]"
                '---------------------------------------------------------------------------------------------
                .tsmLingua.Text = "&" & ResourcesLang(17)
                .tsmInfomazioniProgetto.Text = "&" & ResourcesLang(18)
                .tsmTrova.Text = "&" & ResourcesLang(19)
                ' The record-editing entries join a verb key (20, 21, 22 or 23) with a noun key,
                ' which is 15 for most of them and 143 for the add-several entry.
                .tsmInserisci.Text = "&" & ResourcesLang(20) & " " & ResourcesLang(15)
                .tsmAggiungi.Text = "&" & ResourcesLang(21) & " " & ResourcesLang(15)
                .tsmAggiungiX.Text = "&" & ResourcesLang(22) & " " & ResourcesLang(143)
                .tsmCancella.Text = "&" & ResourcesLang(23) & " " & ResourcesLang(15)
                '---------------------------------------------------------------------------------------------
                .tsmPrimo.Text = "&" & ResourcesLang(25)
                .tsmPrecedente.Text = "&" & ResourcesLang(26)
                .tsmSuccessivo.Text = "&" & ResourcesLang(27)
                .tsmUltimo.Text = "&" & ResourcesLang(28)
                '---------------------------------------------------------------------------------------------
                .tsmAggiungiLingua.Text = "&" & ResourcesLang(29)
                .tsmEliminaLingua.Text = "&" & ResourcesLang(30)
                .tsmRinominaLingua.Text = "&" & ResourcesLang(31)
                .tsmIndirizziVariabili.Text = "&" & ResourcesLang(79)
                '---------------------------------------------------------------------------------------------
                .tsmFinestraGestioneProgetto.Text = "&" & ResourcesLang(32)
                .tsmCasellaStrumenti.Text = "&" & ResourcesLang(34)
                .tsmImpostazioniPagine.Text = "&" & ResourcesLang(897)
                .tsmFinestraProprieta.Text = "&" & ResourcesLang(35)
                .tsmGestioneFont.Text = "&" & ResourcesLang(1317)
                '---------------------------------------------------------------------------------------------
                .tsmRicevi.Text = "&" & ResourcesLang(44)
                '---------------------------------------------------------------------------------------------
                .tsmAggiornaBoot.Text = "&" & ResourcesLang(45)
                .tsmAggiornaSistemaOperativo.Text = "&" & ResourcesLang(46)
                .tsmAggionamentiAutomatici.Text = "&" & ResourcesLang(47)
                '---------------------------------------------------------------------------------------------
                .tsmEditorSimbolico.Text = "&" & ResourcesLang(48)
                .tsmRiferimentiIncrociati.Text = "&" & ResourcesLang(49)
                .tsmControllaDimensione.Text = "&" & ResourcesLang(50)
                .tsmAutoControlloPagine.Text = "&" & ResourcesLang(1445)
                .tsmControlloPagine.Text = "&" & ResourcesLang(1446)
                .tsmGestioneLog.Text = "&" & ResourcesLang(1264)
                ' The two log downloads share keys 1253 and 1254 and differ only in the fixed
                ' suffix naming the memory type.
                .tsmDownloadLogEEprom.Text = "&" & ResourcesLang(1253) & " " & ResourcesLang(1254) & " : EEPROM"
                .tsmDownloadLogFlash.Text = "&" & ResourcesLang(1253) & " " & ResourcesLang(1254) & " : FLASH"
                .tsmAutoLink.Text = "&" & ResourcesLang(51)
                .tsmRimuoviLink.Text = "&" & ResourcesLang(52)
                '---------------------------------------------------------------------------------------------
                .tsmRemoteControl.Text = "&" & ResourcesLang(1406)
                .tsmSimulatore.Text = "&" & ResourcesLang(1127)
                .tsmDebugger.Text = "&" & ResourcesLang(53)
                .tsmImpostaNetAddr.Text = "&" & ResourcesLang(1298)
                .tsmImpostaDataOra.Text = "&" & ResourcesLang(54)
                .tsmImpostaSimboliciFissi.Text = "&" & ResourcesLang(55)
                '---------------------------------------------------------------------------------------------
                .tsmModem.Text = "&" & ResourcesLang(492)
                .tsmConfigModem.Text = "&" & ResourcesLang(1154)
                .tsmModemScript.Text = "&" & ResourcesLang(1155)
                .tsmDocModem.Text = "&" & ResourcesLang(1304)
                '---------------------------------------------------------------------------------------------
                .tsmRisorse.Text = "&" & ResourcesLang(1065)
                ' These captions are fixed literals and are not read from the language file, so
                ' they stay the same after any language change.
                .tsmEncoders.Text = "&Encoders"
                .tsmRegolatorePID.Text = "&" & ResourcesLang(1066)
                ' The bracketed system tags are appended as fixed text and are not translated.
                .tsmRTC.Text = "&" & ResourcesLang(1129) & " [SYS_18]"
                .tsmAnalogica.Text = "&" & ResourcesLang(1130) & " [SYS_19]"
                .tsmEnaWeekProgs.Text = "&" & ResourcesLang(1182) & " [SYS_79]"
                .tsmWeekProgs.Text = "&" & ResourcesLang(1179)
                .tsmConfigSerInp.Text = "&" & ResourcesLang(1185)
                .tsmConfigurazioneEth.Text = "&" & ResourcesLang(1331)
                '---------------------------------------------------------------------------------------------
                .tsmNetwork.Text = "&" & ResourcesLang(57)
                .tsmImporta.Text = "&" & ResourcesLang(60)
                .tsmEsporta.Text = "&" & ResourcesLang(61)
                .tsmCheckErrori.Text = "&" & ResourcesLang(62)
                .tsmGestioneNetwork.Text = "&" & ResourcesLang(58)
                '---------------------------------------------------------------------------------------------
                .tsmInserisciLadder.Text = "&" & ResourcesLang(20)
                .tsmAggiungiLadder.Text = "&" & ResourcesLang(21)
                .tsmAggiungiXLadder.Text = "&" & ResourcesLang(22)
                .tsmCancellaLadder.Text = "&" & ResourcesLang(23)
                .tsmInserisciRiga.Text = "&" & ResourcesLang(63)
                .tsmInserisciColonna.Text = "&" & ResourcesLang(64)
                .tsmAggiungiRiga.Text = "&" & ResourcesLang(63)
                .tsmAggiungiColonna.Text = "&" & ResourcesLang(64)
                .tsmAggiungiXRighe.Text = "&" & ResourcesLang(949)
                .tsmAggiungiXColonne.Text = "&" & ResourcesLang(950)
                .tsmCancellaRiga.Text = "&" & ResourcesLang(63)
                .tsmCancellaColonna.Text = "&" & ResourcesLang(64)
                .tsmMascheraIstruzione.Text = "&" & ResourcesLang(65)
                .tsmImpostaTabMOVT.Text = "&" & ResourcesLang(67)
                .tsmGrigliaLadder.Text = "&" & ResourcesLang(68)
                .tsmVaiRiga.Text = ResourcesLang(918)
                ' A combo box's list is cleared and refilled in the new language, and clearing it
                ' also drops the current selection. The ladder grid selection is restored from the
                ' setting only when Terminale exists and is in programming mode; otherwise the box
                ' is left with no item selected.
                .tscGrigliaLadder.Items.Clear()
                .tscGrigliaLadder.Items.Add(ResourcesLang(232))
                .tscGrigliaLadder.Items.Add(ResourcesLang(84))
                .tscGrigliaLadder.Items.Add(ResourcesLang(85))
                If Terminale IsNot Nothing AndAlso Terminale.Programmazione Then
                    .tscGrigliaLadder.SelectedIndex = My.Settings.GrigliaLadder
                End If
                '---------------------------------------------------------------------------------------------
                .tsmListaIstruzioni.Text = "&" & ResourcesLang(771)
                '---------------------------------------------------------------------------------------------

                .tsmTema.Text = "&" & ResourcesLang(580)
                .tsmTemaOffice2010Blue.Text = "&" & ResourcesLang(657)
                .tsmTemaOffice2010Silver.Text = "&" & ResourcesLang(582)
                .tsmTemaOffice2010Black.Text = "&" & ResourcesLang(581)
                .tsmTemaSparkleOrange.Text = "&" & ResourcesLang(658)
                .tsmTemaSparklePurple.Text = "&" & ResourcesLang(659)
                .tsmTemaSparkleBlue.Text = "&" & ResourcesLang(660)
                .tsmTemaProfessionalSystem.Text = "&" & ResourcesLang(661)
                .tsmTemaProfessionalOffice2003.Text = "&" & ResourcesLang(662)

                '---------------------------------------------------------------------------------------------

                .tsmLinguaPC.Text = "&" & ResourcesLang(71)
                .tsmItaliano.Text = "&" & ResourcesLang(72)
                .tsmInglese.Text = "&" & ResourcesLang(73)
                .tsmPolacco.Text = "&" & ResourcesLang(74)
                .tsmTedesco.Text = "&" & ResourcesLang(477)
                '---------------------------------------------------------------------------------------------
                .tsmPortaComPc.Text = "&" & ResourcesLang(75)
                .tsmSfondo.Text = "&" & ResourcesLang(76)
                .tsmTastiera.Text = "&" & ResourcesLang(77)
                ' This list has two items, so My.Settings.Tastiera must be 0 or 1. Any other value
                ' throws inside the Try, and the texts after this line are not updated.
                .tscTastiera.Items.Clear()
                .tscTastiera.Items.Add(ResourcesLang(80))
                .tscTastiera.Items.Add(ResourcesLang(81))
                .tscTastiera.SelectedIndex = My.Settings.Tastiera
                .tsmGriglia.Text = "&" & ResourcesLang(82)
                ' This list is filled with the same three keys as the ladder grid list, 232, 84
                ' and 85. My.Settings.Griglia must therefore be 0, 1 or 2.
                .tscGriglia.Items.Clear()
                .tscGriglia.Items.Add(ResourcesLang(232))
                .tscGriglia.Items.Add(ResourcesLang(84))
                .tscGriglia.Items.Add(ResourcesLang(85))
                .tscGriglia.SelectedIndex = My.Settings.Griglia
                .tsmIcone.Text = "&" & ResourcesLang(86)
                .tscIcone.Items.Clear()
                ' This list has two items, so My.Settings.Icone must be 0 or 1.
                .tscIcone.Items.Add(ResourcesLang(87))
                .tscIcone.Items.Add(ResourcesLang(88))
                .tscIcone.SelectedIndex = My.Settings.Icone
                .tscInvioSerRem.Items.Clear()
                .tscInvioSerRem.Items.Add(ResourcesLang(988))
                .tscInvioSerRem.Items.Add(ResourcesLang(989))
                ' The Boolean setting is mapped to an index: False selects the first item (key
                ' 988) and True selects the second (key 989).
                .tscInvioSerRem.SelectedIndex = If(My.Settings.SerRem, 1, 0)
                .tsmProtocolloTrasmissione.Text = "&" & ResourcesLang(89)
                .tsmBaudRateOnLine.Text = "&" & ResourcesLang(90)
                .tsmBaudRateGTS240.Text = "&" & ResourcesLang(91)
                '---------------------------------------------------------------------------------------------
                .tsmLibreriaImmaginiKernel.Text = ResourcesLang(1201)
                .tsbLibreriaImmaginiKernel.ToolTipText = ResourcesLang(1201)
                '---------------------------------------------------------------------------------------------
                .tsmCompilazioneKS556.Text = "&" & ResourcesLang(1095)
                ' The text depends on the setting's current value, 1303 when it is True and 1302
                ' when it is False. Whatever code toggles the setting must refresh this text
                ' itself, because this method only runs on reload.
                .tsmFastLoadPages.Text = "&" & ResourcesLang(If(My.Settings.FastLoadPages, 1303, 1302))
                .tsmOpzioniPagina.Text = "&" & ResourcesLang(92)
                .tsmOpzioniProgetto.Text = "&" & ResourcesLang(93)
                .tsmImpostaEditorImmagini.Text = "&" & ResourcesLang(96)
                .tsmApriEditorImmagini.Text = "&" & ResourcesLang(97)
                '---------------------------------------------------------------------------------------------
                .tsmHelp.Text = "&" & ResourcesLang(98)
                .tsmHelp_ETH_GPRS.Text = "&" & ResourcesLang(1305)
                .tsmTabellaCirillico.Text = "&" & ResourcesLang(1101)
                .tsmTabellaColori.Text = "&" & ResourcesLang(1116)
                .tsmConvertiColore.Text = "&" & ResourcesLang(1418)
                .tsmInfo.Text = "&" & ResourcesLang(99)
                .tsmCreaPagineHTML.Text = ResourcesLang(1220)
                .tsmCompilaPagineHTML.Text = ResourcesLang(1206)
                '---------------------------------------------------------------------------------------------
                .tsmModifica.Text = "&" & ResourcesLang(100)
                .tsmVisualizza.Text = "&" & ResourcesLang(101)
                .tsmProgetto.Text = "&" & ResourcesLang(102)
                .tsmStrumenti.Text = "&" & ResourcesLang(1209)
                .tsmLink.Text = "&Link"
                .tsmLadder.Text = "&" & ResourcesLang(104)
                .tsmOpzioni.Text = "&" & ResourcesLang(1428)
                .tsmGestioneModem.Text = "&" & ResourcesLang(56)
                .tsmEditor.Text = "&" & ResourcesLang(105)
                .tslGrafica.Text = ResourcesLang(640) & " : "
                .tslTool.Text = ResourcesLang(103) & " : "
                ' The cursor tool and the "no tool" entry share key 114. The "no tool" entry
                ' differs only by its [ESC] suffix.
                .tsmToolCursore.Text = ResourcesLang(114)
                .tsmToolCancella.Text = ResourcesLang(1440)
                .tsmToolTesto.Text = ResourcesLang(116)
                .tsmToolLinea.Text = ResourcesLang(117)
                .tsmToolCerchioPieno.Text = ResourcesLang(122)
                .tsmToolCerchioVuoto.Text = ResourcesLang(118)
                .tsmToolRettangoloPieno.Text = ResourcesLang(123)
                .tsmToolRettangoloVuoto.Text = ResourcesLang(119)
                .tsmToolRettangoloArrotondatoPieno.Text = ResourcesLang(536)
                .tsmToolRettangoloArrotondatoVuoto.Text = ResourcesLang(120)
                .tsmToolCornice.Text = ResourcesLang(121)
                .tsmToolVariabile.Text = ResourcesLang(128)
                .tsmToolImmagine.Text = ResourcesLang(129)
                .tsmToolListaImmagini.Text = ResourcesLang(626)
                .tsmToolHIstogramma.Text = ResourcesLang(124)
                .tsmToolVIstogramma.Text = ResourcesLang(125)
                .tsmToolGrafico.Text = ResourcesLang(126)
                .tsmToolPulsanteTouch.Text = ResourcesLang(537)
                .tsmToolTachimetro.Text = ResourcesLang(130)
                .tsmToolQuadrante.Text = ResourcesLang(931)
                .tsmToolNone.Text = ResourcesLang(114) & " [ESC]"
                .tsmToolContattoAperto.Text = ResourcesLang(131) & " [ A ]"
                .tsmToolContattoNegato.Text = ResourcesLang(132) & " [ N ]"
                .tsmToolUscita.Text = ResourcesLang(133) & " [ U ]"
                .tsmToolUscitaNegata.Text = ResourcesLang(134) & " [ Q ]"
                .tsmToolBarraH.Text = ResourcesLang(137) & " [ - ]"
                .tsmToolFunzione.Text = ResourcesLang(138) & " [ F ]"
                .tsmToolTimer.Text = ResourcesLang(139) & " [ T ]"
                .tsmToolContatore.Text = ResourcesLang(140) & " [ C ]"
                .tsmToolBarraV.Text = ResourcesLang(141) & " [ I ]"
                .tsmToolNegato.Text = ResourcesLang(142) & " [ / ]"
                .tsmToolElimina.Text = ResourcesLang(23) & " [CANC]"
                ' The subroutine tool caption and its toolbar tooltip below are fixed literals
                ' with no translated part.
                .tsmToolSub.Text = "SBR ... ENDSBR [ S ]"
                .tsmToolFunctionBlock.Text = ResourcesLang(1000) & " [ B ]"
                '------------------------------------------------------
                .tsbCursore.ToolTipText = ResourcesLang(114) & " [ESC]"
                .tsbContAperto.ToolTipText = ResourcesLang(131) & " [ A ]"
                .tsbContNegato.ToolTipText = ResourcesLang(132) & " [ N ]"
                .tsbUscita.ToolTipText = ResourcesLang(133) & " [ U ]"
                .tsbUscitaNegata.ToolTipText = ResourcesLang(134) & " [ Q ]"
                .tsbHBar.ToolTipText = ResourcesLang(137) & " [ - ]"
                .tsbFunzione.ToolTipText = ResourcesLang(138) & " [ F ]"
                .tsbTimer.ToolTipText = ResourcesLang(139) & " [ T ]"
                .tsbContatore.ToolTipText = ResourcesLang(140) & " [ C ]"
                .tsbVBar.ToolTipText = ResourcesLang(141) & " [ I ]"
                .tsbNegato.ToolTipText = ResourcesLang(142) & " [ / ]"
                .tsbElimina.ToolTipText = ResourcesLang(23) & " [CANC]"
                .tsbSub.ToolTipText = "SBR ... ENDSBR [ S ]"
                .tsbFunctionBlock.ToolTipText = ResourcesLang(1000) & " [ B ]"

                ' ElencoEnaExpa is filled outside any control, and the code in this module does
                ' not redraw anything after setting it. Any list built from it earlier keeps the
                ' old texts until it is built again.
                ElencoEnaExpa(0) = ResourcesLang(217)
                ElencoEnaExpa(1) = ResourcesLang(218)

                '___________________________________________________________________________________________________________
                .tsbNuovo.ToolTipText = ResourcesLang(0)
                .tsbApri.ToolTipText = ResourcesLang(1)
                .tsbSalva.ToolTipText = ResourcesLang(2)
                .tsbSalvaConNome.ToolTipText = ResourcesLang(3)
                .tsbStampa.ToolTipText = ResourcesLang(4)
                .tsbTaglia.ToolTipText = ResourcesLang(12)
                .tsbCopia.ToolTipText = ResourcesLang(13)
                .tsbIncolla.ToolTipText = ResourcesLang(14)
                .tsbTagliaPagina.ToolTipText = ResourcesLang(522)
                .tsbCopiaPagina.ToolTipText = ResourcesLang(523)
                .tsbIncollaPagina.ToolTipText = ResourcesLang(524)
                .tsbTrova.ToolTipText = ResourcesLang(19)
                .tsbAnnulla.ToolTipText = ResourcesLang(10)
                .tsbRipeti.ToolTipText = ResourcesLang(11)
                .tsbEditorSimbolico.ToolTipText = ResourcesLang(48)
                .tsbRiferimentiIncrociati.ToolTipText = ResourcesLang(49)
                .tsbControllaDimensione.ToolTipText = ResourcesLang(50)
                .tsbAutoLink.ToolTipText = ResourcesLang(51)
                .tsbRimuoviLink.ToolTipText = ResourcesLang(52)
                .tsbAllineaSx.ToolTipText = ResourcesLang(339)
                .tsbAllineaCentro.ToolTipText = ResourcesLang(340)
                .tsbAllineaDx.ToolTipText = ResourcesLang(341)
                .tsbInfomazioniProgetto.ToolTipText = ResourcesLang(18)
                .tsbOpzioniPagina.ToolTipText = ResourcesLang(92)
                .tsbOpzioniProgetto.ToolTipText = ResourcesLang(93)
                .tsbSimulatore.Text = ResourcesLang(1127)
                .tsbDebugger.ToolTipText = ResourcesLang(53)
                .tsbModem.ToolTipText = ResourcesLang(492)
                '___________________________________________________________________________________________________________

                .tslGrafica.ToolTipText = ResourcesLang(640)
                .tsbAllineaGraficoSX.ToolTipText = ResourcesLang(641)
                .tsbAllineaGraficoVERT.ToolTipText = ResourcesLang(642)
                .tsbAllineaGraficoDX.ToolTipText = ResourcesLang(643)
                .tsbAllineaGraficoGIU.ToolTipText = ResourcesLang(644)
                .tsbAllineaGraficoORIZ.ToolTipText = ResourcesLang(645)
                .tsbAllineaGraficoSU.ToolTipText = ResourcesLang(646)
                .tsbPrimoPiano.ToolTipText = ResourcesLang(647)
                .tsbSecondoPiano.ToolTipText = ResourcesLang(648)
                '___________________________________________________________________________________________________________
                .tsbInserisci.ToolTipText = ResourcesLang(20) & " " & ResourcesLang(15)
                .tsbAggiungi.ToolTipText = ResourcesLang(21) & " " & ResourcesLang(15)
                .tsbAggiungiX.ToolTipText = ResourcesLang(22) & " " & ResourcesLang(143)
                .tsbCancella.ToolTipText = ResourcesLang(23) & " " & ResourcesLang(15)
                '___________________________________________________________________________________________________________
                .tsbVai.ToolTipText = ResourcesLang(24)
                .tsbPrimo.ToolTipText = ResourcesLang(25)
                .tsbPrecedente.ToolTipText = ResourcesLang(26)
                .tsbSuccessivo.ToolTipText = ResourcesLang(27)
                .tsbUltimo.ToolTipText = ResourcesLang(28)
                '___________________________________________________________________________________________________________
                .tsbAggiornaBoot.ToolTipText = ResourcesLang(45)
                .tsbAggiornaSistemaOperativo.ToolTipText = ResourcesLang(46)
                '___________________________________________________________________________________________________________
                .tsmAggiungiVar.Text = ResourcesLang(220)
                .tsmCancellaVar.Text = ResourcesLang(221)
                .btnVarUP.Text = ResourcesLang(928)
                .btnVarDOWN.Text = ResourcesLang(929)
                '___________________________________________________________________________________________________________

                .tsbInserisciLadder.ToolTipText = ResourcesLang(20)
                .tsbAggiungiLadder.ToolTipText = ResourcesLang(21)
                .tsbAggiungiXLadder.ToolTipText = ResourcesLang(22)
                .tsbCancellaLadder.ToolTipText = ResourcesLang(23)
                '-------------------------------------------------------------
                .tsmInsRowLadder.Text = ResourcesLang(63) & " [ F5 ]"
                .tsmInsColLadder.Text = ResourcesLang(64) & " [ F7 ]"
                .tsmAddRowLadder.Text = ResourcesLang(63) & " [ F6 ]"
                .tsmAddColLadder.Text = ResourcesLang(64) & " [ F8 ]"
                .tsmAddXRowLadder.Text = ResourcesLang(949) & " [ MAIUSC + F8 ]"
                .tsmAddXColLadder.Text = ResourcesLang(950) & " [ MAIUSC + F9 ]"
                .tsmDelRowLadder.Text = ResourcesLang(63) & " [ MAIUSC + F2 ]"
                .tsmDelColLadder.Text = ResourcesLang(64) & " [ MAIUSC + F4 ]"

                .tsmInsRowLadder.ToolTipText = ResourcesLang(63) & " [ F5 ]"
                .tsmInsColLadder.ToolTipText = ResourcesLang(64) & " [ F7 ]"
                .tsmAddRowLadder.ToolTipText = ResourcesLang(63) & " [ F6 ]"
                .tsmAddColLadder.ToolTipText = ResourcesLang(64) & " [ F8 ]"
                .tsmAddXRowLadder.ToolTipText = ResourcesLang(949) & " [ MAIUSC + F8 ]"
                .tsmAddXColLadder.ToolTipText = ResourcesLang(950) & " [ MAIUSC + F9 ]"
                .tsmDelRowLadder.ToolTipText = ResourcesLang(63) & " [ MAIUSC + F2 ]"
                .tsmDelColLadder.ToolTipText = ResourcesLang(64) & " [ MAIUSC + F4 ]"
                '-------------------------------------------------------------
                .tsbMascheraIstruzione.ToolTipText = ResourcesLang(65)
                .tsbImpostaTabMOVT.ToolTipText = ResourcesLang(67)
                .tsbGestioneNetwork.ToolTipText = ResourcesLang(58)
                .tsbCheckErrori.ToolTipText = ResourcesLang(62)
                .tsbListaIstruzioni.ToolTipText = ResourcesLang(70)

                ' The transmission texts are refreshed partway through. If this call throws, the
                ' context menu texts, the comments tooltip and MDIMain's refresh calls that follow
                ' are all skipped.
                AggiornaLinguaTrasmissioni()

                '-----------------------------------------------------------
                .cmiTaglia.Text = ResourcesLang(12)
                .cmiCopia.Text = ResourcesLang(13)
                .cmiIncolla.Text = ResourcesLang(14)
                .cmiImpostazioniVariabile.Text = ResourcesLang(264)
                .cmiElimina.Text = ResourcesLang(716)
                '-----------------------------------------------------------
                .tsbLibreriaImmaginiKernel.ToolTipText = ResourcesLang(1201)
                '-----------------------------------------------------------
                .tsbMostraCommenti.ToolTipText = If(.tsbMostraCommenti.Checked, ResourcesLang(770), ResourcesLang(69))
                '----------------------------------------------------------------------------------------------------------------
                .tsmActivationCode.Text = ResourcesLang(708)

                ' The selection label is emptied rather than translated, so its text appears again
                ' only when the next selection sets it.
                .lblSelect.Text = String.Empty
                ' MDIMain's own refresh methods run last, after ResourcesLang is complete, because
                ' they read it for their own controls. The selection tree is refreshed with True.
                .AggiornaTagliaCopiaIncollaPagAlr()
                .AggiornaTestiCasellaStrumenti()
                .AggiornaTestiGestioneProgetto()
                .AggiornaTestiDisplay()
                .AggiornaAlberoSelezione(True)
                .AggiornaTestoOggettoLadder()
            End With

            ' The reader is closed separately on the success path and in Catch, so the file is
            ' released whether the reload completes or fails.
            bReader.Close()
        Catch ex As Exception
            ' The caption is taken from the texts just loaded when key 112 exists in the
            ' dictionary, and is fixed English otherwise.
            bReader.Close()
            ' The exception message itself is shown as raised, for example "The given key was not
            ' present in the dictionary." when the language file is shorter than the keys read
            ' above.
            MessageBox.Show(ex.Message, If(ResourcesLang IsNot Nothing AndAlso ResourcesLang.ContainsKey(112), ResourcesLang(112), "Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The flag is cleared here even after a caught error, so a failed reload never leaves
            ' it True. The missing-file exit above never sets it.
            FlgAggiornaLingua = False
        End Try
    End Sub

End Module
