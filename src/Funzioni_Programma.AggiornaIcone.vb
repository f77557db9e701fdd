' Refreshes the main window's menu pictures and the shared font list from files under the working
' directory, and picks the window icon for the running edition. AggiornaIcone takes a size flag,
' sets the image scaling of the main menu strip and the project context menu to match, then loads
' each menu item's picture from the folder for that size. Any failure during that loading shows an
' error box and does not reach the caller. AggiornaElencoFont rebuilds ElencoFont from file names
' in the Resources\Font folder, with a fixed "Standard" entry first. MDIMain, WorkDirectory,
' VERSIONE_PROGRAMMA and ElencoFont are module-level state, read or changed here and shared with
' the rest of the program.
Option Compare Text

Imports System.IO
Imports System.Windows.Forms

Partial Friend Module Funzioni_Programma

    ''' <summary>
    ''' Switches every menu picture between the large and small icon sets. The scaling size and the
    ''' folder are chosen together in one branch, so the pictures loaded below are always scaled to
    ''' the size that matches their folder.
    ''' </summary>
    Public Sub AggiornaIcone(ByVal DimIcone As Integer)
        Try
            ' All assignments go to controls on the single MDIMain form, so the form's menus must
            ' already exist when this runs.
            With MDIMain
                ' Holds only the relative part of the folder path; it is joined to WorkDirectory
                ' and the file name for each picture.
                Dim Directory As String = String.Empty

                ' Only 0 selects the 32-pixel set; any other value, including negatives or values
                ' above 1, falls to the 16-pixel branch. For example, DimIcone = 1 gives the
                ' folder "\Resources\Icone_16".
                If DimIcone = 0 Then
                    ' ImageScalingSize sets the size items on these two strips draw their images
                    ' at. It must agree with the folder chosen on the next lines, or the pictures
                    ' are stretched or shrunk.
                    .ContextMenuGestPrj.ImageScalingSize = New Size(32, 32)
                    .MenuStripMain.ImageScalingSize = New Size(32, 32)
                    ' The leading backslash separates this part from WorkDirectory, because the
                    ' path is built by plain string concatenation and not by Path.Combine.
                    Directory = "\Resources\Icone_32"
                Else
                    ' Same two strips as in the 32-pixel branch, so switching back and forth
                    ' always leaves both menus at one common size.
                    .ContextMenuGestPrj.ImageScalingSize = New Size(16, 16)
                    .MenuStripMain.ImageScalingSize = New Size(16, 16)
                    Directory = "\Resources\Icone_16"
                End If

                ' Each path has the form WorkDirectory & "\Resources\Icone_32\File.png" when
                ' DimIcone is 0. Image.FromFile keeps the file open until the image is disposed,
                ' and it throws if the file is missing or is not a readable image. That throw
                ' jumps straight to the Catch below.
                .tsmFile.Image = Image.FromFile(WorkDirectory & Directory & "\File.png")
                .tsmNuovo.Image = Image.FromFile(WorkDirectory & Directory & "\Nuovo.png")
                .tsmApri.Image = Image.FromFile(WorkDirectory & Directory & "\Apri.png")
                .tsmNuovaLista.Image = Image.FromFile(WorkDirectory & Directory & "\ListaIst.png")

                .tsmSalva.Image = Image.FromFile(WorkDirectory & Directory & "\Salva.png")
                .tsmSalvaConNome.Image = Image.FromFile(WorkDirectory & Directory & "\SaveName.png")
                .tsmAutoSave.Image = Image.FromFile(WorkDirectory & Directory & "\AutoSave.png")
                .tsmStampa.Image = Image.FromFile(WorkDirectory & Directory & "\Stampa.png")
                .tsmImportaTesti.Image = Image.FromFile(WorkDirectory & Directory & "\Importa.png")
                .tsmEsportaTesti.Image = Image.FromFile(WorkDirectory & Directory & "\Esporta.png")
                .tsmGestioneTesti.Image = Image.FromFile(WorkDirectory & Directory & "\TabStr.png")
                .tsmLeggiEEprom.Image = Image.FromFile(WorkDirectory & Directory & "\LeggiEEp.png")
                .tsmScriviEEprom.Image = Image.FromFile(WorkDirectory & Directory & "\ScriviEE.png")

                .tsmModeEth.Image = Image.FromFile(WorkDirectory & Directory & "\ModeEth.png")
                .tsmShowConfEth.Image = Image.FromFile(WorkDirectory & Directory & "\ShowConfEth.png")
                ' Reuses ShowConfEth.png; each call still loads its own Image object, so the two
                ' items do not share one instance.
                .tsmConfigProtEth.Image = Image.FromFile(WorkDirectory & Directory & "\ShowConfEth.png")
                .tsmConfigurazioneWiFi.Image = Image.FromFile(WorkDirectory & Directory & "\WiFi.png")

                ' Pictures for the debug variable list save and load items; these follow the same
                ' folder rule as every other item.
                .tsmSalvaElencoVarDebug.Image = Image.FromFile(WorkDirectory & Directory & "\SaveVarDebug.png")
                .tsmCaricaElencoVarDebug.Image = Image.FromFile(WorkDirectory & Directory & "\LoadVarDebug.png")

                .tsmBloccoFunzione.Image = Image.FromFile(WorkDirectory & Directory & "\FunctionBlock.png")
                .tsmSalvaBloccoFunzione.Image = Image.FromFile(WorkDirectory & Directory & "\SaveFunctionBlock.png")
                .tsmCaricaBloccoFunzione.Image = Image.FromFile(WorkDirectory & Directory & "\LoadFunctionBlock.png")

                .tsmEraseFlash.Image = Image.FromFile(WorkDirectory & Directory & "\EraseFlash.png")

                ' The four recent-file entries get numbered pictures 1 to 4 in order, independent
                ' of which files they currently show.
                .tsmRecentFile1.Image = Image.FromFile(WorkDirectory & Directory & "\Numero1.png")
                .tsmRecentFile2.Image = Image.FromFile(WorkDirectory & Directory & "\Numero2.png")
                .tsmRecentFile3.Image = Image.FromFile(WorkDirectory & Directory & "\Numero3.png")
                .tsmRecentFile4.Image = Image.FromFile(WorkDirectory & Directory & "\Numero4.png")
                .tsmEsci.Image = Image.FromFile(WorkDirectory & Directory & "\Esci.png")

                .tsmModifica.Image = Image.FromFile(WorkDirectory & Directory & "\Modify.png")
                .tsmAnnulla.Image = Image.FromFile(WorkDirectory & Directory & "\Annulla.png")
                .tsmRipeti.Image = Image.FromFile(WorkDirectory & Directory & "\Ripeti.png")
                .tsmTaglia.Image = Image.FromFile(WorkDirectory & Directory & "\Taglia.png")
                .tsmCopia.Image = Image.FromFile(WorkDirectory & Directory & "\Copia.png")
                .tsmIncolla.Image = Image.FromFile(WorkDirectory & Directory & "\Incolla.png")
                ' The same Incolla.png as the item above, read again from disk into a separate
                ' image.
                .tsmIncollaInserisci.Image = Image.FromFile(WorkDirectory & Directory & "\Incolla.png")
                .tsmTagliaPagina.Image = Image.FromFile(WorkDirectory & Directory & "\TagliaPa.png")
                .tsmCopiaPagina.Image = Image.FromFile(WorkDirectory & Directory & "\CopiaPag.png")
                .tsmIncollaPagina.Image = Image.FromFile(WorkDirectory & Directory & "\IncollaP.png")

                .tsmLingua.Image = Image.FromFile(WorkDirectory & Directory & "\Lingua.png")

                .tsmVisualizza.Image = Image.FromFile(WorkDirectory & Directory & "\View.png")
                .tsmInfomazioniProgetto.Image = Image.FromFile(WorkDirectory & Directory & "\InfoProg.png")
                .tsmTrova.Image = Image.FromFile(WorkDirectory & Directory & "\Trova.png")
                .tsmInserisci.Image = Image.FromFile(WorkDirectory & Directory & "\Inserisc.png")
                .tsmAggiungi.Image = Image.FromFile(WorkDirectory & Directory & "\Aggiungi.png")
                .tsmAggiungiX.Image = Image.FromFile(WorkDirectory & Directory & "\AggiungX.png")
                .tsmCancella.Image = Image.FromFile(WorkDirectory & Directory & "\Cancella.png")
                .tsmCancellaSelezione.Image = Image.FromFile(WorkDirectory & Directory & "\Delete.png")
                .tsmCancellaX.Image = Image.FromFile(WorkDirectory & Directory & "\DeleteX.png")
                .tsmiOpzioniPagina.Image = Image.FromFile(WorkDirectory & Directory & "\OptPag.png")

                ' These tsmi-prefixed items get the same files as the matching tsm items just
                ' above, so both sets change size together.
                .tsmiInserisci.Image = Image.FromFile(WorkDirectory & Directory & "\Inserisc.png")
                .tsmiAggiungi.Image = Image.FromFile(WorkDirectory & Directory & "\Aggiungi.png")
                .tsmiAggiungiX.Image = Image.FromFile(WorkDirectory & Directory & "\AggiungX.png")
                .tsmiCancella.Image = Image.FromFile(WorkDirectory & Directory & "\Cancella.png")
                .tsmiCancellaX.Image = Image.FromFile(WorkDirectory & Directory & "\DeleteX.png")

                ' Navigation pictures for first, previous, next and last; only the file names
                ' differ from the items above.
                .tsmVai.Image = Image.FromFile(WorkDirectory & Directory & "\Vai.png")
                .tsmPrimo.Image = Image.FromFile(WorkDirectory & Directory & "\Prima.png")
                .tsmPrecedente.Image = Image.FromFile(WorkDirectory & Directory & "\Prev.png")
                .tsmSuccessivo.Image = Image.FromFile(WorkDirectory & Directory & "\Next.png")
                .tsmUltimo.Image = Image.FromFile(WorkDirectory & Directory & "\Ultima.png")

                .tsmAggiungiLingua.Image = Image.FromFile(WorkDirectory & Directory & "\AddLing.png")
                .tsmEliminaLingua.Image = Image.FromFile(WorkDirectory & Directory & "\DelLing.png")
                .tsmRinominaLingua.Image = Image.FromFile(WorkDirectory & Directory & "\RinLing.png")

                .tsmIndirizziVariabili.Image = Image.FromFile(WorkDirectory & Directory & "\IndInVar.png")
                .tsmFinestraGestioneProgetto.Image = Image.FromFile(WorkDirectory & Directory & "\GestProg.png")
                .tsmCasellaStrumenti.Image = Image.FromFile(WorkDirectory & Directory & "\BoxStr.png")
                .tsmImpostazioniPagine.Image = Image.FromFile(WorkDirectory & Directory & "\ImpPage.png")
                .tsmFinestraProprieta.Image = Image.FromFile(WorkDirectory & Directory & "\SerInp.png")

                .tsmProgetto.Image = Image.FromFile(WorkDirectory & Directory & "\Progetto.png")
                .tsmCompila.Image = Image.FromFile(WorkDirectory & Directory & "\Compila.png")
                .tsmCompilaInviaApp.Image = Image.FromFile(WorkDirectory & Directory & "\ComInvia.png")
                .tsmInviaApplicazione.Image = Image.FromFile(WorkDirectory & Directory & "\TxAppli.png")

                .tsmCompilaInviaPag.Image = Image.FromFile(WorkDirectory & Directory & "\Comp-Pag.png")
                .tsmTrasmettiPagine.Image = Image.FromFile(WorkDirectory & Directory & "\TxPagine.png")

                .tsmCompilaInviaPLC.Image = Image.FromFile(WorkDirectory & Directory & "\Comp-PLC.png")
                .tsmTrasmettiPLC.Image = Image.FromFile(WorkDirectory & Directory & "\TxPLC.png")

                .tsmGestioneFont.Image = Image.FromFile(WorkDirectory & Directory & "\Font.png")
                .tsmRicevi.Image = Image.FromFile(WorkDirectory & Directory & "\Ricevi.png")
                .tsmAggiornaBoot.Image = Image.FromFile(WorkDirectory & Directory & "\TxBoot.png")
                .tsmAggiornaSistemaOperativo.Image = Image.FromFile(WorkDirectory & Directory & "\TxSys.png")
                .tsmAggionamentiAutomatici.Image = Image.FromFile(WorkDirectory & Directory & "\TxAuto.png")
                .tsmAggiungiVar.Image = Image.FromFile(WorkDirectory & Directory & "\AddVar.png")
                .tsmCancellaVar.Image = Image.FromFile(WorkDirectory & Directory & "\DelVar.png")
                .tsmStrumenti.Image = Image.FromFile(WorkDirectory & Directory & "\Esegui.png")
                .tsmLink.Image = Image.FromFile(WorkDirectory & Directory & "\Link.png")
                .tsmEditorSimbolico.Image = Image.FromFile(WorkDirectory & Directory & "\EditSimb.png")
                .tsmRiferimentiIncrociati.Image = Image.FromFile(WorkDirectory & Directory & "\CrossRef.png")
                .tsmControllaDimensione.Image = Image.FromFile(WorkDirectory & Directory & "\CheckDim.png")
                ' CheckDim.png is shared with the item above; each assignment still opens the file
                ' again.
                .tsmControlloPagine.Image = Image.FromFile(WorkDirectory & Directory & "\CheckDim.png")
                .tsmGestioneLog.Image = Image.FromFile(WorkDirectory & Directory & "\Log.png")
                ' Log.png is loaded three times in a row, once per log item, giving three
                ' independent images.
                .tsmDownloadLogEEprom.Image = Image.FromFile(WorkDirectory & Directory & "\Log.png")
                .tsmDownloadLogFlash.Image = Image.FromFile(WorkDirectory & Directory & "\Log.png")
                .tsmAutoLink.Image = Image.FromFile(WorkDirectory & Directory & "\AutoLink.png")
                .tsmRimuoviLink.Image = Image.FromFile(WorkDirectory & Directory & "\RimLink.png")
                .tsmSimulatore.Image = Image.FromFile(WorkDirectory & Directory & "\Simul.png")
                .tsmDebugger.Image = Image.FromFile(WorkDirectory & Directory & "\Debug.png")
                .tsmRemoteControl.Image = Image.FromFile(WorkDirectory & Directory & "\Remote.png")
                ' A tsc-prefixed item also takes a picture here; it is on the same form, so it
                ' changes size with the menus.
                .tscInvioSerRem.Image = Image.FromFile(WorkDirectory & Directory & "\Remote.png")
                ' Esegui.png is shared with the Strumenti item at the top of this group.
                .tsmImpostaNetAddr.Image = Image.FromFile(WorkDirectory & Directory & "\Esegui.png")
                .tsmImpostaDataOra.Image = Image.FromFile(WorkDirectory & Directory & "\DataOra.png")
                .tsmImpostaSimboliciFissi.Image = Image.FromFile(WorkDirectory & Directory & "\SimFissi.png")

                .tsmModem.Image = Image.FromFile(WorkDirectory & Directory & "\Modem.png")
                .tsmConfigModem.Image = Image.FromFile(WorkDirectory & Directory & "\ConfigModem.png")
                .tsmModemScript.Image = Image.FromFile(WorkDirectory & Directory & "\Download.png")
                .tsmDocModem.Image = Image.FromFile(WorkDirectory & Directory & "\File_PDF.png")

                .tsmRisorse.Image = Image.FromFile(WorkDirectory & Directory & "\Risorse.png")
                .tsmEncoders.Image = Image.FromFile(WorkDirectory & Directory & "\Encoder.png")
                .tsmRegolatorePID.Image = Image.FromFile(WorkDirectory & Directory & "\RegPID.png")
                .tsmWeekProgs.Image = Image.FromFile(WorkDirectory & Directory & "\WeekProgs.png")
                .tsmConfigSerInp.Image = Image.FromFile(WorkDirectory & Directory & "\SerInp.png")
                .tsmConfigurazioneEth.Image = Image.FromFile(WorkDirectory & Directory & "\ModeEth.png")

                .tsmLadder.Image = Image.FromFile(WorkDirectory & Directory & "\Ladder.png")
                .tsmNetwork.Image = Image.FromFile(WorkDirectory & Directory & "\Network.png")
                .tsmGestioneNetwork.Image = Image.FromFile(WorkDirectory & Directory & "\GestNet.png")
                .tsmImporta.Image = Image.FromFile(WorkDirectory & Directory & "\Importa.png")
                .tsmEsporta.Image = Image.FromFile(WorkDirectory & Directory & "\Esporta.png")
                .tsmCheckErrori.Image = Image.FromFile(WorkDirectory & Directory & "\CheckErr.png")
                .tsmInserisciLadder.Image = Image.FromFile(WorkDirectory & Directory & "\InsLad.png")
                .tsmAggiungiLadder.Image = Image.FromFile(WorkDirectory & Directory & "\AddLad.png")
                .tsmAggiungiXLadder.Image = Image.FromFile(WorkDirectory & Directory & "\AddXLad.png")
                .tsmCancellaLadder.Image = Image.FromFile(WorkDirectory & Directory & "\DelLad.png")
                .tsmInserisciRiga.Image = Image.FromFile(WorkDirectory & Directory & "\Riga.png")
                .tsmInserisciColonna.Image = Image.FromFile(WorkDirectory & Directory & "\Colonna.png")
                .tsmAggiungiRiga.Image = Image.FromFile(WorkDirectory & Directory & "\Riga.png")
                .tsmAggiungiColonna.Image = Image.FromFile(WorkDirectory & Directory & "\Colonna.png")
                .tsmAggiungiXRighe.Image = Image.FromFile(WorkDirectory & Directory & "\Riga.png")
                .tsmAggiungiXColonne.Image = Image.FromFile(WorkDirectory & Directory & "\Colonna.png")
                .tsmCancellaRiga.Image = Image.FromFile(WorkDirectory & Directory & "\Riga.png")
                .tsmCancellaColonna.Image = Image.FromFile(WorkDirectory & Directory & "\Colonna.png")
                .tsmMascheraIstruzione.Image = Image.FromFile(WorkDirectory & Directory & "\Maschera.png")

                .tsmSetDefault.Image = Image.FromFile(WorkDirectory & Directory & "\SetDef.png")
                .tsmImpostaTabMOVT.Image = Image.FromFile(WorkDirectory & Directory & "\TabMOVT.png")
                .tsmGrigliaLadder.Image = Image.FromFile(WorkDirectory & Directory & "\GridLadd.png")
                .tsmVaiRiga.Image = Image.FromFile(WorkDirectory & Directory & "\Vai.png")

                .tsmLibreriaImmaginiKernel.Image = Image.FromFile(WorkDirectory & Directory & "\ShowSimb.png")
                ' Both the tsm and the tsb item for the kernel image library get ShowSimb.png, so
                ' the menu entry and the tsb item show the same picture.
                .tsbLibreriaImmaginiKernel.Image = Image.FromFile(WorkDirectory & Directory & "\ShowSimb.png")
                .tsmMostraCommenti.Image = Image.FromFile(WorkDirectory & Directory & "\ShowComm.png")
                ' Same pairing as above for the show-comments command: menu item and tsb item
                ' share ShowComm.png.
                .tsbMostraCommenti.Image = Image.FromFile(WorkDirectory & Directory & "\ShowComm.png")

                .tsmListaIstruzioni.Image = Image.FromFile(WorkDirectory & Directory & "\ListaIst.png")

                .tsmOpzioni.Image = Image.FromFile(WorkDirectory & Directory & "\Opzioni.png")
                .tsmTema.Image = Image.FromFile(WorkDirectory & Directory & "\Temi.png")
                ' Each theme entry gets its own picture; the names of these items do not affect
                ' which file is read.
                .tsmTemaOffice2010Blue.Image = Image.FromFile(WorkDirectory & Directory & "\Blue.png")
                .tsmTemaOffice2010Silver.Image = Image.FromFile(WorkDirectory & Directory & "\Silver.png")
                .tsmTemaOffice2010Black.Image = Image.FromFile(WorkDirectory & Directory & "\Black.png")
                .tsmTemaSparkleOrange.Image = Image.FromFile(WorkDirectory & Directory & "\DarkOran.png")
                .tsmTemaSparklePurple.Image = Image.FromFile(WorkDirectory & Directory & "\DarkPurp.png")
                .tsmTemaSparkleBlue.Image = Image.FromFile(WorkDirectory & Directory & "\DarkBlue.png")
                .tsmTemaProfessionalSystem.Image = Image.FromFile(WorkDirectory & Directory & "\System.png")
                .tsmTemaProfessionalOffice2003.Image = Image.FromFile(WorkDirectory & Directory & "\Profes.png")

                .tsmLinguaPC.Image = Image.FromFile(WorkDirectory & Directory & "\LinguaPC.png")
                ' Picture per interface language; the language items are updated here like any
                ' other menu item.
                .tsmItaliano.Image = Image.FromFile(WorkDirectory & Directory & "\Italiano.png")
                .tsmInglese.Image = Image.FromFile(WorkDirectory & Directory & "\Inglese.png")
                .tsmPolacco.Image = Image.FromFile(WorkDirectory & Directory & "\Polacco.png")
                .tsmTedesco.Image = Image.FromFile(WorkDirectory & Directory & "\Tedesco.png")

                .tsmPortaComPc.Image = Image.FromFile(WorkDirectory & Directory & "\PortaCOM.png")

                .tsmSfondo.Image = Image.FromFile(WorkDirectory & Directory & "\Sfondo.png")
                .tsmTastiera.Image = Image.FromFile(WorkDirectory & Directory & "\Tastiera.png")
                .tsmGriglia.Image = Image.FromFile(WorkDirectory & Directory & "\Griglia.png")
                .tsmIcone.Image = Image.FromFile(WorkDirectory & Directory & "\Icone.png")

                .tsmProtocolloTrasmissione.Image = Image.FromFile(WorkDirectory & Directory & "\Proto.png")
                .tsmBaudRateOnLine.Image = Image.FromFile(WorkDirectory & Directory & "\BaudOnl.png")
                .tsmBaudRateGTS240.Image = Image.FromFile(WorkDirectory & Directory & "\BaudGts.png")
                ' Compila.png is shared with the compile item in the project group.
                .tsmCompilazioneKS556.Image = Image.FromFile(WorkDirectory & Directory & "\Compila.png")

                .tsmOpzioniPagina.Image = Image.FromFile(WorkDirectory & Directory & "\OptPag.png")
                .tsmOpzioniProgetto.Image = Image.FromFile(WorkDirectory & Directory & "\OptPrj.png")

                .tsmGestioneModem.Image = Image.FromFile(WorkDirectory & Directory & "\Modem.png")
                .tsmEditor.Image = Image.FromFile(WorkDirectory & Directory & "\Editor.png")
                .tsmImpostaEditorImmagini.Image = Image.FromFile(WorkDirectory & Directory & "\EditImg.png")
                .tsmApriEditorImmagini.Image = Image.FromFile(WorkDirectory & Directory & "\EditImg.png")
                .tsmQuestion.Image = Image.FromFile(WorkDirectory & Directory & "\Help.png")
                .tsmHelp.Image = Image.FromFile(WorkDirectory & Directory & "\Help.png")
                .tsmHelp_ETH_GPRS.Image = Image.FromFile(WorkDirectory & Directory & "\File_PDF.png")
                .tsmTabellaCirillico.Image = Image.FromFile(WorkDirectory & Directory & "\TabKeyCi.png")
                ' TabKeyCi.png is loaded for three different items in a row.
                .tsmTabellaColori.Image = Image.FromFile(WorkDirectory & Directory & "\TabKeyCi.png")
                .tsmConvertiColore.Image = Image.FromFile(WorkDirectory & Directory & "\TabKeyCi.png")

                .tsmInfo.Image = Image.FromFile(WorkDirectory & Directory & "\Info.png")
                .tsmActivationCode.Image = Image.FromFile(WorkDirectory & Directory & "\Password.png")

                .tsmHTML.Image = Image.FromFile(WorkDirectory & Directory & "\Html.png")
                .tsmCreaPagineHTML.Image = Image.FromFile(WorkDirectory & Directory & "\HtmlCrea.png")
                .tsmCompilaPagineHTML.Image = Image.FromFile(WorkDirectory & Directory & "\HtmlComp.png")
                .tsmTxPagineHTML.Image = Image.FromFile(WorkDirectory & Directory & "\HtmlTx.png")
                ' HtmlTx.png is shared with the item above; this is the last assignment, so
                ' reaching here means every picture loaded.
                .tsmTxAppliPagHTML.Image = Image.FromFile(WorkDirectory & Directory & "\HtmlTx.png")

            End With
        Catch ex As Exception
            ' Any exception stops the sequence at the failing item: items assigned before it keep
            ' their new pictures and the rest keep their previous ones. A single missing file can
            ' therefore leave the menus with mixed icon sizes. The error box title comes from
            ' entry 112 of ResourcesLang, and the exception is not rethrown.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Chooses the window icon from VERSIONE_PROGRAMMA. Only the value 1 gives MelraTia. Every other
    ''' value, including 0 and unknown editions, falls back to LogicPaint, so this never returns
    ''' Nothing.
    ''' </summary>
    Public Function SceltaIconaForm() As System.Drawing.Icon
        Select Case VERSIONE_PROGRAMMA
            Case 1
                Return My.Resources.MelraTia
            Case Else
                Return My.Resources.LogicPaint
        End Select
    End Function

    ''' <summary>
    ''' Rebuilds ElencoFont from the .txt files in the font folder. The list always starts with
    ''' "Standard", followed by one entry for each file whose name ends in "H 32.txt", in the order
    ''' GetFiles returns them, which is not guaranteed to be sorted.
    ''' </summary>
    Public Sub AggiornaElencoFont()
        ' The trailing backslash is required here because the folder is passed directly to
        ' DirectoryInfo and is not joined to a file name later.
        Dim Directory As String = WorkDirectory & "\Resources\Font\"
        Dim InfoVersione As FileInfo()
        Dim Dir_Info As DirectoryInfo = New DirectoryInfo(Directory)

        ' GetFiles runs before ElencoFont.Clear, so if the folder does not exist the exception
        ' leaves the existing list untouched. No Try block is here, so the exception reaches the
        ' caller.
        InfoVersione = Dir_Info.GetFiles("*.txt")
        ' Clearing first means repeated calls never duplicate entries; the list always reflects
        ' only the current folder contents.
        ElencoFont.Clear()
        ' "Standard" is added unconditionally, so the list has at least one entry even when no
        ' font files match.
        ElencoFont.Add("Standard")
        ' An empty folder gives Length 0, so the loop body never runs and the list stays at just
        ' "Standard".
        For i As Integer = 0 To InfoVersione.Length - 1
            ' ToUpper makes the suffix test case-insensitive. Option Compare Text does not apply
            ' to String.EndsWith, so this conversion is what allows "h 32.txt" to match too. The
            ' substring drops the last 11 characters: the 8-character suffix plus the three
            ' characters before it. For example "Mono_8_H 32.txt" has 15 characters, so
            ' Substring(0, 4) yields "Mono". A matching name shorter than 11 characters gives
            ' Substring a negative length, which throws and leaves the list partly rebuilt.
            If InfoVersione(i).Name.ToUpper.EndsWith("H 32.TXT") Then ElencoFont.Add(InfoVersione(i).Name.Substring(0, InfoVersione(i).Name.Length - 11))
        Next

    End Sub

End Module
