' Edits the symbolic name and comment of the 16 bits of the word chosen by Sel_Elenco in
' ElencoBIT_DATA. Loading fills a 16-row grid from the stored list. Each finished cell edit
' rejects a name that repeats another grid row or a saved name in another word. OK copies columns
' 1 and 2 back into the stored list between two SalvaUndo calls, and Cancel closes without
' writing. Option Compare Text makes the string = and <> tests here ignore case, including the
' word-key tests.
Option Compare Text

Public Class frmSimbolicoBIT

    ''' <summary>
    ''' Refers to the stored bit list of the selected word once AggiornaDGV runs with True; the grid
    ''' is filled from it.
    ''' </summary>
    Private TmpElencoBitData As List(Of StrutturaOperandi)

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' SalvaUndo is called with True before the writes and False after them; if a write
            ' throws, the catch closes the form without the second call, and rows already written
            ' stay changed.
            SalvaUndo(3, True)

            ' Grid rows 0 to 15 map one to one onto list indexes 0 to 15; an empty cell is stored
            ' as an empty string, not Nothing.
            For Idx As Integer = 0 To 15
                If dgvEditorSimbolico.Item(1, Idx).Value Is Nothing Then
                    ElencoBIT_DATA(Sel_Elenco)(Idx).Simbolico = String.Empty
                Else
                    ElencoBIT_DATA(Sel_Elenco)(Idx).Simbolico = dgvEditorSimbolico.Item(1, Idx).Value.ToString()
                End If
                If dgvEditorSimbolico.Item(2, Idx).Value Is Nothing Then
                    ElencoBIT_DATA(Sel_Elenco)(Idx).Commento = String.Empty
                Else
                    ElencoBIT_DATA(Sel_Elenco)(Idx).Commento = dgvEditorSimbolico.Item(2, Idx).Value.ToString()
                End If
            Next

            SalvaUndo(3, False)
            Me.Close()
        Catch Exc As Exception
            MessageBox.Show(Exc.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        ' Only btnOK writes back, so grid edits are dropped here.
        Me.Close()
    End Sub


    Private Sub frmSimbolicoBIT_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Text = ResourcesLang(273) & " " & ResourcesLang(190)
        Me.Icon = SceltaIconaForm()
        btnOK.Text = ResourcesLang(238)
        btnAnnulla.Text = ResourcesLang(10)

        lblData.Text = Sel_Elenco

        AggiornaDGV(True)
    End Sub

    Private Sub AggiornaDGV(ByVal FlgCaricaTmpEl As Boolean)
        Try
            dgvEditorSimbolico.Rows.Clear()

            dgvEditorSimbolico.Rows.Add()
            ' One added row plus 15 copies of row 0 gives the 16 rows, indexes 0 to 15, that every
            ' loop in this class expects.
            dgvEditorSimbolico.Rows.AddCopies(0, 15)

            dgvEditorSimbolico.Columns(0).HeaderText = ResourcesLang(190)
            dgvEditorSimbolico.Columns(1).HeaderText = ResourcesLang(273)
            dgvEditorSimbolico.Columns(2).HeaderText = ResourcesLang(387)

            If FlgCaricaTmpEl Then
                TmpElencoBitData = New List(Of StrutturaOperandi)
                ' This assigns the dictionary's own list, replacing the list made just above, so
                ' that list must hold at least 16 entries.
                TmpElencoBitData = ElencoBIT_DATA(Sel_Elenco)
            End If
            For i As Integer = 0 To 15
                dgvEditorSimbolico.Item(0, i).Value = TmpElencoBitData(i).Indirizzo
                dgvEditorSimbolico.Item(1, i).Value = TmpElencoBitData(i).Simbolico
                dgvEditorSimbolico.Item(2, i).Value = TmpElencoBitData(i).Commento
            Next
        Catch Exc As Exception
            MessageBox.Show(Exc.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub


    Private Sub dgvEditorSimbolico_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEditorSimbolico.CellEndEdit
        ' A row with no address value is left as it is.
        If dgvEditorSimbolico.Item(0, e.RowIndex).Value Is Nothing Then
            Exit Sub
        End If

        ' Nothing becomes an empty string so the ToString calls below work for this row.
        If dgvEditorSimbolico.Item(1, e.RowIndex).Value Is Nothing Then
            dgvEditorSimbolico.Item(1, e.RowIndex).Value = String.Empty
        End If
        If dgvEditorSimbolico.Item(2, e.RowIndex).Value Is Nothing Then
            dgvEditorSimbolico.Item(2, e.RowIndex).Value = String.Empty
        End If

        ' An empty name is never checked for repeats, so several bits may stay unnamed.
        If dgvEditorSimbolico.Item(1, e.RowIndex).Value.ToString() <> String.Empty Then
            'Qui dentro controllo la ripetizione di un simbolico
            For Indc As Integer = 0 To 15 'controllo la ripetizione rispetto agli elementi nella stessa pagina
                If Indc <> e.RowIndex Then
                    If dgvEditorSimbolico.Item(1, Indc).Value.ToString().ToUpper() = dgvEditorSimbolico.Item(1, e.RowIndex).Value.ToString().ToUpper() Then
                        ' The cell is cleared and checking stops at the first repeat found.
                        MessageBox.Show(ResourcesLang(756), ResourcesLang(48), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        dgvEditorSimbolico.Item(1, e.RowIndex).Value = String.Empty
                        Exit Sub
                    End If
                End If
            Next

            ' Example: typing START for a bit while another word has start saved on any bit warns
            ' and clears the cell, because the uppercase compare ignores case; every word list is
            ' read at indexes 0 to 15.
            For Each Page As String In ElencoBIT_DATA.Keys
                For Indc As Integer = 0 To 15
                    'Lista simbolici presenti
                    If Not dgvEditorSimbolico.Item(1, e.RowIndex).Value Is Nothing Then
                        ' A match counts only in other words; this word was already checked above
                        ' against the names currently in the grid.
                        ' Other words are checked against saved names, not unsaved grid edits.
                        If Sel_Elenco <> Page And dgvEditorSimbolico.Item(1, e.RowIndex).Value.ToString().ToUpper() = ElencoBIT_DATA(Page).Item(Indc).Simbolico.ToUpper() And (Sel_Elenco <> Page Or dgvEditorSimbolico.Item(0, e.RowIndex).Value.ToString().ToUpper <> Indc.ToString()) Then
                            MessageBox.Show(ResourcesLang(756), ResourcesLang(48), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            dgvEditorSimbolico.Item(1, e.RowIndex).Value = String.Empty
                            Exit Sub
                        End If
                    End If
                Next
            Next
        End If
    End Sub

End Class
