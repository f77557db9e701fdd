' Implements the cut, copy and paste commands of the main form for three kinds of content: ladder
' networks or function blocks, character-based text pages and alarms, and graphic objects. Copy
' fills one of the shared buffers (TagliaCopiaIncollaNetwork, TagliaCopiaIncollaText or
' TagliaCopiaIncollaOggetti) from the current selection. Cut runs copy first, then removes or
' blanks the source between two SalvaUndo calls. Paste is handed to EseguiIncolla. The branch
' taken in each case depends on SelectView, Terminale.Programmazione and Terminale.Display, and
' Option Compare Text makes string comparisons such as the Display check ignore case.
Option Compare Text

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ' Taglia variabile/network selezionato
    Private Sub Taglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTaglia.Click, tsbTaglia.Click, cmiTaglia.Click

        Dim Riga As Integer
        Dim RigaLetta As String
        Dim RigaTroncata As Integer
        Dim RigaTroncataLetta As String

        ' Cut stops when ModificheAttive(True) returns False, and also while a dgvCommLinea cell
        ' is being edited in ladder programming mode, so nothing in the network is removed during
        ' cell editing.
        If ModificheAttive(True) = False Then
            Exit Sub
        ElseIf dgvCommLinea.IsCurrentCellInEditMode And Terminale.Programmazione = True And SelectView = GestioneProgramma.Ladder Then
            Exit Sub
        End If

        RigaLetta = String.Empty

        ' ***** CONTROLLO SE TUTTTI GLI ALLARMI FISSI SONO STATI BLOCCATI PRIMA DI RIMUOVERE UNA RIGA/COLONNA *****
        If ControllaAllarmiFissi(True) Then Exit Sub
        ' ***************************************************************************************************************

        SalvaUndo(OpUndoRedo.AddIntoOpUndo, True)

        ' Copy runs first so the removed content is already in the buffers; Copia_Click resets
        ' FlgTaglia to False on exit, so the flag has to be set after this call.
        Copia_Click(sender, e)

        FlgTaglia = True

        If SelectView = GestioneProgramma.Ladder Or SelectView = GestioneProgramma.NetworkPLC Then
            If Terminale.Programmazione = False Then
                ' Outside programming mode the program is handled as instruction-list text, so the
                ' RichTextBox's own Cut does the work.
                rtbListaIstruzioni.Cut()
            Else
                CancellaSelezioneNetwork(False, False)
            End If
        Else
            If Terminale.Display = "TEXT" Then

                If SelectView = GestioneProgramma.Testo And SelVarInPage >= 0 Then
                    ' Variabile testo
                    CancellaVariabilePagina(True, False)
                Else

                    ' Only the variable buffer is cleared; the Testo buffer just filled by
                    ' Copia_Click is kept because its rows and lengths define the area to blank.
                    TagliaCopiaIncollaText.Variabili.Clear()

                    ' Oggetti testo
                    If SelectView = GestioneProgramma.Testo Then
                        ' The page text is one flat string of NumRows × NumCols characters, with
                        ' row r starting at r × NumCols. It is rebuilt from the rows above the
                        ' cursor, then each copied row with its selected columns replaced by
                        ' spaces, then the rows below. For example, with NumCols 20, the cursor at
                        ' row 1, col 3 and two copied rows of 5 chars, chars 0–19 are kept, chars
                        ' 23–27 and 43–47 become spaces, and the tail starts at 60, so the length
                        ' does not change.
                        If CursoreDisplay.Row <= 0 Then
                            RigaLetta = String.Empty
                        Else
                            RigaLetta = PaginaText(IdPag).Testo(SelLang).Substring(0, CursoreDisplay.Row * Terminale.NumCols)
                        End If

                        For Riga = CursoreDisplay.Row To CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count - 1

                            ' Copied rows that would fall past the display's last row are not
                            ' blanked.
                            If Riga >= Terminale.NumRows Then
                                Exit For
                            End If

                            RigaTroncata = CInt(Riga * Terminale.NumCols)
                            RigaTroncataLetta = PaginaText(IdPag).Testo(SelLang).Substring(RigaTroncata, CInt(Terminale.NumCols))

                            RigaTroncataLetta = RigaTroncataLetta.Substring(0, CursoreDisplay.Col) & _
                                                StrDup(TagliaCopiaIncollaText.Testo(Riga - CursoreDisplay.Row).Length, " "c) & _
                                                RigaTroncataLetta.Substring(CursoreDisplay.Col + TagliaCopiaIncollaText.Testo(Riga - CursoreDisplay.Row).Length)

                            RigaLetta &= RigaTroncataLetta

                        Next

                        ' The tail is appended only when rows remain below the blanked area;
                        ' otherwise the loop has already reached the end of the string.
                        If CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count < Terminale.NumRows Then
                            RigaLetta &= PaginaText(IdPag).Testo(SelLang).Substring(CInt((CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count) * Terminale.NumCols))
                        End If

                        PaginaText(IdPag).Testo(SelLang) = RigaLetta

                    ElseIf SelectView = GestioneProgramma.Allarme Then
                        ' The same rebuild as for pages, applied to the current alarm's text in
                        ' the selected language.
                        If CursoreDisplay.Row <= 0 Then
                            RigaLetta = String.Empty
                        Else
                            RigaLetta = AllarmeText(IdAlr).Testo(SelLang).Substring(0, CursoreDisplay.Row * Terminale.NumCols)
                        End If

                        For Riga = CursoreDisplay.Row To CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count - 1

                            If Riga >= Terminale.NumRows Then
                                Exit For
                            End If

                            RigaTroncata = CInt(Riga * Terminale.NumCols)
                            RigaTroncataLetta = AllarmeText(IdAlr).Testo(SelLang).Substring(RigaTroncata, CInt(Terminale.NumCols))

                            RigaTroncataLetta = RigaTroncataLetta.Substring(0, CursoreDisplay.Col) & _
                                                StrDup(TagliaCopiaIncollaText.Testo(Riga - CursoreDisplay.Row).Length, " "c) & _
                                                RigaTroncataLetta.Substring(CursoreDisplay.Col + TagliaCopiaIncollaText.Testo(Riga - CursoreDisplay.Row).Length)

                            RigaLetta &= RigaTroncataLetta

                        Next

                        If CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count < Terminale.NumRows Then
                            RigaLetta &= AllarmeText(IdAlr).Testo(SelLang).Substring(CInt((CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count) * Terminale.NumCols))
                        End If

                        AllarmeText(IdAlr).Testo(SelLang) = RigaLetta
                    End If

                End If
            Else
                ' On graphic displays, cut only deletes the selected objects; AggiornaDisplay
                ' below then redraws for both text and graphic displays.
                If OggettiSelezionati.Count > 0 Then CancellaOggettiSelezionati()
            End If

            AggiornaDisplay()
        End If

        ' Pairs with the SalvaUndo call made with True before the change, so the whole cut is
        ' recorded as one undo step.
        SalvaUndo(OpUndoRedo.AddIntoOpUndo, False)

    End Sub

    ' Copia variabile/network selezionato
    Private Sub Copia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCopia.Click, tsbCopia.Click, cmiCopia.Click

        Dim Riga As Integer
        Dim Colonna As Integer
        Dim MinRow As Integer
        Dim MaxRow As Integer
        Dim MinCol As Integer
        Dim MaxCol As Integer
        Dim cell As DataGridViewCell
        Dim IndRow As Integer
        Dim IndCol As Integer = 0
        Dim Oggetto As StrutturaComponente
        Dim ListaOggetto As List(Of StrutturaComponente)

        ' Same guard as in cut: no copy while a command-line cell is in edit mode in ladder
        ' programming.
        If dgvCommLinea.IsCurrentCellInEditMode And Terminale.Programmazione = True And SelectView = GestioneProgramma.Ladder Then
            Exit Sub
        End If

        ' ************************************ COPIA LADDER ************************************
        If SelectView = GestioneProgramma.Ladder Or SelectView = GestioneProgramma.NetworkPLC Then

            If Terminale.Programmazione = False Then

                rtbListaIstruzioni.Copy()

            Else

                ' Recupera il riquadro da copiare
                TagliaCopiaIncollaNetwork.Componenti.Clear()
                ' These are sentinels for the bounding box of the selected cells. If nothing is
                ' selected, MinRow stays above MaxRow, the loops below do not run, and the buffer
                ' stays empty.
                MinRow = 999999
                MaxRow = 0
                MinCol = 999999
                MaxCol = 0

                For Each cell In dgvNetwork.SelectedCells

                    If MinRow > cell.RowIndex Then MinRow = cell.RowIndex
                    If MaxRow < cell.RowIndex Then MaxRow = cell.RowIndex

                    If MinCol > cell.ColumnIndex Then MinCol = cell.ColumnIndex
                    If MaxCol < cell.ColumnIndex Then MaxCol = cell.ColumnIndex
                Next

                ' The whole bounding rectangle is copied, including unselected cells inside it,
                ' and it is stored with indexes relative to MinRow and MinCol.
                For Riga = MinRow To MaxRow
                    TagliaCopiaIncollaNetwork.Componenti.Add(New List(Of StrutturaComponente))

                    For Colonna = MinCol To MaxCol
                        TagliaCopiaIncollaNetwork.Componenti(Riga - MinRow).Add(New StrutturaComponente)

                        ' The Ladder view reads the current network (IdNet), while the NetworkPLC
                        ' view reads the current function block (IdFB).
                        Oggetto = If(SelectView = GestioneProgramma.Ladder, Network(IdNet).Componenti(Riga)(Colonna), FunctionBlock(IdFB).Componenti(Riga)(Colonna))
                        ListaOggetto = TagliaCopiaIncollaNetwork.Componenti(Riga - MinRow)
                        CopiaComponenteLadder(Oggetto, ListaOggetto(Colonna - MinCol))

                    Next
                Next
            End If

        Else

            ' ************************************ COPIA TESTO ************************************
            If Terminale.Display = "TEXT" Then
                ' Both text buffers are cleared so they only ever hold the result of this copy.
                TagliaCopiaIncollaText.Variabili.Clear()
                TagliaCopiaIncollaText.Testo.Clear()

                If SelectView = GestioneProgramma.Testo Then
                    ' A selected page variable is copied by its index only.
                    If SelVarInPage >= 0 Then
                        ' Variabile pagina testo testo
                        TagliaCopiaIncollaText.Variabili.Add(New StrutturaVariabilePagina)
                        TagliaCopiaIncollaText.Variabili(TagliaCopiaIncollaText.Variabili.Count - 1).IdVar = SelVarInPage
                    Else
                        ' Each selected row is stored under a key relative to the cursor row (0 to
                        ' DimRow-1) as DimCol chars starting at column Col. For example, with
                        ' NumCols 20, row 2 and col 4, the first substring starts at 44.
                        For IndRow = CursoreDisplay.Row To CursoreDisplay.Row + CursoreDisplay.DimRow - 1
                            TagliaCopiaIncollaText.Testo.Add(IndRow - CursoreDisplay.Row, String.Empty)

                            TagliaCopiaIncollaText.Testo(IndRow - CursoreDisplay.Row) = PaginaText(IdPag).Testo(SelLang).Substring(CInt(IndRow * Terminale.NumCols + CursoreDisplay.Col), CursoreDisplay.DimCol)
                        Next
                    End If
                Else
                    ' Any view other than Testo reaches this branch and reads the current alarm's
                    ' text.
                    For IndRow = CursoreDisplay.Row To CursoreDisplay.Row + CursoreDisplay.DimRow - 1
                        TagliaCopiaIncollaText.Testo.Add(IndRow - CursoreDisplay.Row, String.Empty)
                        TagliaCopiaIncollaText.Testo(IndRow - CursoreDisplay.Row) &= AllarmeText(IdAlr).Testo(SelLang).Substring(CInt(IndRow * Terminale.NumCols + CursoreDisplay.Col), CursoreDisplay.DimCol)
                    Next
                End If

            Else

                ' OggettiSelezionati holds indexes into the object list of the current page or
                ' alarm, and each indexed object goes to CopiaOggettoGrafico.
                TagliaCopiaIncollaOggetti.Clear()

                ' *********************** COPIA OGGETTI ************************
                For IndCol = 0 To OggettiSelezionati.Count - 1
                    If SelectView = GestioneProgramma.Testo Then
                        CopiaOggettoGrafico(PaginaGraph(IdPag).Oggetto(OggettiSelezionati(IndCol)))
                    Else
                        CopiaOggettoGrafico(AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(IndCol)))
                    End If
                Next
            End If

        End If

        ' Reset on every copy; cut sets the flag again after calling this method.
        FlgTaglia = False

    End Sub

    ' Incolla variabile/network selezionato
    Private Sub Incolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmIncolla.Click, tsbIncolla.Click, cmiIncolla.Click
        ' Plain paste passes False, while the insert variant below passes True to the same
        ' EseguiIncolla.
        EseguiIncolla(False)
    End Sub

    ' Incolla variabile/network selezionato e sposta/inserisce
    Private Sub IncollaInserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmIncollaInserisci.Click
        ' Only the menu item triggers this variant; it has no toolbar button or context-menu
        ' entry.
        EseguiIncolla(True)
    End Sub

End Class
