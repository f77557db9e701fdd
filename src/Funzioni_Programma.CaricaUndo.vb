' Undo and redo for the editor. CaricaUndo moves the circular index NumOpUndo through the
' OperationUNDO records and loads the record's view value, language and item index into the shared
' selection globals. It then branches on the record's operation code in field 0 to restore texts,
' ladder cells, item counts, project or communication settings, or whole states reloaded from a
' TmpUndo<n>.ker file. It ends by refreshing the language list, the selection tree and the current
' view. Option Compare Text makes string comparisons here, such as Display = "TEXT" and the grid
' Tag checks, case-insensitive.
Option Compare Text

Partial Module Funzioni_Programma

    ''' <summary>
    ''' FlgAnnulla True steps back (undo) and False steps forward (redo). Undo always lands on an
    ''' even slot and redo on an odd slot, so one action's two directions read different records.
    ''' </summary>
    Public Sub CaricaUndo(ByVal FlgAnnulla As Boolean)
        Dim IdPagIesimaAllarme As Integer
        Dim Colonna As Integer
        Dim Riga As Integer
        Dim Col As Integer
        Dim CompDaSalvare As StrutturaComponente
        Dim CopiaRegolare As Boolean
        Dim I As Integer
        Dim LL As Integer
        Dim Ln As Integer
        ' Example: from 5, undo goes to 4 and a second undo goes to 2; from 2, redo goes to 3 and
        ' then to 5. The index wraps from 0 or below to 58 on undo, and from 59 or above to 1 on
        ' redo.
        If FlgAnnulla = True Then
            If NumOpUndo <= 0 Then
                NumOpUndo = 58
            Else
                NumOpUndo -= If((NumOpUndo Mod 2) = 0, 2, 1)
            End If
        Else
            If NumOpUndo >= 59 Then
                NumOpUndo = 1
            Else
                NumOpUndo += If((NumOpUndo Mod 2) = 0, 1, 2)
            End If
        End If
        ' Field 1 holds the view value. It is passed to PagineAllarmiPLC before any state is
        ' changed, and the fallback case assigns the same field to SelectView.
        IdPagIesimaAllarme = CInt(OperationUNDO(NumOpUndo)(1))
        PagineAllarmiPLC(IdPagIesimaAllarme)
        SelLang = CInt(OperationUNDO(NumOpUndo)(2))
        ' Field 3 is the item index, read as a page (view 0), alarm (1), network (2) or function
        ' block (any other value).
        If SelectView = 0 Then
            IdPag = CInt(OperationUNDO(NumOpUndo)(3))
        ElseIf SelectView = 1 Then
            IdAlr = CInt(OperationUNDO(NumOpUndo)(3))
        ElseIf SelectView = 2 Then
            IdNet = CInt(OperationUNDO(NumOpUndo)(3))
            ' The ladder cursor is reset to a 1x1 selection at the origin only when the grid's Tag
            ' names a different network, so a cursor on the shown grid is kept.
            If MDIMain.dgvNetwork.Tag.ToString <> "Net" & IdNet.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        Else
            IdFB = CInt(OperationUNDO(NumOpUndo)(3))
            If MDIMain.dgvNetwork.Tag.ToString <> "FB_" & IdFB.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        End If
        ' Codes 10 and 13 behave alike, and 12 or any unlisted code falls to the full project
        ' reload in Case Else.
        Select Case CInt(OperationUNDO(NumOpUndo)(0))
            Case 0
                If SelectView = 0 Then
                    PaginaText(IdPag).Testo(SelLang) = OperationUNDO(NumOpUndo)(4)
                ElseIf SelectView = 1 Then
                    AllarmeText(IdAlr).Testo(SelLang) = OperationUNDO(NumOpUndo)(4)
                End If
            Case 1
                ' Fields 4 and 5 give the centre row and column of the saved block.
                CursoreLadder.Row = CInt(OperationUNDO(NumOpUndo)(4))
                CursoreLadder.Col = CInt(OperationUNDO(NumOpUndo)(5))
                CursoreLadder.DimRow = 1
                CursoreLadder.DimCol = 1
                ' Colonna walks the 16 cells of the 4x4 area from offset -1 to +2 and is
                ' incremented even for cells outside the grid, so each cell keeps a fixed slot.
                ' Example: centre row 0, col 0 skips slots 0 to 4 (row -1, then col -1), and slot
                ' 5 is the centre cell.
                Colonna = 0
                For Riga = -1 To 2
                    For Col = -1 To 2
                        If (CursoreLadder.Col + Col) >= 0 And (CursoreLadder.Col + Col) < If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X) And ((CursoreLadder.Row + Riga) >= 0 And (CursoreLadder.Row + Riga) < If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)) Then
                            If SelectView = 2 Then
                                CompDaSalvare = Network(IdNet).Componenti(CursoreLadder.Row + Riga)(CursoreLadder.Col + Col)
                            Else
                                CompDaSalvare = FunctionBlock(IdFB).Componenti(CursoreLadder.Row + Riga)(CursoreLadder.Col + Col)
                            End If
                            ' Each in-bounds cell and its matching ComponentiUndo slot are passed
                            ' to CopiaComponenteLadder.
                            MDIMain.CopiaComponenteLadder(ComponentiUndo(NumOpUndo)(Colonna), CompDaSalvare)
                        End If
                        Colonna += 1
                    Next
                Next
            Case 2
                ' Pages and alarms are reset to a new empty structure, and networks and function
                ' blocks are deleted. The content is then rebuilt from this slot's temp file in
                ' mode 0.
                If SelectView = 0 Then
                    If Terminale.Display = "TEXT" Then
                        PaginaText(IdPag) = New StrutturaPaginaText
                    Else
                        PaginaGraph(IdPag) = New StrutturaPaginaGrafica
                    End If
                ElseIf SelectView = 1 Then
                    If Terminale.Display = "TEXT" Then
                        AllarmeText(IdAlr) = New StrutturaAllarmeText
                    Else
                        AllarmeGraph(IdAlr) = New StrutturaAllarmeGrafico
                    End If
                ElseIf SelectView = 2 Then
                    MDIMain.EseguiCancellazioneNetwork(IdNet)
                    ' IdNet is read again from field 3 after the delete, so the file load below
                    ' uses the recorded index.
                    IdNet = CInt(OperationUNDO(NumOpUndo)(3))
                    If MDIMain.dgvNetwork.Tag.ToString <> "Net" & IdNet.ToString Then
                        CursoreLadder.Col = 0
                        CursoreLadder.DimCol = 1
                        CursoreLadder.Row = 0
                        CursoreLadder.DimRow = 1
                    End If
                Else
                    MDIMain.EseguiCancellazioneFunctionBlock(IdFB)
                    IdFB = CInt(OperationUNDO(NumOpUndo)(3))
                    If MDIMain.dgvNetwork.Tag.ToString <> "FB_" & IdFB.ToString Then
                        CursoreLadder.Col = 0
                        CursoreLadder.DimCol = 1
                        CursoreLadder.Row = 0
                        CursoreLadder.DimRow = 1
                    End If
                End If
                Call ApriFileUndo(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker", 0, False)
            Case 3
                ' The order matters: current symbols are saved and operands reinitialised before
                ' the mode 1 file load, and the symbols are rebuilt only after it.
                Call SalvaSimboliciAttuali()
                Call InizializzaOperandi()
                Call ApriFileUndo(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker", 1, False)
                Call AggiornaSimbolici()
            Case 4, 6
                CopiaRegolare = True
                ' Undoing code 4 or redoing code 6 deletes the item at the index in field 4.
                ' Redoing code 4 adds an item there, and undoing code 6 restores it from the temp
                ' file with the last flag set.
                If (FlgAnnulla And CInt(OperationUNDO(NumOpUndo)(0)) = 4) Or (Not FlgAnnulla And CInt(OperationUNDO(NumOpUndo)(0)) = 6) Then
                    CopiaRegolare = False
                End If
                If CopiaRegolare = False Then
                    If SelectView = 0 Then
                        MDIMain.EseguiCancellazionePagina(CInt(OperationUNDO(NumOpUndo)(4)))
                    ElseIf SelectView = 1 Then
                        MDIMain.EseguiCancellazioneAllarme(CInt(OperationUNDO(NumOpUndo)(4)))
                    ElseIf SelectView = 2 Then
                        MDIMain.EseguiCancellazioneNetwork(CInt(OperationUNDO(NumOpUndo)(4)))
                    Else
                        MDIMain.EseguiCancellazioneFunctionBlock(CInt(OperationUNDO(NumOpUndo)(4)))
                    End If
                Else
                    If CInt(OperationUNDO(NumOpUndo)(0)) = 6 Then
                        Call ApriFileUndo(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker", 0, True)
                    ElseIf SelectView = 0 Then
                        Call AggiungiPagina(CInt(OperationUNDO(NumOpUndo)(4)))
                    ElseIf SelectView = 1 Then
                        Call AggiungiAllarme(CInt(OperationUNDO(NumOpUndo)(4)))
                    ElseIf SelectView = 2 Then
                        MDIMain.AggiungiNetwork(CInt(OperationUNDO(NumOpUndo)(4)))
                    Else
                        MDIMain.AggiungiFunctionBlock(CInt(OperationUNDO(NumOpUndo)(4)), False)
                    End If
                End If
            Case 5
                ' Field 4 is a target count. Undo deletes from the end down to that index, and
                ' redo adds from the current count up to it minus one. Example: 10 items, target
                ' 7: delete 9, 8, 7. Then 7 items, target 10: add 7, 8, 9. When the count already
                ' matches, the loop runs zero times.
                If FlgAnnulla = True Then
                    If SelectView = 0 Then
                        For Ln = (If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count) - 1) To CInt(OperationUNDO(NumOpUndo)(4)) Step -1
                            MDIMain.EseguiCancellazionePagina(Ln)
                        Next Ln
                    ElseIf SelectView = 1 Then
                        For Ln = (If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count) - 1) To CInt(OperationUNDO(NumOpUndo)(4)) Step -1
                            MDIMain.EseguiCancellazioneAllarme(Ln)
                        Next Ln
                    ElseIf SelectView = 2 Then
                        For LL = (Network.Count - 1) To CInt(OperationUNDO(NumOpUndo)(4)) Step -1
                            MDIMain.EseguiCancellazioneNetwork(LL)
                        Next LL
                    Else
                        For LL = (FunctionBlock.Count - 1) To CInt(OperationUNDO(NumOpUndo)(4)) Step -1
                            MDIMain.EseguiCancellazioneFunctionBlock(LL)
                        Next LL
                    End If
                Else
                    If SelectView = 0 Then
                        ' The loop counts upward from the current count, so each AggiungiPagina
                        ' call uses the next index past the items already present.
                        For Ln = (If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count)) To (CInt(OperationUNDO(NumOpUndo)(4)) - 1) Step +1
                            Call AggiungiPagina(Ln)
                        Next Ln
                    ElseIf SelectView = 1 Then
                        For Ln = (If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)) To (CInt(OperationUNDO(NumOpUndo)(4)) - 1) Step +1
                            Call AggiungiAllarme(Ln)
                        Next Ln
                    ElseIf SelectView = 2 Then
                        For LL = (Network.Count) To (CInt(OperationUNDO(NumOpUndo)(4)) - 1) Step +1
                            MDIMain.AggiungiNetwork(LL)
                        Next LL
                    Else
                        For LL = (FunctionBlock.Count) To (CInt(OperationUNDO(NumOpUndo)(4)) - 1) Step +1
                            MDIMain.AggiungiFunctionBlock(LL, False)
                        Next LL
                    End If
                End If
            Case 7
                ' Fields 4 to 9 restore the project information strings.
                InfoAzienda = OperationUNDO(NumOpUndo)(4)
                InfoStabilimento = OperationUNDO(NumOpUndo)(5)
                InfoProgetto = OperationUNDO(NumOpUndo)(6)
                InfoVersione = OperationUNDO(NumOpUndo)(7)
                InfoAutore = OperationUNDO(NumOpUndo)(8)
                InfoNote = OperationUNDO(NumOpUndo)(9)
            Case 8
                ' Code 8 restores settings slot 0, and code 9 restores slot 1. In code 9, field 6
                ' holds FTP_Port where code 8 holds GPRS_Password.
                GPRS_APN = OperationUNDO(NumOpUndo)(4)
                GPRS_Username = OperationUNDO(NumOpUndo)(5)
                GPRS_Password = OperationUNDO(NumOpUndo)(6)
                FTP_Server(0) = OperationUNDO(NumOpUndo)(7)
                FTP_Username(0) = OperationUNDO(NumOpUndo)(8)
                FTP_Password(0) = OperationUNDO(NumOpUndo)(9)
                PathFileScript(0) = OperationUNDO(NumOpUndo)(10)
                NomeFileScript(0) = OperationUNDO(NumOpUndo)(11)
                SMTP_SERVER(0) = OperationUNDO(NumOpUndo)(12)
                SMTP_Username(0) = OperationUNDO(NumOpUndo)(13)
                SMTP_Password(0) = OperationUNDO(NumOpUndo)(14)
                FROM_Email_Addr(0) = OperationUNDO(NumOpUndo)(15)
                TO_Email_Addr(0) = OperationUNDO(NumOpUndo)(16)
                MAIL_SUBJECT(0) = OperationUNDO(NumOpUndo)(17)
                APN_Authentication = Check_True(OperationUNDO(NumOpUndo)(18))
                FTP_Authentication(0) = Check_True(OperationUNDO(NumOpUndo)(19))
                SMTP_Authentication(0) = Check_True(OperationUNDO(NumOpUndo)(20))
                'Mail
                For I = 0 To 15
                    Msg_Mail_To(I) = OperationUNDO(NumOpUndo)(21 + (I * 3))
                    Msg_Mail_Subject(I) = OperationUNDO(NumOpUndo)(22 + (I * 3))
                    Msg_Mail_Text(I) = OperationUNDO(NumOpUndo)(23 + (I * 3))
                Next I
            Case 9
                GPRS_APN = OperationUNDO(NumOpUndo)(4)
                GPRS_Username = OperationUNDO(NumOpUndo)(5)
                FTP_Port = OperationUNDO(NumOpUndo)(6)
                'FTP
                FTP_Server(1) = OperationUNDO(NumOpUndo)(7)
                FTP_Username(1) = OperationUNDO(NumOpUndo)(8)
                FTP_Password(1) = OperationUNDO(NumOpUndo)(9)
                PathFileScript(1) = OperationUNDO(NumOpUndo)(10)
                NomeFileScript(1) = OperationUNDO(NumOpUndo)(11)
                'SMTP
                SMTP_SERVER(1) = OperationUNDO(NumOpUndo)(12)
                SMTP_Username(1) = OperationUNDO(NumOpUndo)(13)
                SMTP_Password(1) = OperationUNDO(NumOpUndo)(14)
                FROM_Email_Addr(1) = OperationUNDO(NumOpUndo)(15)
                TO_Email_Addr(1) = OperationUNDO(NumOpUndo)(16)
                MAIL_SUBJECT(1) = OperationUNDO(NumOpUndo)(17)
                APN_Authentication = Check_True(OperationUNDO(NumOpUndo)(18))
                FTP_Authentication(1) = Check_True(OperationUNDO(NumOpUndo)(19))
                SMTP_Authentication(1) = Check_True(OperationUNDO(NumOpUndo)(20))
                'Mail
                For I = 0 To 15
                    Msg_Mail_To(I) = OperationUNDO(NumOpUndo)(21 + (I * 3))
                    Msg_Mail_Subject(I) = OperationUNDO(NumOpUndo)(22 + (I * 3))
                    Msg_Mail_Text(I) = OperationUNDO(NumOpUndo)(23 + (I * 3))
                Next I
            Case 10
                ' Codes 10 and 13 only reload this slot's temp file in mode 1.
                Call ApriFileUndo(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker", 1, False)
            Case 13
                Call ApriFileUndo(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker", 1, False)
            Case 11
                ' Restores the name of the selected language from field 4.
                Lingue(SelLang) = OperationUNDO(NumOpUndo)(4)
            Case Else
                ' Reopens the whole project from the slot's temp file. View, language and item
                ' index are then applied again from the record so the editor ends on the recorded
                ' item.
                Call ApriProgettoEsistente(WorkDirectory & "\Resources\FileUndo\TmpUndo" & NumOpUndo.ToString & ".ker", True)
                SelectView = CInt(OperationUNDO(NumOpUndo)(1))
                SelLang = CInt(OperationUNDO(NumOpUndo)(2))
                If SelectView = 0 Then
                    IdPag = CInt(OperationUNDO(NumOpUndo)(3))
                ElseIf SelectView = 1 Then
                    IdAlr = CInt(OperationUNDO(NumOpUndo)(3))
                ElseIf SelectView = 2 Then
                    IdNet = CInt(OperationUNDO(NumOpUndo)(3))
                    If MDIMain.dgvNetwork.Tag.ToString <> "Net" & IdNet.ToString Then
                        CursoreLadder.Col = 0
                        CursoreLadder.DimCol = 1
                        CursoreLadder.Row = 0
                        CursoreLadder.DimRow = 1
                    End If
                Else
                    IdFB = CInt(OperationUNDO(NumOpUndo)(3))
                    If MDIMain.dgvNetwork.Tag.ToString <> "FB_" & IdFB.ToString Then
                        CursoreLadder.Col = 0
                        CursoreLadder.DimCol = 1
                        CursoreLadder.Row = 0
                        CursoreLadder.DimRow = 1
                    End If
                End If
                MDIMain.AggiornaElencoLingue()
                MDIMain.AggiornaAlberoSelezione(True)
        End Select
        ' Runs after every case, including the fallback, which has already refreshed the tree once
        ' with True. PagineAllarmiPLC then redraws the current view.
        MDIMain.AggiornaElencoLingue()
        MDIMain.AggiornaAlberoSelezione(False)
        Call PagineAllarmiPLC(SelectView)
    End Sub


End Module
