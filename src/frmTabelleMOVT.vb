' Edits the MOVT tables held in ElencoTabelleMOVT through a working copy. Load copies every table
' name and value array into TmpTabelleMOVT, and the two grids and the buttons change only that
' copy. btnOK copies the working copy back between two SalvaUndo calls, while btnAnnulla simply
' closes and drops it. The current row of dgvTabelle (CurrentCellAddress.Y) is the index every
' value handler uses to reach the table being edited. AggiornaElencoTabelleMOVT and
' AggiornaElencoValoriTabellaSelezionata rebuild the grids after each change, and
' dgvValori_CellValueChanged checks each value cell and writes it back to the copy.
Option Compare Text

Public Class frmTabelleMOVT

#Region "Variabili Codice"

    ''' <summary>
    ''' Filled in Load and written to ElencoTabelleMOVT only by btnOK; its indexes match the rows of
    ''' dgvTabelle one to one.
    ''' </summary>
    Dim TmpTabelleMOVT As List(Of StrutturaTabelleMOVT) 'Tabelle MOVT da modificare/inserire
#End Region

#Region "Gestione Form"
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        ' Closing without copying back leaves ElencoTabelleMOVT untouched, so every edit made in
        ' TmpTabelleMOVT is dropped.
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' aggiorno tabelle MOVT
        SalvaUndo(10, True)
        ' The list is rebuilt from scratch rather than patched, so tables deleted in the form
        ' disappear and the order follows the working copy.
        ElencoTabelleMOVT.Clear()
        For IndexTab = 0 To TmpTabelleMOVT.Count - 1
            ElencoTabelleMOVT.Add(New StrutturaTabelleMOVT)
            ElencoTabelleMOVT(IndexTab).Nome = TmpTabelleMOVT(IndexTab).Nome
            ' ReDim Preserve always allocates a new array, here sized to the same length (bound -1
            ' gives an empty one). Copying string by string gives the global list its own arrays,
            ' not those still held by TmpTabelleMOVT.
            ReDim Preserve ElencoTabelleMOVT(IndexTab).Valore(TmpTabelleMOVT(IndexTab).Valore.Count - 1)
            For IndexVal = 0 To TmpTabelleMOVT(IndexTab).Valore.Count - 1
                ElencoTabelleMOVT(IndexTab).Valore(IndexVal) = TmpTabelleMOVT(IndexTab).Valore(IndexVal)
            Next
        Next
        SalvaUndo(10, False) 'Abilito l'UNDO
        Close()

    End Sub

    Private Sub frmTabelleMOVT_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                Try
                    ' F11 opens a fixed topic of NomeFileHelp; a failure is shown in a message box
                    ' instead of being raised.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "SetUpTablesMOVT.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub


#End Region

#Region "Load dati"
    Private Sub frmTabelleMOVT_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Icon = SceltaIconaForm()
        'Devo copiare tutti i dati dell'elenco tabelle MOVT nella variabile temporanea
        TmpTabelleMOVT = New List(Of StrutturaTabelleMOVT)
        TmpTabelleMOVT.Clear()
        For IndexTab = 0 To ElencoTabelleMOVT.Count - 1
            TmpTabelleMOVT.Add(New StrutturaTabelleMOVT)
            TmpTabelleMOVT(IndexTab).Nome = ElencoTabelleMOVT(IndexTab).Nome
            ' Same per-table copy as in btnOK, in the other direction, so edits in the form cannot
            ' reach ElencoTabelleMOVT before OK.
            ReDim Preserve TmpTabelleMOVT(IndexTab).Valore(ElencoTabelleMOVT(IndexTab).Valore.Count - 1)
            For IndexVal = 0 To ElencoTabelleMOVT(IndexTab).Valore.Count - 1
                TmpTabelleMOVT(IndexTab).Valore(IndexVal) = ElencoTabelleMOVT(IndexTab).Valore(IndexVal)
            Next
        Next
        ' The grid must hold its rows before cell (0,0) is selected below, and the Count check
        ' keeps an empty grid from being indexed.
        AggiornaElencoTabelleMOVT()
        'Controllo di avere almeno una tabella e seleziono la prima
        If TmpTabelleMOVT.Count > 0 Then
            dgvTabelle.Item(0, 0).Selected = True
        End If
        ' With no tables this leaves dgvValori empty.
        AggiornaElencoValoriTabellaSelezionata()
        AggiornaTestiTabelleMOVT()
    End Sub

    Private Sub AggiornaTestiTabelleMOVT()
        ' Captions come from ResourcesLang by index; several button texts join a verb entry and a
        ' noun entry with a space.
        Me.Text = ResourcesLang(727) & " MOVT"
        lblTabella.Text = ResourcesLang(731)
        lblValori.Text = ResourcesLang(735)
        btnAddTable.Text = ResourcesLang(21) & " " & ResourcesLang(736)
        btnDelTable.Text = ResourcesLang(23) & " " & ResourcesLang(736)
        dgvTabelle.Columns(0).HeaderText = ResourcesLang(734)

        btnInsValue.Text = ResourcesLang(20) & " " & ResourcesLang(262)
        btnAddValue.Text = ResourcesLang(21) & " " & ResourcesLang(262)
        btnDelValue.Text = ResourcesLang(23) & " " & ResourcesLang(262)

        btnAnnulla.Text = ResourcesLang(10)
        btnOK.Text = ResourcesLang(238)
        lblHelp.Text = ResourcesLang(772)
        dgvValori.Columns(1).HeaderText = ResourcesLang(262)

    End Sub

    ''' <summary>
    ''' Row i of dgvTabelle shows the name of table i, which keeps grid row and list index in step
    ''' for every handler. With no tables the value controls are hidden and no rows are added.
    ''' </summary>
    Public Sub AggiornaElencoTabelleMOVT()
        Try
            dgvTabelle.Rows.Clear()
            If TmpTabelleMOVT.Count = 0 Then ' Non ho tabelle
                MostraValoriTab(False)
                Exit Sub
            Else
                MostraValoriTab(True)
            End If

            dgvTabelle.Rows.Add(TmpTabelleMOVT.Count)
            For Each row As DataGridViewRow In dgvTabelle.Rows
                dgvTabelle.Item(0, row.Index).Value = TmpTabelleMOVT(row.Index).Nome
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Column 0 shows the zero-based position and column 1 the stored string. Writing column 1
    ''' raises dgvValori_CellValueChanged for each row, which checks the value and stores it back. A
    ''' stored value that fails the check therefore becomes "0" in TmpTabelleMOVT as soon as its
    ''' table is shown.
    ''' </summary>
    Public Sub AggiornaElencoValoriTabellaSelezionata()
        Try
            Dim Index As Integer

            dgvValori.Rows.Clear() 'Svuoto il contenuto

            ' Devo selezionare il primo elemento valutando che: 
            ' 1 - Esiste una tabella che ha dei valori 
            If dgvTabelle.CurrentCellAddress.Y < 0 OrElse
               TmpTabelleMOVT.Count = 0 OrElse
               TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count = 0 Then

                ' Reached when no table row is current (Y = -1), no tables exist or the current
                ' table has no values, leaving the grid empty.
                Exit Sub

            End If
            ' Devo riempire la cella leggendo i dati presenti 
            dgvValori.Rows.Add(TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count)

            Index = 0
            For Each row As DataGridViewRow In dgvValori.Rows
                dgvValori.Item(0, row.Index).Value = Index.ToString
                dgvValori.Item(1, row.Index).Value = TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(row.Index)
                Index += 1
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' btnAddTable is left untouched, so a first table can still be added while everything else
    ''' here is hidden.
    ''' </summary>
    Private Sub MostraValoriTab(FlgShow As Boolean)
        lblValori.Visible = FlgShow
        dgvValori.Visible = FlgShow
        picFreccia.Visible = FlgShow
        btnInsValue.Visible = FlgShow
        btnAddValue.Visible = FlgShow
        btnDelValue.Visible = FlgShow
        btnDelTable.Visible = FlgShow
    End Sub

#End Region

#Region "TabelleMOVT"

    Private Sub dgvTabelle_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTabelle.CellEndEdit
        ' The edited name is stored at the same index as the grid row.
        TmpTabelleMOVT(e.RowIndex).Nome = dgvTabelle.Item(0, e.RowIndex).Value.ToString
        AggiornaElencoValoriTabellaSelezionata()

    End Sub

    Private Sub dgvTabelle_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTabelle.CellEnter
        ' CellEnter and Click both refresh, so the value grid follows a row change made by
        ' keyboard or by mouse.
        AggiornaElencoValoriTabellaSelezionata()
    End Sub

    Private Sub dgvTabelle_Click(sender As Object, e As EventArgs) Handles dgvTabelle.Click
        AggiornaElencoValoriTabellaSelezionata()
    End Sub

#End Region

#Region "ValoriTabellaMOVT"
    Private Sub dgvValori_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvValori.CellValueChanged
        ' Skips header events and unfilled cells, such as the moment column 0 is written before
        ' column 1 during a refresh.
        If e.RowIndex < 0 OrElse dgvValori.Item(1, e.RowIndex).Value Is Nothing Then
            Exit Sub
        End If
        ' Devo Verificare che il valore inserito sia un valore compreso tra [0-65535]
        If dgvValori.Item(1, e.RowIndex).Value.ToString = String.Empty Then dgvValori.Item(1, e.RowIndex).Value = "0"
        ' Imposto tutto a zero eliminando tutti i valori che non sono "numeri"
        For i = 0 To dgvValori.Item(1, e.RowIndex).Value.ToString.Length - 1
            ' Se il carattere iniziale non è compreso tra [0-9] faccio diventare tutto 0 e esco
            If Asc(dgvValori.Item(1, e.RowIndex).Value.ToString.Substring(i, 1)) < 48 Or
                Asc(dgvValori.Item(1, e.RowIndex).Value.ToString.Substring(i, 1)) > 57 Then
                ' Any character outside ASCII 48-57 rejects the whole value: "12a" and "-5" both
                ' become "0", while "00042" passes. Setting the cell raises this handler again
                ' with "0", and that nested call stores "0" in the working copy.
                dgvValori.Item(1, e.RowIndex).Value = "0"
                Exit Sub
            End If
        Next


        ' Only digit strings get here, so Val reads them whole: "65535" is kept, "65536" becomes
        ' "0". The value is stored in the table on dgvTabelle's current row.
        If Val(dgvValori.Item(1, e.RowIndex).Value.ToString) > 65535 Then
            dgvValori.Item(1, e.RowIndex).Value = "0"
            Exit Sub
        End If
        ' Reimposto il Valore all'interno della varibile ProgTmp
        TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(e.RowIndex) = dgvValori.Item(1, e.RowIndex).Value.ToString

    End Sub

    Private Sub btnAddTable_Click(sender As System.Object, e As System.EventArgs) Handles btnAddTable.Click
        ' Aggiungo una tabella
        Dim Tmp As String
        'Controllo se ho già 999 tabelle perchè non deve accadere in quanto le elenco con 3 cifre per volta.
        If TmpTabelleMOVT.Count >= 999 Then
            'Finito le tabelle disponibili
            MessageBox.Show(ResourcesLang(737), ResourcesLang(21) & " " & ResourcesLang(736), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The default numbers the table one past the count, e.g. "NAME_4" when three exist, since
        ' + is evaluated before &. A cancelled InputBox returns an empty string and adds nothing.
        Tmp = InputBox(ResourcesLang(726), ResourcesLang(734), "NAME_" & TmpTabelleMOVT.Count + 1)
        If Tmp <> String.Empty Then
            TmpTabelleMOVT.Add(New StrutturaTabelleMOVT)
            ' Names longer than 12 characters keep only their first 12.
            TmpTabelleMOVT(TmpTabelleMOVT.Count - 1).Nome = If(Tmp.Length > 12, Tmp.Substring(0, 12), Tmp)
            ' The grid is rebuilt before the new last row is made current, and value lookups use
            ' that current row, not the selection.
            AggiornaElencoTabelleMOVT()
            ' Vado a selezionare il nuovo inserito
            dgvTabelle.CurrentCell = dgvTabelle.Item(0, TmpTabelleMOVT.Count - 1)
            dgvTabelle.Item(0, TmpTabelleMOVT.Count - 1).Selected = True
            AggiornaElencoValoriTabellaSelezionata()
        End If
    End Sub

    Private Sub btnDelTable_Click(sender As System.Object, e As System.EventArgs) Handles btnDelTable.Click
        Try
            Dim PtCell = dgvTabelle.CurrentCellAddress
            If PtCell.Y < 0 Then Exit Sub
            ' The prompt shows the zero-based row index with the name read from the grid.
            If MessageBox.Show(ResourcesLang(729) & " Tab n^ " & CStr(dgvTabelle.CurrentCellAddress.Y) & " " & dgvTabelle.Item(0, dgvTabelle.CurrentCellAddress.Y).Value.ToString,
                               ResourcesLang(23) & " " & ResourcesLang(736), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Later tables shift up by one, and the rebuild below realigns grid rows with list
                ' indexes.
                TmpTabelleMOVT.RemoveAt(dgvTabelle.CurrentCellAddress.Y)
                AggiornaElencoTabelleMOVT()
                ' Seleziono l'elemento precedente 
                If dgvTabelle.CurrentCellAddress.Y > TmpTabelleMOVT.Count - 1 Then
                    ' Runs only when the current row index is past the end of the shortened list,
                    ' selecting the new last row.
                    dgvTabelle.Item(0, TmpTabelleMOVT.Count - 1).Selected = True
                End If
                AggiornaElencoValoriTabellaSelezionata()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An error closes the form without copying back, discarding the working copy.
            Me.Close()
        End Try
    End Sub

    Private Sub btnInsValue_Click(sender As System.Object, e As System.EventArgs) Handles btnInsValue.Click
        Dim Index As Integer
        ' A table holds at most 65535 values; btnAddValue keeps the same limit.
        If TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count >= 65535 Then
            MessageBox.Show(ResourcesLang(730), ResourcesLang(20) & " " & ResourcesLang(262), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Index = dgvValori.CurrentCellAddress.Y
        ' With no current value row the new value is inserted at position 0.
        If Index < 0 Then Index = 0
        ' Setting the upper bound to the old count grows the array by one, leaving Nothing in the
        ' new last slot.
        ReDim Preserve TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count)
        ' Shifts values from Index onward down one slot. Example: [5,7,9] with Index 1 grows to
        ' [5,7,9,Nothing], shifts to [5,7,7,9], then slot 1 becomes "0", giving [5,0,7,9].
        For i = TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count - 1 To Index + 1 Step -1
            TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(i) = TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(i - 1)
        Next
        TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(Index) = "0"
        AggiornaElencoValoriTabellaSelezionata()
        dgvValori.Item(1, Index).Selected = True
    End Sub

    Private Sub btnAddValue_Click(sender As System.Object, e As System.EventArgs) Handles btnAddValue.Click
        If TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count >= 65535 Then
            MessageBox.Show(ResourcesLang(730), ResourcesLang(20) & " " & ResourcesLang(262), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ReDim Preserve TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count)
        ' The appended slot is the new last index, so it gets "0" and the refreshed grid selects
        ' it.
        TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count - 1) = "0"
        AggiornaElencoValoriTabellaSelezionata()
        dgvValori.Item(1, TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count - 1).Selected = True
    End Sub

    Private Sub btnDelValue_Click(sender As System.Object, e As System.EventArgs) Handles btnDelValue.Click
        Try
            ' This button never takes a table below one value, and this check runs before the
            ' current-row test.
            If TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count = 1 Then
                MessageBox.Show(ResourcesLang(732), ResourcesLang(23) & " " & ResourcesLang(262), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If dgvValori.CurrentCellAddress.Y < 0 Then Exit Sub
            ' The prompt numbers the value from 1, while column 0 of the grid counts from 0.
            If MessageBox.Show(ResourcesLang(733) & " Val n^ " & dgvValori.CurrentCellAddress.Y + 1,
                               ResourcesLang(23) & " " & ResourcesLang(262), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Moves each later value up one slot. Example: deleting position 1 of [5,0,7,9]
                ' gives [5,7,9,9], and the ReDim below trims it to [5,7,9].
                For i = dgvValori.CurrentCellAddress.Y To TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count - 2
                    TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(i) = TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(i + 1)
                Next
                Dim Index As Integer = dgvValori.CurrentCellAddress.Y
                ' An upper bound of Count-2 shrinks the array by one, dropping the duplicated last
                ' slot.
                ReDim Preserve TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore(TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count - 2)
                AggiornaElencoValoriTabellaSelezionata()
                ' Keeps the selection at the same position, or on the new last value when the
                ' deleted one was last.
                If Index > TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count - 1 Then
                    dgvValori.Item(1, TmpTabelleMOVT(dgvTabelle.CurrentCellAddress.Y).Valore.Count - 1).Selected = True
                Else
                    dgvValori.Item(1, Index).Selected = True
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' As in btnDelTable, an error closes the form and the working copy is lost.
            Me.Close()
        End Try

    End Sub

#End Region

End Class
