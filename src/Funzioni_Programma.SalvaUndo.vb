' Records undo snapshots and reads them back. SalvaUndo writes each edit into a ring of
' OperationUNDO string lists, with ComponentiUndo holding ladder cells and TmpUndo<n>.ker files
' under WorkDirectory holding whole-element or table snapshots. ApriFileUndo reads such a file
' back into the page, alarm, network or function block chosen by SelectView. SalvaSimboliciAttuali
' snapshots the operand symbols so that AggiornaSimbolici can later move variables to the new
' address of their symbol. Option Compare Text makes every = and <> string comparison here
' case-insensitive.
Option Compare Text

Partial Module Funzioni_Programma

    ''' <summary>
    ''' Reads a UTF-8 file one line at a time and hands each non-empty line to a loader. TypeOpen 0
    ''' routes by SelectView into the element selected by IdPag, IdAlr, IdNet or IdFB. TypeOpen 1
    ''' passes every line to ApriFileLogicPaint. Any other TypeOpen reads the file and ignores it.
    ''' </summary>
    Public Sub ApriFileUndo(ByVal FileNameUndo As String, ByVal TypeOpen As Integer, ByVal FlgAdd As Boolean)

        Dim StreamReadFile As IO.StreamReader = Nothing
        Dim InLine As String = String.Empty

        Dim Riga As String = String.Empty
        Dim Pos As Integer = 0

        Try

            StreamReadFile = New IO.StreamReader(FileNameUndo, System.Text.Encoding.UTF8)

            Do While Not StreamReadFile.EndOfStream
                InLine = StreamReadFile.ReadLine

                If InLine.Length > 0 Then

                    ' Pos marks the key/value split at the first "=". With no "=", IndexOf gives
                    ' -1, so Riga becomes the whole line.
                    Pos = InLine.IndexOf("=")
                    Riga = InLine.Substring(InLine.IndexOf("=") + 1)

                    Select Case TypeOpen

                        Case 0 'CORRISPONDE ALL'UNDO MA NELL' APERTURA DELLA PAGINA IN ORIGINALE....
                            ' Lines starting with "[" are section headers and carry no key/value
                            ' data.
                            If Not InLine.StartsWith("[") Then
                                If SelectView = 0 Then
                                    ApriPagina(InLine, Riga, FlgAdd)
                                ElseIf SelectView = 1 Then
                                    ApriAllarme(InLine, Riga, FlgAdd)
                                ElseIf SelectView = 2 Then
                                    CaricaLadderLogicPaint(InLine, Pos, Riga, False, IdNet)
                                    ' For a key such as "Net.0005_Nome" the position is taken from
                                    ' fixed characters 4 to 7, giving "0005", and the name is
                                    ' rebuilt as "Net.0005". Function blocks use characters 5 to 8
                                    ' because their prefix "FB.." is one character longer.
                                    If InLine.Substring(0, Pos).Contains("_Nome") Then
                                        Network(IdNet).Posizione = InLine.Substring(4, 4)
                                        Network(IdNet).Nome = "Net." & Network(IdNet).Posizione
                                    End If
                                Else
                                    CaricaFunctionBlocks(InLine, Pos, Riga, False, IdFB)
                                    If InLine.Substring(0, Pos).Contains("_Nome") Then
                                        FunctionBlock(IdFB).Posizione = InLine.Substring(5, 4)
                                        FunctionBlock(IdFB).Nome = "FB.." & FunctionBlock(IdFB).Posizione
                                    End If
                                End If
                            End If
                        Case 1
                            ApriFileLogicPaint(InLine)
                    End Select
                End If
            Loop

            ' Leaving here still runs Finally, so the reader is closed on both normal and error
            ' paths.
            Exit Sub

        Catch ex As Exception
            ' Every read or parse error ends the load at that line. The error is shown in a
            ' message box titled with ResourcesLang(112) and is not passed to the caller.
            System.Windows.Forms.MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If StreamReadFile IsNot Nothing Then StreamReadFile.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Stores the state before an edit in slot NumOpUndo. Items 0 to 3 are always the operation
    ''' code, view, language and current element id; items from 4 onward depend on OpEseguita. A
    ''' two-step edit is a call with FlgPrimaOp True followed by one with False. Only the False call
    ''' advances IdUndo and ActualID and refreshes the undo/redo buttons.
    ''' </summary>
    Public Sub SalvaUndo(ByVal OpEseguita As Integer, ByVal FlgPrimaOp As Boolean)

        Dim FileStream As IO.Stream = Nothing
        Dim i As Integer, x As Integer, y As Integer

        ' FlgNotSave suppresses recording completely, and it also leaves FlgEditPrj unchanged.
        If FlgNotSave = True Then Exit Sub


        Try

            ' Setting MaxIdOp to the current position drops any redo steps beyond it, since a new
            ' edit starts a new branch.
            MaxIdOp = ActualID

            ' Each IdUndo owns two consecutive slots. For example, IdUndo 5 starts at slot 10, and
            ' the follow-up call with FlgPrimaOp False writes slot 11.
            If FlgPrimaOp = True Then NumOpUndo = IdUndo * 2

            FlgEditPrj = True

            ' The project is already marked edited here, but ladder edits outside programming mode
            ' are not recorded.
            If Terminale.Programmazione = False And SelectView = 2 Then Exit Sub

            OperationUNDO(NumOpUndo).Clear()
            OperationUNDO(NumOpUndo).Add(OpEseguita.ToString)
            OperationUNDO(NumOpUndo).Add(SelectView.ToString)
            OperationUNDO(NumOpUndo).Add(SelLang.ToString)

            If SelectView = 0 Then
                OperationUNDO(NumOpUndo).Add(IdPag.ToString)
            ElseIf SelectView = 1 Then
                OperationUNDO(NumOpUndo).Add(IdAlr.ToString)
            ElseIf SelectView = 2 Then
                OperationUNDO(NumOpUndo).Add(IdNet.ToString)
            Else
                OperationUNDO(NumOpUndo).Add(IdFB.ToString)
            End If

            Select Case OpEseguita

                Case 0 '---------------------------CAMBIO NOME PAG. OPPURE ALLARME
                    If SelectView = 0 Then
                        OperationUNDO(NumOpUndo).Add(PaginaText(IdPag).Testo(SelLang))
                    ElseIf SelectView = 1 Then
                        OperationUNDO(NumOpUndo).Add(AllarmeText(IdAlr).Testo(SelLang))
                    End If

                Case 1 '----------------------------CAMBIO NELLE MATRICI DEL LADDER O FUNCTION BLOCK
                    ' The saved area is a 4x4 block from one cell before to two cells after
                    ' PosStartX/PosStartY, stored row by row so that index = (y+1)*4 + (x+1). All
                    ' 16 entries are always added, and cells outside the matrix stay blank. For
                    ' example, at PosStartX = PosStartY = 0, entries 0 to 4, 8 and 12 stay blank.
                    OperationUNDO(NumOpUndo).Add(PosStartY.ToString)
                    OperationUNDO(NumOpUndo).Add(PosStartX.ToString)
                    ComponentiUndo(NumOpUndo).Clear()
                    i = 0

                    For y = -1 To 2

                        For x = -1 To 2

                            ComponentiUndo(NumOpUndo).Add(New StrutturaComponente)
                            If PosStartX + x >= 0 And PosStartX + x < If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X) And (PosStartY + y >= 0 And PosStartY + y < If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)) Then
                                Dim ComponenteUndo As StrutturaComponente
                                If SelectView = 2 Then
                                    ComponenteUndo = Network(IdNet).Componenti(PosStartY + y)(PosStartX + x)
                                Else
                                    ComponenteUndo = FunctionBlock(IdFB).Componenti(PosStartY + y)(PosStartX + x)
                                End If
                                MDIMain.CopiaComponenteLadder(If(SelectView = 2, Network(IdNet).Componenti(PosStartY + y)(PosStartX + x), FunctionBlock(IdFB).Componenti(PosStartY + y)(PosStartX + x)), ComponentiUndo(NumOpUndo)(i))
                            End If
                            i += 1

                        Next

                    Next

                Case 2 '---------------------------------Cambiamento Pagine/Lingue/Network/FunctionBlock...
                    ' The Salva* routines below run while the module-level FileWriter is open on
                    ' TmpUndo<NumOpUndo>.ker. The file name ties the snapshot to its slot.
                    FileStream = System.IO.File.Create(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker")
                    FileWriter = New IO.StreamWriter(FileStream)

                    If SelectView = 0 Then 'Salvo Pagina Precedente
                        SalvaPagina(IdPag)
                    ElseIf SelectView = 1 Then 'Salvo Allarme Precedente...
                        SalvaAllarme(IdAlr)
                    ElseIf SelectView = 2 Then 'Salvo Network Precedente....
                        SalvaNetwork(Network(IdNet))
                    Else '            'Salvo FunctionBlock Precedente....
                        SalvaFunctionBlock(FunctionBlock(IdFB))
                    End If

                Case 3 '------------------------------Cambiamento NELL'EDITOR SIMBOLICO

                    FileStream = System.IO.File.Create(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker")
                    FileWriter = New IO.StreamWriter(FileStream)

                    SalvaEditorSimbolico("=")

                Case 4, 6 'Cambio Operando Ladder

                    ' The second step of operation 6 reuses item 4 from the first step in slot
                    ' NumOpUndo - 1. This depends on the preceding call with FlgPrimaOp True
                    ' having filled that slot.
                    If OpEseguita = 6 And FlgPrimaOp = False Then
                        OperationUNDO(NumOpUndo).Add(OperationUNDO(NumOpUndo - 1)(4))
                    Else
                        If SelectView = 0 Then
                            OperationUNDO(NumOpUndo).Add(IdPag.ToString)
                        ElseIf SelectView = 1 Then
                            OperationUNDO(NumOpUndo).Add(IdAlr.ToString)
                        ElseIf SelectView = 2 Then
                            OperationUNDO(NumOpUndo).Add(IdNet.ToString)
                        Else
                            OperationUNDO(NumOpUndo).Add(IdFB.ToString)
                        End If
                    End If

                    ' Only the first step of operation 6 also snapshots the whole element to a
                    ' file.
                    If OpEseguita = 6 And FlgPrimaOp = True Then
                        FileStream = System.IO.File.Create(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker")
                        FileWriter = New IO.StreamWriter(FileStream)

                        If SelectView = 0 Then 'Salvo Pagina Precedente
                            SalvaPagina(IdPag)
                        ElseIf SelectView = 1 Then 'Salvo Allarme Precedente...
                            SalvaAllarme(IdAlr)
                        ElseIf SelectView = 2 Then 'Salvo Network Precedente....
                            SalvaNetwork(Network(IdNet))
                        Else '            'Salvo FunctionBlock Precedente....
                            SalvaFunctionBlock(FunctionBlock(IdFB))
                        End If
                    End If

                Case 5 '----------------------CAMBIO LINGUA
                    If SelectView = 0 Then
                        ' The count comes from the text or the graphic collection depending on
                        ' Terminale.Display, which is compared in upper case.
                        OperationUNDO(NumOpUndo).Add(If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count.ToString, PaginaGraph.Count.ToString))
                    ElseIf SelectView = 1 Then
                        OperationUNDO(NumOpUndo).Add(If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count.ToString, AllarmeGraph.Count.ToString))
                    ElseIf SelectView = 2 Then
                        OperationUNDO(NumOpUndo).Add(Network.Count.ToString)
                    Else
                        OperationUNDO(NumOpUndo).Add(FunctionBlock.Count.ToString)
                    End If

                Case 7 '------------------MODIFICA INFO PROGETTO
                    OperationUNDO(NumOpUndo).Add(InfoAzienda)
                    OperationUNDO(NumOpUndo).Add(InfoStabilimento)
                    OperationUNDO(NumOpUndo).Add(InfoProgetto)
                    OperationUNDO(NumOpUndo).Add(InfoVersione)
                    OperationUNDO(NumOpUndo).Add(InfoAutore)
                    OperationUNDO(NumOpUndo).Add(InfoNote)

                Case 8 '------------------MODIFICA CONNESSIONI

                    ' Connection set 0 is stored as 17 fixed fields followed by 16 mail messages
                    ' of three fields each, 65 items after the header. The reading code must use
                    ' the same order.
                    OperationUNDO(NumOpUndo).Add(GPRS_APN)
                    OperationUNDO(NumOpUndo).Add(GPRS_Username)
                    OperationUNDO(NumOpUndo).Add(GPRS_Password)
                    OperationUNDO(NumOpUndo).Add(FTP_Server(0))
                    OperationUNDO(NumOpUndo).Add(FTP_Username(0))
                    OperationUNDO(NumOpUndo).Add(FTP_Password(0))
                    OperationUNDO(NumOpUndo).Add(PathFileScript(0))
                    OperationUNDO(NumOpUndo).Add(NomeFileScript(0))
                    OperationUNDO(NumOpUndo).Add(SMTP_SERVER(0))
                    OperationUNDO(NumOpUndo).Add(SMTP_Username(0))
                    OperationUNDO(NumOpUndo).Add(SMTP_Password(0))
                    OperationUNDO(NumOpUndo).Add(FROM_Email_Addr(0))
                    OperationUNDO(NumOpUndo).Add(TO_Email_Addr(0))
                    OperationUNDO(NumOpUndo).Add(MAIL_SUBJECT(0))
                    OperationUNDO(NumOpUndo).Add(APN_Authentication.ToString)
                    OperationUNDO(NumOpUndo).Add(FTP_Authentication.ToString)
                    OperationUNDO(NumOpUndo).Add(SMTP_Authentication.ToString)
                    For i = 0 To 15
                        OperationUNDO(NumOpUndo).Add(Msg_Mail_To(i))
                        OperationUNDO(NumOpUndo).Add(Msg_Mail_Subject(i))
                        OperationUNDO(NumOpUndo).Add(Msg_Mail_Text(i))
                    Next

                Case 9 '------------------MODIFICA CONNESSIONI
                    ' Set 1 follows the same layout, with its own values at index 1 and FTP_Port
                    ' in the third field.
                    OperationUNDO(NumOpUndo).Add(GPRS_APN)
                    OperationUNDO(NumOpUndo).Add(GPRS_Username)
                    OperationUNDO(NumOpUndo).Add(FTP_Port)
                    OperationUNDO(NumOpUndo).Add(FTP_Server(1))
                    OperationUNDO(NumOpUndo).Add(FTP_Username(1))
                    OperationUNDO(NumOpUndo).Add(FTP_Password(1))
                    OperationUNDO(NumOpUndo).Add(PathFileScript(1))
                    OperationUNDO(NumOpUndo).Add(NomeFileScript(1))
                    OperationUNDO(NumOpUndo).Add(SMTP_SERVER(1))
                    OperationUNDO(NumOpUndo).Add(SMTP_Username(1))
                    OperationUNDO(NumOpUndo).Add(SMTP_Password(1))
                    OperationUNDO(NumOpUndo).Add(FROM_Email_Addr(1))
                    OperationUNDO(NumOpUndo).Add(TO_Email_Addr(1))
                    OperationUNDO(NumOpUndo).Add(MAIL_SUBJECT(1))
                    OperationUNDO(NumOpUndo).Add(APN_Authentication.ToString)
                    OperationUNDO(NumOpUndo).Add(FTP_Authentication(1).ToString)
                    OperationUNDO(NumOpUndo).Add(SMTP_Authentication(1).ToString)
                    For i = 0 To 15
                        OperationUNDO(NumOpUndo).Add(Msg_Mail_To(i))
                        OperationUNDO(NumOpUndo).Add(Msg_Mail_Subject(i))
                        OperationUNDO(NumOpUndo).Add(Msg_Mail_Text(i))
                    Next

                Case 10 '--------------------CAMBIO TABELLE MOVT
                    FileStream = System.IO.File.Create(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker")
                    FileWriter = New IO.StreamWriter(FileStream)

                    SalvaTabelleMOVT()

                Case 13 '--------------------CAMBIO TABELLE HTML

                    FileStream = System.IO.File.Create(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker")
                    FileWriter = New IO.StreamWriter(FileStream)

                    SalvaTabelleHTML()

                Case 11
                    OperationUNDO(NumOpUndo).Add(Lingue(SelLang))
                Case Else
                    ' The file is created and closed straight away so SalvaProgetto can write the
                    ' whole project to that path without the stream holding it.
                    FileStream = System.IO.File.Create(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker")
                    FileStream.Close()
                    SalvaProgetto(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker", False, True)

            End Select

            ' NumOpUndo wraps 59 to 0, giving 60 slots. IdUndo wraps 29 to 0, giving 30 entries of
            ' two slots. ActualID stops at 29 instead of wrapping.
            If NumOpUndo < 59 Then NumOpUndo += 1 Else NumOpUndo = 0
            If FlgPrimaOp = False Then
                If IdUndo < 29 Then IdUndo += 1 Else IdUndo = 0
                If ActualID < 29 Then ActualID += 1
                MaxIdOp = ActualID
                MDIMain.AggiornaUndoRedo()
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The writer is closed before its stream and then cleared, so the next snapshot opens
            ' a fresh FileWriter. Closing the stream again after SalvaProgetto's early close does
            ' no harm.
            If Not FileWriter Is Nothing Then FileWriter.Close()
            If Not FileStream Is Nothing Then FileStream.Close()
            FileWriter = Nothing
        End Try

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub SalvaSimboliciAttuali()

        Dim i As Integer

        ' Each operand is copied into a new StrutturaOperandi, so later changes to ElencoOperandi
        ' entries do not alter this saved baseline.
        SaveElencoOperandi = New List(Of StrutturaOperandi)
        SaveElencoOperandi.Clear()

        For i = 0 To ElencoOperandi.Count - 1

            SaveElencoOperandi.Add(New StrutturaOperandi)

            SaveElencoOperandi(i).Indirizzo = ElencoOperandi(i).Indirizzo
            SaveElencoOperandi(i).Simbolico = ElencoOperandi(i).Simbolico
            SaveElencoOperandi(i).Commento = ElencoOperandi(i).Commento

        Next

        ' Clearing the flag marks the current symbols as the new baseline.
        FlgChangeSimb = False

    End Sub

    ''' <summary>
    ''' Moves variables to the new address of their symbol after the symbol table changes. It needs
    ''' SalvaSimboliciAttuali to have run first, because the same IdOperandi index is used in both
    ''' SaveElencoOperandi and ElencoOperandi.
    ''' </summary>
    Public Sub AggiornaSimbolici()

        Dim i As Integer, n As Integer
        Dim StrSimbolico As String

        If Terminale.Flg_Block_Simb = True Then Exit Sub

        frmWait.Show()
        frmWait.Refresh()
        '----------------------AGGIORNO IL SIMBOLICO----------------------
        For i = 0 To ElencoVariabili.Count - 1

            ' IdOperandi maps an address to its index in the operand lists. Variables with an
            ' empty or unknown address are left alone.
            If IdOperandi.ContainsKey(ElencoVariabili(i).IndirizzoVar) AndAlso ElencoVariabili(i).IndirizzoVar <> String.Empty Then

                StrSimbolico = SaveElencoOperandi(IdOperandi(ElencoVariabili(i).IndirizzoVar)).Simbolico

                ' A change is assumed only when the saved symbol is non-empty and the symbol now
                ' at the same index differs. Because of Option Compare Text, a change in letter
                ' case alone does not count.
                If StrSimbolico <> String.Empty And StrSimbolico <> ElencoOperandi(IdOperandi(ElencoVariabili(i).IndirizzoVar)).Simbolico Then

                    For n = 0 To ElencoOperandi.Count - 1
                        ' Only the first operand with the same symbol is used. The variable moves
                        ' there only if that address contains DATA, TIMER or COUNTER followed by
                        ' Separatore. Otherwise the search stops and the variable keeps its old
                        ' address. For example, if "Motor" has moved from address A to a DATA
                        ' address B, the variable bound to A is set to B.
                        If StrSimbolico = ElencoOperandi(n).Simbolico Then

                            If ElencoOperandi(n).Indirizzo.Contains("DATA" & Separatore) OrElse ElencoOperandi(n).Indirizzo.Contains("TIMER" & Separatore) OrElse ElencoOperandi(n).Indirizzo.Contains("COUNTER" & Separatore) Then

                                ElencoVariabili(i).IndirizzoVar = ElencoOperandi(n).Indirizzo

                            End If

                            Exit For

                        End If
                    Next

                End If

            End If

        Next

        If Terminale.Programmazione = True Then PulisciImg_AggiornaSimb_Comp(True)

        frmWait.Close()
        FlgChangeSimb = False

        ' The list's top item is saved before AggiornaElencoVariabili rebuilds it. The debugger
        ' grid is then refreshed at its current row.
        SaveTopItem = MDIMain.lwVariabili.TopItem
        MDIMain.AggiornaElencoVariabili()
        AggiornaElencoDebug(MDIMain.dgvDebugger, MDIMain.dgvDebugger.CurrentCellAddress.Y)
        AggiornaDisplay()

    End Sub

End Module
