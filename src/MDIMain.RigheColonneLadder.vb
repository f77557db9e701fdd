' Handles the ladder editor's commands that insert, append and delete rows and columns in the grid
' of either the current network or the current function block. Views 0 and 1 are refused, view 3
' edits FunctionBlock(IdFB) and the other views edit Network(IdNet). Each handler checks the
' terminal flags, ModificheAttive and the size limits, and may ask for a count through
' frmRichiesta. It then wraps the change in a SalvaUndo(2, True) / SalvaUndo(2, False) pair and
' calls the shared create or delete routine. Those routines keep Componenti, CommentiLinea and
' Dimensione_X/Y in step, and they move or clear the cells of components for which
' StrLadder_4_Caselle is true so those cells are not split.
Option Compare Text

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Righe Ladder (richiamate col tasto dx mouse)"
    Private Sub tsmAddXRowLadder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddXRowLadder.Click, tsmAggiungiXRighe.Click
        Try
            ' Every handler here starts with the same guard: it exits unless both terminal flags
            ' are true and SelectView is neither 0 nor 1. It then exits if ModificheAttive(True)
            ' returns False.
            If Terminale.Programmazione = False Or Terminale.Plc = False Or SelectView = 0 Or SelectView = 1 Then Exit Sub
            If ModificheAttive(True) = False Then Exit Sub

            ' controllo numero massimo righe
            If CheckNumRow() = False Then Exit Sub

            ' The count is entered in the shared frmRichiesta dialog, and the answer is read back
            ' from Risposta. An empty answer cancels the command. A non-numeric answer makes CInt
            ' throw, and the Catch below reports it.
            ImgBackRichiesta = 9
            frmRichiesta.lblRichiesta.Text = ResourcesLang(947)
            frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(949)
            frmRichiesta.txtRisposta.Text = "1"
            frmRichiesta.txtRisposta.MaxLength = 3
            frmRichiesta.ShowDialog()
            If Risposta = String.Empty Then Exit Sub
            ' Clamps the count so the row total never passes 2000. For example, with Dimensione_Y
            ' = 1995 and an answer of 10, Math.Min(10, 5) adds only 5 rows.
            If SelectView = 3 Then Risposta = CStr(Math.Min(CInt(Risposta), 2000 - FunctionBlock(IdFB).Dimensione_Y)) Else Risposta = CStr(Math.Min(CInt(Risposta), 2000 - Network(IdNet).Dimensione_Y))

            ' Every change between this call and SalvaUndo(2, False) is enclosed in the pair,
            ' including each single-row insertion in the loops.
            SalvaUndo(2, True)

            ' When FlgInFondo is set, rows are appended at the current Dimensione_Y, which grows
            ' by one on each call. The graphics are refreshed only on the last pass (cont = count
            ' - 1). Otherwise every row is inserted at the cursor row with a refresh each time, so
            ' earlier new rows are pushed down.
            If FlgInFondo = True Then
                For cont = 0 To CInt(Risposta) - 1
                    If SelectView = 3 Then
                        CreaRigaVuotaComponenti(3, FunctionBlock(IdFB).Dimensione_Y, cont = CInt(Risposta) - 1)
                    Else
                        CreaRigaVuotaComponenti(2, Network(IdNet).Dimensione_Y, cont = CInt(Risposta) - 1)
                    End If
                Next
            Else
                For cont = 0 To CInt(Risposta) - 1
                    CreaRigaVuotaComponenti(SelectView, CursoreLadder.Row, True)
                Next
            End If

            SalvaUndo(2, False)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Cancella Righe Componenti"
    ''' <summary>
    ''' Applies the same guards as the other handlers, then hands the work to
    ''' CancellaRigaComponenti, which asks for its own confirmation.
    ''' </summary>
    Private Sub tsmDelRowLadder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDelRowLadder.Click, tsmCancellaRiga.Click
        Try
            If Terminale.Programmazione = False Or Terminale.Plc = False Or SelectView = 0 Or SelectView = 1 Then Exit Sub
            If ModificheAttive(True) = False Then Exit Sub

            CancellaRigaComponenti()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "CreaRigaVuotaComponenti"
    ''' <summary>
    ''' SV selects the grid: 3 means the function block and any other value means the network.
    ''' Num_Riga is the index the new row will take, and Num_Riga = Dimensione_Y appends it.
    ''' Dimensione_Y is still the old count while the loop runs, so Num_Riga + 1 is the row that was
    ''' pushed down.
    ''' </summary>
    Public Sub CreaRigaVuotaComponenti(ByVal SV As Integer, ByVal Num_Riga As Integer, ByVal FlgAggiornaGrafica As Boolean)
        If SV = 3 Then
            ' A new empty row list is inserted first, then filled with Dimensione_X fresh
            ' components, so its width matches every other row.
            FunctionBlock(IdFB).Componenti.Insert(Num_Riga, New List(Of LogicPaint.StrutturaComponente))
            For cont = 0 To FunctionBlock(IdFB).Dimensione_X - 1
                FunctionBlock(IdFB).Componenti(Num_Riga).Insert(cont, New StrutturaComponente)
                ' Going by the delete routine, cells 3/4 of a four-cell component are its lower
                ' half, with the upper half one row above. When the pushed-down row holds such a
                ' lower cell, that cell is copied up into the new row and the old spot is cleared.
                ' This keeps the two halves on adjacent rows. When appending (Num_Riga =
                ' Dimensione_Y), no row sits below, so the check is skipped.
                If Num_Riga < FunctionBlock(IdFB).Dimensione_Y AndAlso StrLadder_4_Caselle(FunctionBlock(IdFB).Componenti(Num_Riga + 1).Item(cont).Strumento) AndAlso (FunctionBlock(IdFB).Componenti(Num_Riga + 1).Item(cont).CasellaFunzione = 3 Or FunctionBlock(IdFB).Componenti(Num_Riga + 1).Item(cont).CasellaFunzione = 4) Then
                    CopiaComponenteLadder(FunctionBlock(IdFB).Componenti(Num_Riga + 1).Item(cont), FunctionBlock(IdFB).Componenti(Num_Riga).Item(cont))
                    CancellaComponente(3, True, Num_Riga + 1, cont, False)
                End If
            Next
            ' CommentiLinea gets an empty entry at the same index, so the per-row comments stay
            ' aligned with Componenti.
            FunctionBlock(IdFB).CommentiLinea.Insert(Num_Riga, String.Empty)
            FunctionBlock(IdFB).Dimensione_Y += 1
        Else
            Network(IdNet).Componenti.Insert(Num_Riga, New List(Of LogicPaint.StrutturaComponente))
            For cont = 0 To Network(IdNet).Dimensione_X - 1
                Network(IdNet).Componenti(Num_Riga).Insert(cont, New StrutturaComponente)
                If Num_Riga < Network(IdNet).Dimensione_Y AndAlso StrLadder_4_Caselle(Network(IdNet).Componenti(Num_Riga + 1).Item(cont).Strumento) AndAlso (Network(IdNet).Componenti(Num_Riga + 1).Item(cont).CasellaFunzione = 3 Or Network(IdNet).Componenti(Num_Riga + 1).Item(cont).CasellaFunzione = 4) Then
                    CopiaComponenteLadder(Network(IdNet).Componenti(Num_Riga + 1).Item(cont), Network(IdNet).Componenti(Num_Riga).Item(cont))
                    CancellaComponente(2, True, Num_Riga + 1, cont, False)
                End If
            Next
            Network(IdNet).CommentiLinea.Insert(Num_Riga, String.Empty)
            Network(IdNet).Dimensione_Y += 1
        End If

        ' Callers that insert many rows pass False on all but the last call to avoid redrawing
        ' after each row.
        If FlgAggiornaGrafica = True Then
            PulisciImg_AggiornaSimb_Comp(False)
            AggiornaDataGridViewNetwork(True)
        End If
    End Sub
#End Region

#Region "Cancella Riga Componenti"
    ''' <summary>
    ''' Deletes the cursor's selection of DimRow rows starting at CursoreLadder.Row, after a Yes/No
    ''' confirmation showing the row range. The grid is never reduced below one row.
    ''' </summary>
    Public Sub CancellaRigaComponenti()
        Try

            ' This pre-check tests SelectView = 2 for the network, while the deletion below tests
            ' SelectView = 3 for the function block.
            If SelectView = 2 Then
                If Network(IdNet).Dimensione_Y <= 1 Then
                    MessageBox.Show(ResourcesLang(695), ResourcesLang(719), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Else
                If FunctionBlock(IdFB).Dimensione_Y <= 1 Then
                    MessageBox.Show(ResourcesLang(1012), ResourcesLang(719), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            If MessageBox.Show(ResourcesLang(694) & vbCrLf & ResourcesLang(914) & CursoreLadder.Row & vbCrLf & ResourcesLang(915) & (CursoreLadder.Row + CursoreLadder.DimRow - 1) & vbCrLf & vbCrLf & ResourcesLang(436), ResourcesLang(719), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                SalvaUndo(2, True)
                ' CpLinea never changes. Each RemoveAt shifts the next row into the same index, so
                ' the loop counter only counts DimRow passes. For example, Row = 2 and DimRow = 3
                ' removes the original rows 2, 3 and 4, each at index 2.
                Dim CpLinea As Integer = CursoreLadder.Row

                If SelectView = 3 Then
                    For CL = CursoreLadder.Row To CursoreLadder.Row + CursoreLadder.DimRow - 1

                        ' Re-checked on every pass, so a selection that covers the whole grid
                        ' stops with one row left and a warning.
                        If FunctionBlock(IdFB).Dimensione_Y <= 1 Then
                            MessageBox.Show(ResourcesLang(1012), ResourcesLang(719), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit For
                        End If

                        For cont = 0 To FunctionBlock(IdFB).Dimensione_X - 1
                            ' Before the row is removed, the other half of any four-cell component
                            ' is cleared. Cells 1/2 clear their partner in the row below, and
                            ' cells 3/4 clear theirs in the row above.
                            If StrLadder_4_Caselle(FunctionBlock(IdFB).Componenti(CpLinea).Item(cont).Strumento) Then
                                If FunctionBlock(IdFB).Componenti(CpLinea).Item(cont).CasellaFunzione = 1 Or FunctionBlock(IdFB).Componenti(CpLinea).Item(cont).CasellaFunzione = 2 Then
                                    CancellaComponente(3, True, CpLinea + 1, cont, True)
                                End If

                                If FunctionBlock(IdFB).Componenti(CpLinea).Item(cont).CasellaFunzione = 3 Or FunctionBlock(IdFB).Componenti(CpLinea).Item(cont).CasellaFunzione = 4 Then
                                    CancellaComponente(3, True, CpLinea - 1, cont, True)
                                End If
                            End If
                        Next

                        FunctionBlock(IdFB).Componenti.RemoveAt(CpLinea)
                        FunctionBlock(IdFB).CommentiLinea.RemoveAt(CpLinea)
                        FunctionBlock(IdFB).Dimensione_Y -= 1

                    Next

                    ' The cursor is pulled back inside the grid when the old selection now runs
                    ' past the end. For example, with 6 rows, Row = 4 and DimRow = 2, rows 4 and 5
                    ' go, Dimensione_Y becomes 4, and since 6 > 4 the cursor moves to row 3 with
                    ' DimRow = 1.
                    If CursoreLadder.Row + CursoreLadder.DimRow > FunctionBlock(IdFB).Dimensione_Y Then
                        CursoreLadder.Row = FunctionBlock(IdFB).Dimensione_Y - 1
                        CursoreLadder.DimRow = 1
                    End If
                Else
                    ' Mirrors the function-block branch above on Network(IdNet), with the same
                    ' fixed index, partner clearing and cursor clamp.
                    For CL = CursoreLadder.Row To CursoreLadder.Row + CursoreLadder.DimRow - 1
                        If Network(IdNet).Dimensione_Y <= 1 Then
                            MessageBox.Show(ResourcesLang(695), ResourcesLang(719), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit For
                        End If

                        For cont = 0 To Network(IdNet).Dimensione_X - 1
                            If StrLadder_4_Caselle(Network(IdNet).Componenti(CpLinea).Item(cont).Strumento) Then
                                If Network(IdNet).Componenti(CpLinea).Item(cont).CasellaFunzione = 1 Or Network(IdNet).Componenti(CpLinea).Item(cont).CasellaFunzione = 2 Then
                                    CancellaComponente(2, True, CpLinea + 1, cont, True)
                                End If

                                If Network(IdNet).Componenti(CpLinea).Item(cont).CasellaFunzione = 3 Or Network(IdNet).Componenti(CpLinea).Item(cont).CasellaFunzione = 4 Then
                                    CancellaComponente(2, True, CpLinea - 1, cont, True)
                                End If
                            End If
                        Next

                        Network(IdNet).Componenti.RemoveAt(CpLinea)
                        Network(IdNet).CommentiLinea.RemoveAt(CpLinea)
                        Network(IdNet).Dimensione_Y -= 1
                    Next

                    If CursoreLadder.Row + CursoreLadder.DimRow > Network(IdNet).Dimensione_Y Then
                        CursoreLadder.Row = Network(IdNet).Dimensione_Y - 1
                        CursoreLadder.DimRow = 1
                    End If
                End If

                ' The refresh and the closing SalvaUndo run only after a Yes answer. Answering No
                ' changes nothing.
                AggiornaDataGridViewNetwork(True)

                SalvaUndo(2, False)
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
#End Region

#Region "Colonne Ladder (richiamate col tasto dx mouse)"
    ''' <summary>
    ''' Reads the width of the grid for the current view and allows a new column only while it is
    ''' below 100. At 100 it shows an error and returns False.
    ''' </summary>
    Public Function CheckNumCol() As Boolean
        Dim DimX As Integer = If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X)
        If DimX < 100 Then
            Return True
        Else
            MessageBox.Show(ResourcesLang(894) & vbCrLf & "Max Num Col : " & 100.ToString, ResourcesLang(572), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function

    Private Sub tsmInsColLadder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmInsColLadder.Click, tsmInserisciColonna.Click
        Try
            If Terminale.Programmazione = False Or Terminale.Plc = False Or SelectView = 0 Or SelectView = 1 Then Exit Sub
            If ModificheAttive(True) = False Then Exit Sub

            ' controllo numero massimo colonne
            If CheckNumCol() = False Then Exit Sub

            SalvaUndo(2, True)

            ' Inserts one column at the cursor column. CreaColonnaVuotaComponenti may place it one
            ' step to the right in rows where the cursor cell is the right half of a four-cell
            ' component.
            CreaColonnaVuotaComponenti(CursoreLadder.Col, True)

            SalvaUndo(2, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsmAddColLadder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddColLadder.Click, tsmAggiungiColonna.Click
        Try
            If Terminale.Programmazione = False Or Terminale.Plc = False Or SelectView = 0 Or SelectView = 1 Then Exit Sub
            If ModificheAttive(True) = False Then Exit Sub

            ' controllo numero massimo colonne
            If CheckNumCol() = False Then Exit Sub

            SalvaUndo(2, True)

            ' Appends by passing Dimensione_X as the index, which skips the four-cell check in
            ' CreaColonnaVuotaComponenti.
            If SelectView = 3 Then CreaColonnaVuotaComponenti(FunctionBlock(IdFB).Dimensione_X, True) Else CreaColonnaVuotaComponenti(Network(IdNet).Dimensione_X, True)

            SalvaUndo(2, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsmAddXColLadder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddXColLadder.Click, tsmAggiungiXColonne.Click
        Try
            If Terminale.Programmazione = False Or Terminale.Plc = False Or SelectView = 0 Or SelectView = 1 Then Exit Sub
            If ModificheAttive(True) = False Then Exit Sub

            ' controllo numero massimo colonne
            If CheckNumCol() = False Then Exit Sub

            ImgBackRichiesta = 10
            frmRichiesta.lblRichiesta.Text = ResourcesLang(948)
            frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(950)
            frmRichiesta.txtRisposta.Text = "1"
            frmRichiesta.txtRisposta.MaxLength = 3
            frmRichiesta.ShowDialog()
            If Risposta = String.Empty Then Exit Sub
            ' Clamps the count so the width never passes 100. For example, with 97 columns and an
            ' answer of 10, only 3 columns are added.
            If SelectView = 3 Then Risposta = CStr(Math.Min(CInt(Risposta), 100 - FunctionBlock(IdFB).Dimensione_X)) Else Risposta = CStr(Math.Min(CInt(Risposta), 100 - Network(IdNet).Dimensione_X))

            SalvaUndo(2, True)

            ' Same pattern as for rows: append at the growing width with one refresh at the end,
            ' or repeat the insertion at the cursor column with a refresh each time.
            If FlgInFondo = True Then
                For cont = 0 To CInt(Risposta) - 1
                    If SelectView = 3 Then
                        Me.CreaColonnaVuotaComponenti(FunctionBlock(IdFB).Dimensione_X, cont = CInt(Risposta) - 1)
                    Else
                        Me.CreaColonnaVuotaComponenti(Network(IdNet).Dimensione_X, cont = CInt(Risposta) - 1)
                    End If
                Next
            Else
                For cont = 0 To CInt(Risposta) - 1
                    CreaColonnaVuotaComponenti(CursoreLadder.Col, True)
                Next
            End If
            SalvaUndo(2, False)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsmDelColLadder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDelColLadder.Click, tsmCancellaColonna.Click
        Try
            If Terminale.Programmazione = False Or Terminale.Plc = False Or SelectView = 0 Or SelectView = 1 Then Exit Sub
            If ModificheAttive(True) = False Then Exit Sub

            CancellaColonnaComponenti()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "CreaColonnaVuotaComponenti"
    ''' <summary>
    ''' Unlike the row routine, the grid is chosen from SelectView rather than from a parameter.
    ''' Num_Col equal to Dimensione_X appends the column.
    ''' </summary>
    Public Sub CreaColonnaVuotaComponenti(ByVal Num_Col As Integer, ByVal FlgAggiornaGrafica As Boolean)
        If SelectView = 3 Then
            For cont = 0 To FunctionBlock(IdFB).Dimensione_Y - 1
                ' The choice is made row by row. Where the cell at Num_Col is cell 2 or 4 (the
                ' right half of a four-cell component), the new cell goes after it at Num_Col + 1
                ' so the two halves stay adjacent. Elsewhere it goes at Num_Col and pushes the
                ' existing cell right. The new column can therefore sit at different indexes in
                ' different rows.
                If Num_Col < FunctionBlock(IdFB).Dimensione_X AndAlso StrLadder_4_Caselle(FunctionBlock(IdFB).Componenti(cont).Item(Num_Col).Strumento) AndAlso (FunctionBlock(IdFB).Componenti(cont).Item(Num_Col).CasellaFunzione = 2 Or FunctionBlock(IdFB).Componenti(cont)(Num_Col).CasellaFunzione = 4) Then
                    FunctionBlock(IdFB).Componenti(cont).Insert(Num_Col + 1, New StrutturaComponente)
                Else
                    FunctionBlock(IdFB).Componenti(cont).Insert(Num_Col, New StrutturaComponente)
                End If

            Next
            ' Dimensione_X is raised only after every row has grown by one cell, so during the
            ' loop it still holds the old width used in the guard.
            FunctionBlock(IdFB).Dimensione_X += 1
        Else
            For cont = 0 To Network(IdNet).Dimensione_Y - 1
                If Num_Col < Network(IdNet).Dimensione_X AndAlso StrLadder_4_Caselle(Network(IdNet).Componenti(cont).Item(Num_Col).Strumento) AndAlso (Network(IdNet).Componenti(cont).Item(Num_Col).CasellaFunzione = 2 Or Network(IdNet).Componenti(cont)(Num_Col).CasellaFunzione = 4) Then
                    Network(IdNet).Componenti(cont).Insert(Num_Col + 1, New StrutturaComponente)
                Else
                    Network(IdNet).Componenti(cont).Insert(Num_Col, New StrutturaComponente)
                End If
            Next
            Network(IdNet).Dimensione_X += 1
        End If

        ' Drawing and the grid view are refreshed only when asked, as in CreaRigaVuotaComponenti.
        If FlgAggiornaGrafica = True Then
            PulisciImg_AggiornaSimb_Comp(False)
            AggiornaDataGridViewNetwork(True)
        End If
    End Sub
#End Region

End Class
