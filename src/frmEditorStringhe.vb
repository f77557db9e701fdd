' Provides a grid editor for the strings of the variable ElencoVariabili(SelectVar), with one set
' of columns per language and a layout chosen by the type text in frmVariabile.cmbTipoVar.
' CaricaStringhe fills the grid from LingueStr when the form loads. The user then edits cells,
' inserts special characters from the list view, or pastes text, and SalvaStringhe writes the
' cells back before the form closes. Each edit or selection change redraws a preview of the
' selected cell through DisegnaAnteprima, except while the shared flag FlgOnLoad is set during
' loading. Option Compare Text makes every string comparison here case-insensitive, so a type text
' of "str" also matches "STR".
Option Compare Text
Public Class frmEditorStringhe
    ''' <summary>
    ''' Caret position in the cell text where the next special character is inserted. CellLeave sets
    ''' it from the cell editor, SelectionChanged resets it to 0, and each insertion moves it
    ''' forward by one.
    ''' </summary>
    Dim SelectionStart As Integer
    ''' <summary>
    ''' Form-local buffer filled by Cut and Copy and read once by Paste. It is separate from the
    ''' system clipboard, which Cut and Copy never write to.
    ''' </summary>
    Private TestiCelle As String

    Private Sub tsbAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving always closes the form, including after SalvaStringhe has shown an error and closed
    ''' it already.
    ''' </summary>
    Private Sub tsbSalva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSalva.Click
        SalvaStringhe()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the grid back into the current variable, using the same column layout that
    ''' CaricaStringhe builds.
    ''' </summary>
    Private Sub SalvaStringhe()
        'Questa procedura salva le strighe di una variabile selezionata
        Dim drw As DataGridViewRow
        Try
            ' Commits a pending in-place edit so the typed text is in the cell's Value before it
            ' is read.
            If dgvStringhe.IsCurrentCellInEditMode Then
                dgvStringhe.EndEdit()
            End If
            With ElencoVariabili(SelectVar)
                For Each drw In dgvStringhe.Rows
                    For i As Integer = 1 To .LingueStr.Count
                        ' For STR and TACHI, column i holds language i-1 and row r holds string r.
                        ' A cell that is Nothing keeps the stored string unchanged.
                        If frmVariabile.cmbTipoVar.Text = "STR" Or frmVariabile.cmbTipoVar.Text = "TACHI" Then
                            If dgvStringhe(i, drw.Index).Value IsNot Nothing Then
                                .LingueStr(i - 1).ElencoStringheV(drw.Index) = dgvStringhe(i, drw.Index).Value.ToString
                            End If
                        Else
                            ' Otherwise only the bit chosen in cmbBitIndex is written, with index
                            ' 0 used when nothing is selected. Each language uses two columns: the
                            ' bit-0 text in ElencoStringheF and the bit-1 text in ElencoStringheV.
                            ' For example, language 1 (i = 2) uses columns 3 and 4.
                            Dim BitIndex As Integer = If(frmVariabile.cmbBitIndex.SelectedIndex < 0, 0, frmVariabile.cmbBitIndex.SelectedIndex)
                            If dgvStringhe((i - 1) * 2 + 1, drw.Index).Value Is Nothing Then
                                .LingueStr(i - 1).ElencoStringheF(BitIndex) = String.Empty
                            Else
                                .LingueStr(i - 1).ElencoStringheF(BitIndex) = dgvStringhe((i - 1) * 2 + 1, drw.Index).Value.ToString
                            End If
                            If dgvStringhe((i - 1) * 2 + 2, drw.Index).Value Is Nothing Then
                                .LingueStr(i - 1).ElencoStringheV(BitIndex) = String.Empty
                            Else
                                .LingueStr(i - 1).ElencoStringheV(BitIndex) = dgvStringhe((i - 1) * 2 + 2, drw.Index).Value.ToString
                            End If
                        End If
                    Next
                Next
            End With

        Catch ex As Exception : MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error) : Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the grid's columns and rows from the current variable and formats the columns.
    ''' </summary>
    Private Sub CaricaStringhe()
        'Questa procedura carica le stringhe associate alla Variabile selezionata
        Try
            ' questa procedura visualizza nella griglia le stringhe associate alla Variabile scelta                
            With ElencoVariabili(SelectVar)
                dgvStringhe.Columns.Clear()
                ' Column 0 is the key column. With three languages, the grid gets 4 columns for
                ' STR/TACHI and 7 columns for the bit layout.
                dgvStringhe.Columns.Add("IdStr", "IdStr")
                For i As Integer = 0 To .LingueStr.Count - 1
                    If frmVariabile.cmbTipoVar.Text = "STR" Or frmVariabile.cmbTipoVar.Text = "TACHI" Then
                        dgvStringhe.Columns.Add(Lingue(i), Lingue(i))
                    Else
                        dgvStringhe.Columns.Add(Lingue(i) & "-False", Lingue(i) & " - Bit = 0")
                        dgvStringhe.Columns.Add(Lingue(i) & "-True", Lingue(i) & " - Bit = 1")
                    End If

                Next
                dgvStringhe.Rows.Clear()
                ' When the variable has no languages, or the first language has no strings, only
                ' the empty columns remain. The column formatting below is also skipped in that
                ' case.
                If .LingueStr.Count = 0 OrElse .LingueStr(0).ElencoStringheV Is Nothing OrElse Convert.ToInt32(.LingueStr(0).ElencoStringheV.Count) = 0 Then Exit Sub
                If frmVariabile.cmbTipoVar.Text = "STR" Or frmVariabile.cmbTipoVar.Text = "TACHI" Then
                    ' The row count comes from the first language's string list. The bit layout
                    ' always shows a single row for the selected bit.
                    dgvStringhe.Rows.Add(Convert.ToInt32(.LingueStr(0).ElencoStringheV.Count))
                Else
                    dgvStringhe.Rows.Add()
                End If
                For Each drw As DataGridViewRow In dgvStringhe.Rows
                    If frmVariabile.cmbTipoVar.Text = "STR" Or frmVariabile.cmbTipoVar.Text = "TACHI" Then
                        dgvStringhe(0, drw.Index).Value = drw.Index.ToString
                    Else
                        Dim BitIndex As Integer = If(frmVariabile.cmbBitIndex.SelectedIndex < 0, 0, frmVariabile.cmbBitIndex.SelectedIndex)
                        dgvStringhe(0, drw.Index).Value = "Bit " & BitIndex.ToString
                        ' Columns alternate in colour: odd columns are bit 0 (IndianRed) and even
                        ' columns are bit 1 (GreenYellow).
                        For j As Integer = 1 To dgvStringhe.ColumnCount - 1 Step 2
                            dgvStringhe.Columns(j).DefaultCellStyle.BackColor = Color.IndianRed
                            dgvStringhe.Columns(j + 1).DefaultCellStyle.BackColor = Color.GreenYellow
                        Next
                    End If
                    For i As Integer = 1 To .LingueStr.Count
                        If frmVariabile.cmbTipoVar.Text = "STR" Or frmVariabile.cmbTipoVar.Text = "TACHI" Then
                            dgvStringhe(i, drw.Index).Value = .LingueStr(i - 1).ElencoStringheV(drw.Index)
                        Else
                            Dim BitIndex As Integer = If(frmVariabile.cmbBitIndex.SelectedIndex < 0, 0, frmVariabile.cmbBitIndex.SelectedIndex)
                            dgvStringhe((i - 1) * 2 + 1, drw.Index).Value = .LingueStr(i - 1).ElencoStringheF(BitIndex)
                            dgvStringhe((i - 1) * 2 + 2, drw.Index).Value = .LingueStr(i - 1).ElencoStringheV(BitIndex)
                        End If
                    Next
                Next
                ' Column 0 is read-only and narrow. Every column is centred, and this MiddleCenter
                ' alignment is what EditingControlShowing checks before attaching the key and text
                ' handlers.
                For Each column As DataGridViewColumn In dgvStringhe.Columns
                    If column.Index = 0 Then
                        column.ReadOnly = True
                        column.Width = 50

                    Else
                        column.Width = 280
                        column.Resizable = DataGridViewTriState.True
                    End If
                    column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    column.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Sets the localized captions through ResourcesLang, appending the keyboard shortcut that
    ''' KeyDown handles for each action.
    ''' </summary>
    Private Sub AggiornaTesti()
        Me.Text = ResourcesLang(265)
        tsbAnnulla.Text = ResourcesLang(10) & " [ESC]"
        tsbSalva.Text = ResourcesLang(613) & " [ENTER]"
        tsbPrima.Text = ResourcesLang(25) & " [F5]"
        tsbPrecedente.Text = ResourcesLang(26) & " [UP]"
        tsbSuccessiva.Text = ResourcesLang(27) & " [DOWN]"
        tsbUltima.Text = ResourcesLang(28) & " [F6]"
        tsbTaglia.Text = ResourcesLang(12) & " [CTRL + X]"
        tsbCopia.Text = ResourcesLang(13) & " [CTRL + C]"
        tsbIncolla.Text = ResourcesLang(14) & " [CTRL + V]"
        lblCaratteriSpeciali.Text = ResourcesLang(478)
        tslAnteprima.Text = ResourcesLang(449) & " : "
        ssbTastiera.Items.Clear()
        ssbTastiera.Items.Add(ResourcesLang(77) & " : " & ResourcesLang(80) & " [F1]")
        ssbTastiera.Items.Add(ResourcesLang(77) & " : " & ResourcesLang(81) & " [F2]")
        ' The keyboard choice is restored from the saved setting only when SetCaratteri is 1.
        ' Assigning SelectedIndex here raises SelectedIndexChanged, which saves the setting again.
        ssbTastiera.SelectedIndex = If(Terminale.SetCaratteri = 1, My.Settings.Tastiera, 0)
        ToolTipHelp.SetToolTip(lblCaratteriSpeciali, ResourcesLang(478) & " [CTRL + ...]")
        ToolTipHelp.SetToolTip(btnTastCirillico, ResourcesLang(1101) & " [F7]")
    End Sub

    Private Sub frmEditorStringhe_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Any combination that includes Alt is ignored.
        If e.Alt Then Exit Sub
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.X
                    tsbTaglia_Click(sender, e)
                Case Keys.C
                    tsbCopia_Click(sender, e)
                Case Keys.V
                    tsbIncolla_Click(sender, e)
            End Select
        End If
        ' Control combinations also reach this Select, so Ctrl+Enter saves and Ctrl+Escape
        ' cancels, just as the plain keys do.
        Select Case e.KeyCode
            Case Keys.Escape ' Esci senza salvare
                tsbAnnulla_Click(sender, e)
            Case Keys.Enter ' Applica le modifiche
                tsbSalva_Click(sender, e)
            Case Keys.F1
                ' F1 and F2 switch between the two keyboard entries only when SetCaratteri is 1,
                ' which is also when ssbTastiera is visible.
                If Terminale.SetCaratteri = 1 Then
                    ssbTastiera.SelectedIndex = 0
                End If
            Case Keys.F2
                If Terminale.SetCaratteri = 1 Then
                    ssbTastiera.SelectedIndex = 1
                End If
            Case Keys.F5
                tsbPrima_Click(sender, e)
            Case Keys.F6
                tsbUltima_Click(sender, e)
            Case Keys.F7
                If Terminale.SetCaratteri = 1 Then
                    btnTastCirillico_Click(sender, e)
                End If
            Case Keys.F11
                Try

                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "StringEditor.htm")
                Catch ex As Exception : MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' FlgOnLoad stays set while the grid is filled, so the CellValueChanged and SelectionChanged
    ''' handlers skip the preview. CaricaStringhe must run after the lists and captions are
    ''' prepared.
    ''' </summary>
    Private Sub frmEditorStringhe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FlgOnLoad = True
        Me.Icon = SceltaIconaForm()
        ssbTastiera.Visible = If(Terminale.SetCaratteri = 0, False, True)
        btnTastCirillico.Visible = If(Terminale.SetCaratteri = 0, False, True)
        AggiornaTesti()
        AggiornaCaratteriSpeciali()
        CaricaStringhe()
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Fills the list view in three groups. Items 0-7 use images 0-7. When CanOpen and
    ''' DisplayColori are both set, 11 items from IdChar_Arial_Norv use images 8-18. Finally, 96
    ''' items with codes 160-255 use images 19-114. The image indices do not depend on whether the
    ''' middle group is shown.
    ''' </summary>
    Public Sub AggiornaCaratteriSpeciali()
        lwCaratteriSpeciali.Items.Clear()
        lwCaratteriSpeciali.SmallImageList = If(Terminale.SetCaratteri = 0, MDIMain.ImgCarStandard, MDIMain.ImgCarCirillico)
        lwCaratteriSpeciali.LargeImageList = If(Terminale.SetCaratteri = 0, MDIMain.ImgCarStandard, MDIMain.ImgCarCirillico)
        For i As Integer = 0 To 7
            lwCaratteriSpeciali.Items.Add(i.ToString)
            lwCaratteriSpeciali.Items(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = i
        Next
        If Terminale.CanOpen And Terminale.DisplayColori Then
            For j As Integer = 0 To 10
                lwCaratteriSpeciali.Items.Add(IdChar_Arial_Norv(j).ToString)
                lwCaratteriSpeciali.Items(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = j + 8
            Next
        End If
        For i As Integer = 0 To 95
            lwCaratteriSpeciali.Items.Add((160 + i).ToString)
            lwCaratteriSpeciali.Items(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = i + 19
        Next
    End Sub

    Private Sub lwCaratteriSpeciali_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lwCaratteriSpeciali.MouseClick
        For Each item As ListViewItem In lwCaratteriSpeciali.SelectedItems
            ' The code inserted is TrovaIdCarattere of the item's position plus that position.
            AggiungiCarSpecialeTabella(TrovaIdCarattere(item.Index) + item.Index)
        Next
    End Sub

    ''' <summary>
    ''' Inserts one character into the first selected cell only, because of the Exit For below. It
    ''' does nothing when that cell is in the key column.
    ''' </summary>
    Private Sub AggiungiCarSpecialeTabella(ByVal IdChar As Integer)
        'Questa procedura aggiunge un carattere speciale alla stringe di testo                
        Dim testo As String
        For Each cell As DataGridViewCell In dgvStringhe.SelectedCells
            If cell.ColumnIndex = 0 Then Exit For
            ' EditedFormattedValue includes text that is still being edited and has not been
            ' committed.
            testo = cell.EditedFormattedValue.ToString
            ' A caret position beyond the text restarts insertion at the beginning. For example,
            ' with SelectionStart 5 and text "AB", the character is inserted at position 0.
            If SelectionStart > testo.Length Then SelectionStart = 0
            ' CByte requires IdChar to be between 0 and 255. Because SelectionStart advances by
            ' one each time, repeated clicks on "AB" starting from caret 1 insert characters at
            ' positions 1, 2, 3 and so on, keeping them in click order.
            testo = testo.Insert(SelectionStart, Chr(CByte(IdChar)))
            SelectionStart += 1
            dgvStringhe(cell.ColumnIndex, cell.RowIndex).Value = testo
            If dgvStringhe(cell.ColumnIndex, cell.RowIndex).Value Is Nothing = False Then DisegnaAnteprima(dgvStringhe(cell.ColumnIndex, cell.RowIndex).Value.ToString, picAnteprima, picAnteprima.BackColor, 0, "0")
            Exit For
        Next
    End Sub

  ''' <summary>
  ''' Stores the editor's caret position before the cell loses focus, so a later click in the
  ''' special-character list inserts at that point.
  ''' </summary>
  Private Sub dgvStringhe_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStringhe.CellLeave
        Dim txbx As Control = dgvStringhe.EditingControl
        If TypeOf txbx Is DataGridViewTextBoxEditingControl Then
            SelectionStart = DirectCast(txbx, DataGridViewTextBoxEditingControl).SelectionStart
        End If
    End Sub

    Private Sub dgvStringhe_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStringhe.CellValueChanged
        If FlgOnLoad Then Exit Sub
        AggiornaAnteprima()
    End Sub

    Private Sub dgvStringhe_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvStringhe.SelectionChanged
        ' Any change of selection sends the next insertion to the start of the text.
        SelectionStart = 0
        If FlgOnLoad Then Exit Sub
        AggiornaAnteprima()
    End Sub
    ''' <summary>
    ''' Redraws the preview once for each selected cell, so with several cells selected the last one
    ''' enumerated is what stays shown. An empty cell draws an empty string.
    ''' </summary>
    Private Sub AggiornaAnteprima()
        For Each cell As DataGridViewCell In dgvStringhe.SelectedCells
            If dgvStringhe(cell.ColumnIndex, cell.RowIndex).Value Is Nothing Then
                DisegnaAnteprima(String.Empty, picAnteprima, picAnteprima.BackColor, 0, "0")
            Else
                DisegnaAnteprima(dgvStringhe(cell.ColumnIndex, cell.RowIndex).Value.ToString, picAnteprima, picAnteprima.BackColor, 0, "0")
            End If
        Next
    End Sub

    Private Sub tsbPrima_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbPrima.Click
        ' The navigation buttons move within the current column. Previous and Next stop at the
        ' first and last rows.
        dgvStringhe.CurrentCell = dgvStringhe(dgvStringhe.CurrentCellAddress.X, 0)
    End Sub
    Private Sub tsbPrecedente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbPrecedente.Click
        If dgvStringhe.CurrentCellAddress.Y <= 0 Then Exit Sub
        dgvStringhe.CurrentCell = dgvStringhe(dgvStringhe.CurrentCellAddress.X, dgvStringhe.CurrentCellAddress.Y - 1)
    End Sub
    Private Sub tsbSuccessiva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSuccessiva.Click
        If dgvStringhe.CurrentCellAddress.Y >= (dgvStringhe.RowCount - 1) Then Exit Sub
        dgvStringhe.CurrentCell = dgvStringhe(dgvStringhe.CurrentCellAddress.X, dgvStringhe.CurrentCellAddress.Y + 1)
    End Sub
    Private Sub tsbUltima_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbUltima.Click
        dgvStringhe.CurrentCell = dgvStringhe(dgvStringhe.CurrentCellAddress.X, dgvStringhe.RowCount - 1)
    End Sub

    ''' <summary>
    ''' Each selected non-key cell is prepended to the buffer followed by CR and then blanked. For
    ''' example, cells enumerated as A then B give "B" CR "A" CR, and the trailing CR is then
    ''' removed.
    ''' </summary>
    Private Sub tsbTaglia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbTaglia.Click
        ' Copia il testo delle celle selezionate nella variabile TestiCelle e
        ' rimuove il testo dalle celle selezionate
        TestiCelle = String.Empty
        For Each cell As DataGridViewCell In dgvStringhe.SelectedCells
            If cell.ColumnIndex > 0 Then
                TestiCelle = If(cell.Value Is Nothing, String.Empty, cell.Value.ToString) & vbCr & TestiCelle
                cell.Value = String.Empty
            End If
        Next
        If TestiCelle.EndsWith(vbCr) Then TestiCelle = TestiCelle.Remove(TestiCelle.Length - 1, 1)
        AggiornaAnteprima()
    End Sub
    ''' <summary>
    ''' Works the same way as Cut but leaves the cells unchanged.
    ''' </summary>
    Private Sub tsbCopia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbCopia.Click
        'Copia il testo delle celle selezionate nella variabile TestiCelle
        TestiCelle = String.Empty
        For Each cell As DataGridViewCell In dgvStringhe.SelectedCells
            If cell.ColumnIndex > 0 Then TestiCelle = If(cell.Value Is Nothing, String.Empty, cell.Value.ToString) & vbCr & TestiCelle
        Next
        If TestiCelle.EndsWith(vbCr) Then TestiCelle = TestiCelle.Remove(TestiCelle.Length - 1, 1)
    End Sub

    Private Sub tsbIncolla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbIncolla.Click
        'Questa procedura incolla il testo contenuto in TestiCelle nella prima cella selezionata
        Dim ClipboardText As String = If(TestiCelle <> String.Empty, TestiCelle, Clipboard.GetText)
        Dim CellRow As Integer = 0 ' Indice della riga
        TestiCelle = String.Empty
        If ClipboardText = String.Empty Then Exit Sub
        If dgvStringhe.SelectedCells.Count <= 0 Then Exit Sub
        Dim NewLine() As Char = {ControlChars.Tab, ControlChars.Lf, ControlChars.Cr}
        ' Tab, LF and CR all separate values, and empty pieces are skipped. For example, "x" CR LF
        ' "y" splits into "x", "" and "y", so "x" goes into the selected row and "y" into the row
        ' below it.
        Dim Testi() As String = ClipboardText.Split(NewLine)
        For i As Integer = 0 To Testi.Count - 1
            If Testi(i) <> vbLf And Testi(i) <> vbCr And Testi(i) <> String.Empty Then
                Dim cell As DataGridViewCell = dgvStringhe.SelectedCells(0)
                ' Pasting runs down the column of the first selected cell. It stops at the last
                ' row, and it writes nothing when that cell is in the key column.
                If cell.RowIndex + CellRow > dgvStringhe.RowCount - 1 Then Exit For
                If cell.ColumnIndex = 0 Then Exit For
                dgvStringhe(cell.ColumnIndex, cell.RowIndex + CellRow).Value = Testi(i)
                CellRow += 1
            End If
        Next
        AggiornaAnteprima()
    End Sub

    ''' <summary>
    ''' Attached to the cell editor's KeyPress. When the second keyboard entry is selected, it
    ''' replaces the typed character with the code returned by Converti_Cirillico. A typed code of 0
    ''' is swallowed.
    ''' </summary>
    Private Sub CheckCell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim Kar As Integer
        Dim KarCirillico As Integer
        Kar = Asc(e.KeyChar)
        If ssbTastiera.SelectedIndex = 1 Then
            KarCirillico = Converti_Cirillico(Asc(e.KeyChar)) ' Gestione Cirillico per valore diverso < 128
            e.KeyChar = Chr(KarCirillico)
        End If
        If Kar = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Attached to the cell editor's TextChanged, so the preview follows each keystroke before the
    ''' edit is committed.
    ''' </summary>
    Private Sub TextChangedCell(ByVal sender As Object, ByVal e As System.EventArgs)
        If dgvStringhe.EditingControl.Text Is Nothing Then
            DisegnaAnteprima(String.Empty, picAnteprima, picAnteprima.BackColor, 0, "0")
        Else
            DisegnaAnteprima(dgvStringhe.EditingControl.Text, picAnteprima, picAnteprima.BackColor, 0, "0")
        End If
    End Sub


    Private Sub dgvStringhe_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvStringhe.EditingControlShowing
        ' Questa procedura imposta la gestione del textbox su un controllo con gestione 256 caratteri e standard
        Try
            ' The grid reuses its editing control, so the handlers are removed before being added
            ' to prevent a second attachment and duplicate calls.
            If e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                RemoveHandler e.Control.KeyPress, AddressOf CheckCell
                RemoveHandler e.Control.TextChanged, AddressOf TextChangedCell
                AddHandler e.Control.KeyPress, AddressOf CheckCell
                AddHandler e.Control.TextChanged, AddressOf TextChangedCell
            Else
                RemoveHandler e.Control.KeyPress, AddressOf CheckCell
                RemoveHandler e.Control.TextChanged, AddressOf TextChangedCell
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the chosen keyboard in the user settings and refreshes the main status strip.
    ''' </summary>
    Private Sub ssbTastiera_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ssbTastiera.SelectedIndexChanged
        My.Settings.Tastiera = ssbTastiera.SelectedIndex
        My.Settings.Save()
        AggiornaStatusStripMain()

    End Sub

   Private Sub btnTastCirillico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTastCirillico.Click
      frmTabellaCirillico.Show()
   End Sub
End Class
