' Edits the symbolic name and comment of each operand in a grid that shows one category at a time,
' chosen by the checked button of CheckSetSimbolici. Load copies ElencoOperandi into
' TmpElencoOperandi. Edits, category switches, pastes and imports all land in that copy through
' SalvaDGV and AggiornaDGV, and only OK writes it back. The shared FlgOnLoad flag is set while the
' grid is rebuilt so the cell-change handlers ignore those writes. Bit symbols in ElencoBIT_DATA
' are changed in place rather than through the copy. Option Compare Text makes = and <> on strings
' ignore case.
Option Compare Text
Imports System.IO

''' <summary>
'''     Gestione degli operandi simbolici
''' </summary>
Public Class frmEditorSimbolico
    ''' <summary>
    ''' Symbol column value taken before an edit or a pasted write, so ControllaValoreUnivoco can
    ''' put it back when the new symbol turns out to be a duplicate.
    ''' </summary>
    Dim OldSimbolico As String
    ''' <summary>
    ''' Working copy of ElencoOperandi with the same length and order, holding only Indirizzo,
    ''' Simbolico and Commento. Edits stay here until OK copies them back.
    ''' </summary>
    Dim TmpElencoOperandi As List(Of StrutturaOperandi)

    ''' <summary>
    ''' SalvaDGV first flushes the visible rows into the working copy, then each entry is copied
    ''' back by index, which relies on TmpElencoOperandi having been built from ElencoOperandi in
    ''' the same order. The commit is bracketed by SalvaUndo(3, True) and SalvaUndo(3, False). FlgOK
    ''' is set only when no exception occurred, but the form closes in either case.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        'Salvo per il ripristino
        Try
            SalvaUndo(3, True)
            '
            SalvaDGV()
            For i As Integer = 0 To ElencoOperandi.Count - 1
                ElencoOperandi(i).Simbolico = TmpElencoOperandi(i).Simbolico
                ElencoOperandi(i).Commento = TmpElencoOperandi(i).Commento
                'Vecchi
                IdSimbolico(i) = TmpElencoOperandi(i).Simbolico.ToUpper
            Next
            '
            AggiornaSimbolici()
            '
            SalvaUndo(3, False)
            '
            MessageBox.Show(ResourcesLang(353), ResourcesLang(48), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            FlgOK = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when some symbol or comment differs from ElencoOperandi. Because
    ''' of Option Compare Text, a change in letter case alone is not counted, so such an edit closes
    ''' without asking and is dropped. Answering No leaves the form open.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Dim FlgChange As Boolean = False
        For i As Integer = 0 To ElencoOperandi.Count - 1
            If ElencoOperandi(i).Simbolico <> TmpElencoOperandi(i).Simbolico OrElse ElencoOperandi(i).Commento <> TmpElencoOperandi(i).Commento Then
                FlgChange = True
                Exit For
            End If
        Next
        If FlgChange Then
            If MessageBox.Show(ResourcesLang(1398), ResourcesLang(48), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If
        FlgOnLoad = False
        Me.Close()
    End Sub

    Private Sub btnCerca_Click(sender As System.Object, e As System.EventArgs) Handles btnCerca.Click
        Cerca_Indirizzo()
    End Sub

    ''' <summary>
    ''' Builds the address from the prefix chosen in cmbCerca and the typed number left-padded to
    ''' two digits, so "5" becomes "05" after the prefix. The match against TmpElencoOperandi
    ''' ignores case. On a hit it checks the category button whose Tag starts with the part before
    ''' Separatore, rebuilds the grid for that category and scrolls to the row.
    ''' </summary>
    Private Sub Cerca_Indirizzo()
        Try
            lblNonTrovato.Visible = False
            If txtCerca.Text = String.Empty Then Exit Sub
            txtCerca.Text = txtCerca.Text.PadLeft(2, "0"c)
            Dim Flg As Boolean = False
            ' Only the first matching address is handled; the sub exits right after it.
            For i As Integer = 0 To TmpElencoOperandi.Count - 1
                If TmpElencoOperandi(i).Indirizzo = cmbCerca.Text & txtCerca.Text.ToUpper Then
                    For Each c As Control In KryptonSplitContainerSimb.Panel2.Controls
                        If TypeOf c Is ComponentFactory.Krypton.Toolkit.KryptonCheckButton Then
                            Dim o As ComponentFactory.Krypton.Toolkit.KryptonCheckButton = CType(c, ComponentFactory.Krypton.Toolkit.KryptonCheckButton)
                            If o.Tag.ToString.StartsWith(TmpElencoOperandi(i).Indirizzo.Substring(0, TmpElencoOperandi(i).Indirizzo.IndexOf(Separatore))) Then
                                o.Checked = True
                                Flg = True
                                '
                                SalvaDGV()
                                ' The rebuild is preceded by SalvaDGV so edits in the category
                                ' being left stay in the working copy. False keeps
                                ' TmpElencoOperandi as it is.
                                AggiornaDGV(False)
                                '
                                Dim index As Integer = CInt(TmpElencoOperandi(i).Indirizzo.Substring(TmpElencoOperandi(i).Indirizzo.IndexOf(Separatore) + 1))
                                ' The number after Separatore is used directly as the grid row,
                                ' which holds when the category's addresses appear in order from
                                ' 0. With option 11 of Terminale.Opzioni set, numbers 10000 to
                                ' 10006 map onto the last seven DATA rows: with NumDATA = 1000,
                                ' 10000 becomes 993 and 10006 becomes 999.
                                If Terminale.Opzioni(11) And (index >= 10000 And index <= 10006) Then index = index + NumDATA - 10007
                                dgvEditorSimbolico.FirstDisplayedScrollingRowIndex = index
                                ' Selecting the found cell and then clearing cell (0,0) leaves
                                ' only the found row highlighted. When the found row is 0, it ends
                                ' up unselected.
                                dgvEditorSimbolico.Item(0, index).Selected = True
                                '
                                dgvEditorSimbolico.Item(0, 0).Selected = False
                                Exit For
                            End If
                        End If
                    Next
                    Exit Sub
                End If
            Next
            'Not found
            If Not Flg Then
                ' Shown only when no address in the working copy matched.
                lblNonTrovato.Visible = True
            End If
        Catch ex As Exception
            ' An error here also closes the form, so edits not yet committed by OK are lost.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the search box numeric. Ctrl+C and Ctrl+V pass through untouched. Only digits from
    ''' either key row, plus Back, Delete, Home, End, Insert, Left and Right, reach the text. Enter
    ''' starts the search and, since it is not in the allowed list, is then swallowed as well.
    ''' </summary>
    Private Sub txtCerca_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCerca.KeyDown
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub
        ' Shift is swallowed here too, so shifted digits never get through even though their key
        ' codes are in the allowed range.
        If e.Alt OrElse e.Control OrElse e.Shift Then e.SuppressKeyPress = True
        If e.KeyCode = Keys.Enter Then Cerca_Indirizzo()
        If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse _
                (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse _
                (e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse _
                 e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse _
                 e.KeyCode = Keys.Insert OrElse _
                 e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right)) Then e.SuppressKeyPress = True
    End Sub

    Private Sub cmbCerca_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbCerca.KeyDown
        If e.KeyCode = Keys.Enter Then Cerca_Indirizzo()
    End Sub

    ''' <summary>
    ''' Shortcuts call the same handlers as the buttons: F1 OK, F2 export, F3 import and Escape
    ''' cancel. F11 opens the help topic from NomeFileHelp, and a failure is reported in a message
    ''' box rather than raised.
    ''' </summary>
    Private Sub frmEditorSimbolico_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1 : btnOK_Click(sender, e)
            Case Keys.F2 : btnEsportaSimbolici_Click(sender, e)
            Case Keys.F3 : btnImportaSimbolici_Click(sender, e)
            Case Keys.Escape : btnAnnulla_Click(sender, e)
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "SymbolicEditor.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub frmEditorSimbolico_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = SceltaIconaForm()
            Me.Text = ResourcesLang(48)
            btnOK.Text = ResourcesLang(613) & " [F1]"
            btnAnnulla.Text = ResourcesLang(9)
            btnCerca.Text = ResourcesLang(351)
            btnEsportaSimbolici.Text = ResourcesLang(1414) & " [F2]"
            btnImportaSimbolici.Text = ResourcesLang(1413) & " [F3]"
            txtCerca.Text = String.Empty
            lblNonTrovato.Text = ResourcesLang(678)
            GroupBoxCerca.Text = ResourcesLang(388)
            cmbCerca.Items.Clear()
            cmbCerca.Items.Add("DATA" & Separatore)
            cmbCerca.Items.Add("FLAG" & Separatore)
            ' KEY is offered unless the terminal has no keys and a display other than "GRAPHIC".
            ' The same test hides chkKEY below.
            If Not (Terminale.Key.Count = 0 And Not Terminale.Display.ToUpper = "GRAPHIC") Then cmbCerca.Items.Add("KEY" & Separatore)
            cmbCerca.Items.Add("SYS" & Separatore)
            If Not Terminale.Leds = "NO" Then cmbCerca.Items.Add("LED" & Separatore)
            If (NumINP + NumExpINP) > 0 Then cmbCerca.Items.Add("INP" & Separatore)
            If (NumOUT + NumExpOUT) > 0 Then cmbCerca.Items.Add("OUT" & Separatore)
            If Not Terminale.Leds = "NO" Then cmbCerca.Items.Add("BLINK" & Separatore)
            chkKEY.Visible = If(Terminale.Key.Count = 0 And Not Terminale.Display.ToUpper = "GRAPHIC", False, True)
            chkLED.Visible = If(Terminale.Leds = "NO", False, True)
            chkBLINK.Visible = If(Terminale.Leds = "NO", False, True)
            chkINPUT.Visible = If((NumINP + NumExpINP) > 0, True, False)
            chkOUTPUT.Visible = If((NumOUT + NumExpOUT) > 0, True, False)
            ' TIM, CNT and FRZ, plus RTF when Terminale.CanOpen is set, are offered only when
            ' VERSIONE_PROGRAMMA is 0.
            If VERSIONE_PROGRAMMA = 0 Then
                cmbCerca.Items.Add("TIM" & Separatore)
                cmbCerca.Items.Add("CNT" & Separatore)
                cmbCerca.Items.Add("FRZ" & Separatore)
                If Terminale.CanOpen Then cmbCerca.Items.Add("RTF" & Separatore)
                chkRTF.Visible = If(Terminale.CanOpen, True, False)
            Else
                chkRTF.Visible = False
            End If
            chkTIM.Visible = If(VERSIONE_PROGRAMMA = 0, True, False)
            chkFRZ.Visible = If(VERSIONE_PROGRAMMA = 0, True, False)
            chkCNT.Visible = If(VERSIONE_PROGRAMMA = 0, True, False)
            ' chkBloccoSimbolici checked means editing is allowed, the inverse of
            ' Terminale.Flg_Block_Simb. While it is locked, both OK and the grid are disabled.
            chkBloccoSimbolici.Checked = Not Terminale.Flg_Block_Simb
            chkBloccoSimbolici.Text = ResourcesLang(If(Terminale.Flg_Block_Simb, 1290, 1291))
            Terminale.Flg_Block_Simb = Not chkBloccoSimbolici.Checked
            btnOK.Enabled = Not Terminale.Flg_Block_Simb
            dgvEditorSimbolico.Enabled = Not Terminale.Flg_Block_Simb
            ' NVDATA is offered only when Terminale.Microprocessore contains "ARM,SERIES".
            If Terminale.Microprocessore.Contains("ARM,SERIES") Then cmbCerca.Items.Add("NVDATA" & Separatore)
            chkNVDATA.Visible = Terminale.Microprocessore.Contains("ARM,SERIES")
            ' DATA is checked and the first prefix selected before AggiornaDGV runs, because
            ' AggiornaDGV reads the Tag of the checked button and needs one to be checked.
            chkDATA.Checked = True
            cmbCerca.SelectedIndex = 0
            SalvaSimboliciAttuali()
            ' True builds TmpElencoOperandi from ElencoOperandi. This is the only call on this
            ' form that creates the working copy.
            AggiornaDGV(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        Finally
            ' Cleared whatever happened, so the cell handlers start validating only after the
            ' first fill.
            FlgOnLoad = False
        End Try
    End Sub


    ''' <summary>
    ''' Runs on a click of any category button. SalvaDGV stores the rows still on screen, identified
    ''' by their address in column 0, so the result does not depend on which button is now checked.
    ''' AggiornaDGV(False) then fills the grid for the new category from the working copy, while
    ''' FlgOnLoad keeps ControllaValoreUnivoco quiet.
    ''' </summary>
    Private Sub Cambio_Tipo(sender As Object, e As System.EventArgs) Handles chkSYS.Click, chkLED.Click, chkINPUT.Click, chkOUTPUT.Click, chkKEY.Click, chkTIM.Click, chkCNT.Click, chkBLINK.Click, chkFRZ.Click, chkFLAG.Click, chkRTF.Click, chkDATA.Click, chkNVDATA.Click
        FlgOnLoad = True
        '
        SalvaDGV()
        AggiornaDGV(False)
        FlgOnLoad = False
    End Sub

    ''' <summary>
    '''     Salvataggio del DataGridView
    ''' </summary>
    Private Sub SalvaDGV()
        ' Copies columns 1 and 2 of each row into the TmpElencoOperandi entry found through
        ' IdOperandi for the row's address in column 0. Empty cells are first set to an empty
        ' string, so the stored symbol and comment are never Nothing.
        For i As Integer = 0 To dgvEditorSimbolico.RowCount - 1
            ' Stops at the first row without an address. AggiornaDGV fills rows from the top, so
            ' any rows after that one are unused.
            If dgvEditorSimbolico.Item(0, i).Value Is Nothing Then Exit Sub '& Per salvare solo quelli significativi
            If dgvEditorSimbolico.Item(1, i).Value Is Nothing Then dgvEditorSimbolico.Item(1, i).Value = String.Empty
            If dgvEditorSimbolico.Item(2, i).Value Is Nothing Then dgvEditorSimbolico.Item(2, i).Value = String.Empty
            If dgvEditorSimbolico.Item(1, i).Value Is Nothing Then
                TmpElencoOperandi(IdOperandi(dgvEditorSimbolico.Item(0, i).Value.ToString)).Simbolico = String.Empty
            Else
                TmpElencoOperandi(IdOperandi(dgvEditorSimbolico.Item(0, i).Value.ToString)).Simbolico = dgvEditorSimbolico.Item(1, i).Value.ToString
            End If
            If dgvEditorSimbolico.Item(2, i).Value Is Nothing Then
                TmpElencoOperandi(IdOperandi(dgvEditorSimbolico.Item(0, i).Value.ToString)).Commento = String.Empty
            Else
                TmpElencoOperandi(IdOperandi(dgvEditorSimbolico.Item(0, i).Value.ToString)).Commento = dgvEditorSimbolico.Item(2, i).Value.ToString
            End If
        Next
    End Sub

    ''' <summary>
    '''     Aggiornamento del DataGridView
    ''' </summary>
    Private Sub AggiornaDGV(ByVal FlgCaricaTmpEl As Boolean)
        ' Rebuilds the grid for the category named by the checked button's Tag. FlgOnLoad stays
        ' set throughout so the cell-change handlers ignore every write.
        Try
            FlgOnLoad = True
            '
            dgvEditorSimbolico.Rows.Clear()
            '
            Dim Tipo As String = CheckSetSimbolici.CheckedButton.Tag.ToString
            ' TIM and CNT get two rows per unit, so NumTIM = 4 gives 8 rows. BLINK reuses NumLED,
            ' and LED and BLINK get no rows when NumLED is 0. INP and OUT leave the grid empty
            ' when there are no inputs or outputs; the Finally still clears FlgOnLoad.
            Select Case CheckSetSimbolici.CheckedButton.Tag.ToString
                Case "DATA" : dgvEditorSimbolico.Rows.Add(NumDATA)
                Case "FLAG" : dgvEditorSimbolico.Rows.Add(NumFLAG)
                Case "KEY" : dgvEditorSimbolico.Rows.Add(NumKEY)
                Case "SYS" : dgvEditorSimbolico.Rows.Add(NumSYS)
                Case "LED" : If NumLED > 0 Then dgvEditorSimbolico.Rows.Add(NumLED)
                Case "INP"
                    If (NumINP + NumExpINP) = 0 Then Exit Sub
                    dgvEditorSimbolico.Rows.Add(NumINP + NumExpINP)
                Case "OUT"
                    If (NumOUT + NumExpOUT) = 0 Then Exit Sub
                    dgvEditorSimbolico.Rows.Add(NumOUT + NumExpOUT)
                Case "TIM" : dgvEditorSimbolico.Rows.Add(NumTIM * 2)
                Case "CNT" : dgvEditorSimbolico.Rows.Add(NumCNT * 2)
                Case "BLINK" 'BLINK è gestito come un'oggetto di DATA_LED, quindi prendo lo stesso numero di LEDs
                    If NumLED > 0 Then dgvEditorSimbolico.Rows.Add(NumLED)
                Case "FRZ" : dgvEditorSimbolico.Rows.Add(NumFRZ)
                Case "RTF" : dgvEditorSimbolico.Rows.Add(NumRTF)
                Case "NVDATA" : dgvEditorSimbolico.Rows.Add(NumNVDATA)
            End Select
            dgvEditorSimbolico.Columns(0).HeaderText = ResourcesLang(272)
            dgvEditorSimbolico.Columns(1).HeaderText = ResourcesLang(273)
            dgvEditorSimbolico.Columns(2).HeaderText = ResourcesLang(387)
            dgvEditorSimbolico.Columns(3).HeaderText = ResourcesLang(273) & " " & ResourcesLang(190)
            dgvEditorSimbolico.Columns(4).HeaderText = ResourcesLang(101)
            ' Columns 3 and 4, the bit-split toggle and the bit editor, are shown only for DATA.
            dgvEditorSimbolico.Columns(3).Visible = If(CheckSetSimbolici.CheckedButton.Tag.ToString <> "DATA", False, True)
            dgvEditorSimbolico.Columns(4).Visible = If(CheckSetSimbolici.CheckedButton.Tag.ToString <> "DATA", False, True)
            ' On True the copy holds only Indirizzo, Simbolico and Commento; any other field of
            ' StrutturaOperandi keeps its default.
            If FlgCaricaTmpEl Then
                TmpElencoOperandi = New List(Of StrutturaOperandi)
                TmpElencoOperandi.Clear()
                For j As Integer = 0 To ElencoOperandi.Count - 1
                    TmpElencoOperandi.Add(New StrutturaOperandi)
                    TmpElencoOperandi(j).Indirizzo = ElencoOperandi(j).Indirizzo
                    TmpElencoOperandi(j).Simbolico = ElencoOperandi(j).Simbolico
                    TmpElencoOperandi(j).Commento = ElencoOperandi(j).Commento
                Next
            End If
            ' k is the next free row. Matching addresses fill rows in list order, so the row count
            ' chosen above must cover every match. Otherwise writing past the last row raises, and
            ' the catch closes the form.
            Dim k As Integer = 0
            For i As Integer = 0 To ElencoOperandi.Count - 1
                ' And binds tighter than Or. A row matches when its address starts with the Tag
                ' or, for CNT only, when it starts with "COUNTER". StartsWith stays
                ' case-sensitive, unlike =.
                If CheckSetSimbolici.CheckedButton.Tag.ToString = "CNT" And TmpElencoOperandi(i).Indirizzo.StartsWith("COUNTER") _
                    Or TmpElencoOperandi(i).Indirizzo.StartsWith(CheckSetSimbolici.CheckedButton.Tag.ToString) Then
                    dgvEditorSimbolico.Item(0, k).Value = TmpElencoOperandi(i).Indirizzo
                    dgvEditorSimbolico.Item(1, k).Value = TmpElencoOperandi(i).Simbolico
                    dgvEditorSimbolico.Item(2, k).Value = TmpElencoOperandi(i).Commento
                    ' In DATA, words that are split into bits in ElencoBIT_DATA are tinted pale
                    ' green, and column 3 shows text 616 instead of 21.
                    If CheckSetSimbolici.CheckedButton.Tag.ToString = "DATA" Then
                        If ElencoBIT_DATA.ContainsKey(TmpElencoOperandi(i).Indirizzo) Then
                            dgvEditorSimbolico.Rows(k).DefaultCellStyle.BackColor = Color.PaleGreen
                            dgvEditorSimbolico.Item(3, k).Value = ResourcesLang(616)
                        Else
                            dgvEditorSimbolico.Item(3, k).Value = ResourcesLang(21)
                        End If
                    End If
                    dgvEditorSimbolico.Item(4, k).Value = ResourcesLang(101)
                    k += 1
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        Finally
            FlgOnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' Saves the row's symbol whatever column is being edited, since only the symbol is ever
    ''' restored.
    ''' </summary>
    Private Sub dgvEditorSimbolico_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvEditorSimbolico.CellBeginEdit
        'Salvo il vecchio valore per ripristinarlo in caso di simbolico duplicato
        OldSimbolico = dgvEditorSimbolico.Item(1, e.RowIndex).Value.ToString
    End Sub

    ''' <summary>
    ''' Columns 3 and 4 act as buttons on DATA rows. Column 3 toggles the split of the word into
    ''' bits: removing drops its ElencoBIT_DATA entry and calls AggiornaSimbolici, while adding
    ''' creates sixteen entries. Column 4 opens frmSimbolicoBIT for that address through Sel_Elenco
    ''' and refuses when the word is not split. These changes go straight to ElencoBIT_DATA, so
    ''' Cancel does not undo them.
    ''' </summary>
    Private Sub dgvEditorSimbolico_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEditorSimbolico.CellClick
        Dim DgvRowCount As Integer = dgvEditorSimbolico.Rows.Count
        If DgvRowCount < dgvEditorSimbolico.CurrentCellAddress.Y Then Exit Sub
        Dim Indirizzo As String = dgvEditorSimbolico.Item(0, dgvEditorSimbolico.CurrentCellAddress.Y).Value.ToString
        If dgvEditorSimbolico.CurrentCellAddress.X = 3 Then
            If ElencoBIT_DATA.ContainsKey(Indirizzo) Then
                If MessageBox.Show(ResourcesLang(1132) & " " & Indirizzo & " ?", ResourcesLang(273) & " BIT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ElencoBIT_DATA.Remove(Indirizzo)
                    AggiornaSimbolici()
                End If
            Else
                If MessageBox.Show(ResourcesLang(1131) & " " & Indirizzo & " ?", ResourcesLang(273) & " BIT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ElencoBIT_DATA.Add(Indirizzo, New List(Of StrutturaOperandi))
                    '
                    Dim k As Integer = 0
                    ' k runs from 0 to 15 inclusive, giving sixteen bits whose Indirizzo is "0" to
                    ' "15".
                    Do While k <= 15
                        ElencoBIT_DATA(Indirizzo).Add(New StrutturaOperandi)
                        ElencoBIT_DATA(Indirizzo)(k).Indirizzo = k.ToString
                        k += 1
                    Loop
                End If
            End If
        End If
        If dgvEditorSimbolico.CurrentCellAddress.X = 4 Then
            If Not ElencoBIT_DATA.ContainsKey(Indirizzo) Then
                MessageBox.Show(ResourcesLang(758), ResourcesLang(48), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Sel_Elenco = Indirizzo
                frmSimbolicoBIT.ShowDialog()
            End If
        End If
        ' & - Forza il refresh evitando uscite dal campo
        If dgvEditorSimbolico.CurrentCellAddress.X = 3 Or dgvEditorSimbolico.CurrentCellAddress.X = 4 Then
            ' After a click on column 3 or 4 the grid is rebuilt from the working copy so the tint
            ' and column text follow the new state. The scroll position is read first and restored
            ' afterwards, because the rebuild clears all rows.
            dgvEditorSimbolico.Item(1, e.RowIndex).Selected = True
            Dim Riga As Integer = dgvEditorSimbolico.FirstDisplayedScrollingRowIndex
            Dim Colonna As Integer = dgvEditorSimbolico.FirstDisplayedScrollingColumnIndex
            AggiornaDGV(False)
            dgvEditorSimbolico.FirstDisplayedScrollingRowIndex = Riga
            dgvEditorSimbolico.FirstDisplayedScrollingColumnIndex = Colonna
        End If
    End Sub


    ''' <summary>
    ''' Ctrl+V pastes down the column of the first selected cell, only in columns 1 and 2, one piece
    ''' per row, stopping at the last row. Tab, LF and CR all separate pieces and empty pieces are
    ''' skipped. So "A", tab, "B", CR, LF, "C" writes A, B and C into three consecutive rows, not
    ''' across columns.
    ''' </summary>
    Private Sub dgvEditorSimbolico_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvEditorSimbolico.KeyDown
        ' & - CTRL V 
        If e.Control And e.KeyCode = Keys.V Then
            Dim CopiedString As String = Clipboard.GetText()
            If CopiedString = String.Empty Then Exit Sub
            If dgvEditorSimbolico.SelectedCells.Count <= 0 Then Exit Sub
            Dim NewDetailsC As String() = CopiedString.Split(New Char() {ControlChars.Tab, ControlChars.Lf, ControlChars.Cr})
            Dim RowAggiunta As Integer = 0
            For j As Integer = 0 To NewDetailsC.Count - 1
                If NewDetailsC(j) <> ControlChars.Lf And NewDetailsC(j) <> ControlChars.Cr And NewDetailsC(j) <> String.Empty Then
                    Dim Cella As DataGridViewCell = dgvEditorSimbolico.SelectedCells(0)
                    If Cella.RowIndex + RowAggiunta > dgvEditorSimbolico.RowCount - 1 Then Exit For
                    If Cella.ColumnIndex <> 1 And Cella.ColumnIndex <> 2 Then Exit For
                    ' Taken before each write because the write raises CellValueChanged, whose
                    ' duplicate check writes OldSimbolico back.
                    OldSimbolico = dgvEditorSimbolico.Item(Cella.ColumnIndex, Cella.RowIndex + RowAggiunta).Value.ToString
                    dgvEditorSimbolico.Item(Cella.ColumnIndex, Cella.RowIndex + RowAggiunta).Value = NewDetailsC(j)
                    RowAggiunta += 1
                    Cella = Nothing
                End If
            Next j
        End If
        ' - Fine ctrl + v
    End Sub

    ''' <summary>
    ''' The lock goes into Terminale.Flg_Block_Simb at once, not only on OK. Text 1290 is shown
    ''' while locked and 1291 while editable.
    ''' </summary>
    Private Sub chkBloccoSimbolici_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBloccoSimbolici.CheckedChanged
        chkBloccoSimbolici.Text = ResourcesLang(If(chkBloccoSimbolici.Checked = False, 1290, 1291))
        Terminale.Flg_Block_Simb = Not chkBloccoSimbolici.Checked
        btnOK.Enabled = Not Terminale.Flg_Block_Simb
        dgvEditorSimbolico.Enabled = Not Terminale.Flg_Block_Simb
    End Sub

    'Controllo se esiste già yn simbolico uguale e se si ripristino il vecchio valore
    Private Sub dgvEditorSimbolico_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEditorSimbolico.CellEndEdit
        ControllaValoreUnivoco(e)
    End Sub

    ''' <summary>
    ''' Both end-of-edit and value-change run the same check. The FlgOnLoad guard inside stops a
    ''' second run when the check's own writes raise CellValueChanged.
    ''' </summary>
    Private Sub dgvEditorSimbolico_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEditorSimbolico.CellValueChanged
        ControllaValoreUnivoco(e)
    End Sub

    ''' <summary>
    ''' Rejects a symbol already used by another address. The comparison ignores case through
    ''' ToUpper and skips the entry with this row's own address, so re-entering the same symbol is
    ''' accepted, and an empty symbol is never checked. On a duplicate OldSimbolico is written back.
    ''' Either way the grid is then saved into the working copy.
    ''' </summary>
    Private Sub ControllaValoreUnivoco(e As DataGridViewCellEventArgs)
        ' Ignores header rows, rebuilds in progress and calls made before the working copy exists.
        If FlgOnLoad OrElse e.RowIndex < 0 OrElse TmpElencoOperandi Is Nothing Then Exit Sub
        ' Set before any cell is written so the CellValueChanged raised by those writes returns at
        ' once.
        FlgOnLoad = True
        If dgvEditorSimbolico.Item(0, e.RowIndex).Value Is Nothing Then Exit Sub '& Per salvare solo quelli significativi
        If dgvEditorSimbolico.Item(1, e.RowIndex).Value Is Nothing Then dgvEditorSimbolico.Item(1, e.RowIndex).Value = String.Empty
        If dgvEditorSimbolico.Item(2, e.RowIndex).Value Is Nothing Then dgvEditorSimbolico.Item(2, e.RowIndex).Value = String.Empty
        If Not dgvEditorSimbolico.Item(1, e.RowIndex).Value.ToString = String.Empty Then
            For i As Integer = 0 To TmpElencoOperandi.Count - 1
                If dgvEditorSimbolico.Item(1, e.RowIndex).Value.ToString.ToUpper = TmpElencoOperandi(i).Simbolico.ToUpper _
                And Not dgvEditorSimbolico.Item(0, e.RowIndex).Value.ToString.ToUpper = TmpElencoOperandi(i).Indirizzo.ToUpper Then
                    MessageBox.Show(ResourcesLang(756), ResourcesLang(48), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    dgvEditorSimbolico.Item(1, e.RowIndex).Value = OldSimbolico
                    Exit For
                End If
            Next
        End If
        '
        SalvaDGV()
        '
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Stores the chosen path in My.Settings.FileEsporta, whose directory becomes the next starting
    ''' folder. It opens the shared FileWriter on that file and lets SalvaEditorSimbolico write the
    ''' content, passing ";" as its argument. Writer and stream are closed in Finally whether or not
    ''' writing failed.
    ''' </summary>
    Private Sub btnEsportaSimbolici_Click(sender As System.Object, e As System.EventArgs) Handles btnEsportaSimbolici.Click
        Dim SaveFileDialog1 As New SaveFileDialog
        Dim myStream As Stream = Nothing
        FileWriter = Nothing
        Try
            SaveFileDialog1.Title = ResourcesLang(1414)
            SaveFileDialog1.InitialDirectory = If(My.Settings.FileEsporta = String.Empty, String.Empty, Path.GetDirectoryName(My.Settings.FileEsporta))
            SaveFileDialog1.Filter = ResourcesLang(48) & " (*.csv)|*.csv"
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.RestoreDirectory = False
            SaveFileDialog1.OverwritePrompt = True
            Dim Scelta As Integer = SaveFileDialog1.ShowDialog()
            ' A cancelled dialog leaves with nothing written, and Finally still runs.
            If Scelta <> Windows.Forms.DialogResult.OK Then Exit Sub
            myStream = SaveFileDialog1.OpenFile()
            If Not myStream Is Nothing Then
                FileWriter = New System.IO.StreamWriter(myStream)
                ' Code to write the stream goes here.
                My.Settings.FileEsporta = SaveFileDialog1.FileName
                My.Settings.Save()
                SalvaEditorSimbolico(";")
                FileWriter.Close()
                MessageBox.Show(ResourcesLang(353), ResourcesLang(1414), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not FileWriter Is Nothing Then FileWriter.Close()
            FileWriter = Nothing
            ' Check this again, since we need to make sure we didn't throw an exception on open.
            If Not (myStream Is Nothing) Then
                myStream.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads the file twice: once only to count lines for the frmWait progress text, then to parse
    ''' it. Symbols and comments go into TmpElencoOperandi and become permanent only on OK, while
    ''' bit entries go straight into ElencoBIT_DATA. The starting folder comes from FileEsporta, but
    ''' the chosen file is stored in FileImporta.
    ''' </summary>
    Private Sub btnImportaSimbolici_Click(sender As System.Object, e As System.EventArgs) Handles btnImportaSimbolici.Click
        Dim fileReader As System.IO.StreamReader = Nothing
        Dim line As String = String.Empty
        Dim Categoria As Integer = 0
        Dim ChiaveOLD As String = String.Empty
        Try
            Dim OpenFileDialog1 As New OpenFileDialog
            OpenFileDialog1.Title = ResourcesLang(1413)
            OpenFileDialog1.InitialDirectory = If(My.Settings.FileEsporta = String.Empty, String.Empty, Path.GetDirectoryName(My.Settings.FileEsporta))
            OpenFileDialog1.Filter = ResourcesLang(48) & " (*.csv)|*.csv"
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.RestoreDirectory = False
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                My.Settings.FileImporta = OpenFileDialog1.FileName
                My.Settings.Save()
                Dim NomeFile As String = OpenFileDialog1.FileName
                If Not File.Exists(NomeFile) Then
                    MessageBox.Show(ResourcesLang(109) & NomeFile & " " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                '
                Dim TotRow As Integer = 0
                fileReader = New System.IO.StreamReader(My.Settings.FileImporta, System.Text.Encoding.UTF8)
                Do While Not fileReader.EndOfStream
                    line = fileReader.ReadLine
                    TotRow += 1
                Loop
                fileReader.Close()
                frmWait.Show()
                frmWait.Refresh()
                '
                fileReader = New System.IO.StreamReader(My.Settings.FileImporta, System.Text.Encoding.UTF8)
                Dim Row As Integer = 0
                Do While Not fileReader.EndOfStream
                    line = fileReader.ReadLine
                    Row += 1
                    frmWait.lblInfo.Text = ResourcesLang(63) & " : " & Row.ToString & " / " & TotRow.ToString
                    frmWait.Refresh()
                    frmWait.BringToFront()
                    ' Lines of three characters or fewer are skipped. Start and end markers set
                    ' the same Categoria, so lines after an end marker still count for that
                    ' section. Lines before any marker leave Categoria at 0 and fall through the
                    ' Select unused.
                    If line <> String.Empty AndAlso line.Length > 3 Then
                        If line.StartsWith("[Simbolici]") OrElse line.StartsWith("[End Simbolici]") Then
                            Categoria = 1 : Continue Do
                        ElseIf line.StartsWith("[Commenti]") OrElse line.StartsWith("[End Commenti]") Then
                            Categoria = 2 : Continue Do
                        ElseIf line.StartsWith("[Bit_Simbolici]") OrElse line.StartsWith("[End Bit_Simbolici]") Then
                            Categoria = 3 : Continue Do
                        End If
                        ' The separator is whichever of ';', ',' or tab comes first. In "K,v;w",
                        ' ';' is at 3 and ',' at 1, so SepIndex becomes 1 and the key is "K". With
                        ' none of them, the import stops with an error.
                        Dim SepIndex As Integer = line.IndexOf(";")
                        Dim SepIndex0 As Integer = line.IndexOf(",")
                        Dim SepIndex1 As Integer = line.IndexOf(vbTab)
                        If Not (SepIndex >= 0 AndAlso (SepIndex0 < 0 OrElse SepIndex0 >= SepIndex)) Then SepIndex = SepIndex0
                        If Not (SepIndex >= 0 AndAlso (SepIndex1 < 0 OrElse SepIndex1 >= SepIndex)) Then SepIndex = SepIndex1
                        If SepIndex < 0 Then MessageBox.Show(ResourcesLang(112) & " : " & ResourcesLang(569) & vbNewLine & " >" & line & "< ", ResourcesLang(1413), MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                        Select Case Categoria
                            Case 1
                                Dim chiave As String = line.Substring(0, SepIndex)
                                ' The value is everything after the separator with commas removed,
                                ' so "a,b" becomes "ab". A key unknown to IdOperandi aborts the
                                ' rest of the import.
                                Dim valore As String = line.Substring(SepIndex + 1).Replace(",", String.Empty)
                                Dim Index As Integer
                                Try
                                    Index = IdOperandi(chiave)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message & vbNewLine & chiave.ToUpper & " : " & valore, ResourcesLang(112) & "[A]", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End Try
                                'Controllo se sto importando un simbolico già presente
                                ' An empty value clears the symbol and never counts as a duplicate.
                                For i As Integer = 0 To TmpElencoOperandi.Count - 1
                                    ' A symbol already held by a different address is reported,
                                    ' and Exit Select skips the line, leaving the target entry's
                                    ' symbol as it was.
                                    If valore <> String.Empty And valore.ToUpper = TmpElencoOperandi(i).Simbolico.ToUpper _
                                    And Not chiave.ToUpper = TmpElencoOperandi(i).Indirizzo.ToUpper Then
                                        MessageBox.Show(ResourcesLang(756) & vbNewLine & chiave.ToUpper & " : " & valore & vbNewLine & TmpElencoOperandi(i).Indirizzo.ToUpper & " : " & TmpElencoOperandi(i).Simbolico, ResourcesLang(48), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        Exit Select
                                    End If
                                Next
                                ' Symbols are cut to 12 characters here, and comments to 40 below.
                                If Index >= 0 AndAlso Index <= TmpElencoOperandi.Count - 1 Then TmpElencoOperandi(Index).Simbolico = If(valore.Length > 12, valore.Substring(0, 12), valore)
                            Case 2
                                Dim chiave As String = line.Substring(0, SepIndex)
                                Dim valore As String = line.Substring(SepIndex + 1).Replace(",", String.Empty)
                                Dim Index As Integer
                                Try
                                    Index = IdOperandi(chiave)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message & vbNewLine & chiave.ToUpper & " : " & valore, ResourcesLang(112) & "[B]", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End Try
                                If Index >= 0 AndAlso Index <= TmpElencoOperandi.Count - 1 Then TmpElencoOperandi(Index).Commento = If(valore.Length > 40, valore.Substring(0, 40), valore)
                            Case 3
                                Dim chiave As String = line.Substring(0, SepIndex)
                                Dim valore As String = line.Substring(SepIndex + 1).Replace(",", String.Empty)
                                'Chiave
                                If chiave = "DataBitKey" Then
                                    ' A "DataBitKey" line names the DATA word for the bit lines
                                    ' that follow. It is looked up in IdOperandi only so that an
                                    ' unknown address stops the import.
                                    ChiaveOLD = valore
                                    Dim Index As Integer
                                    Try
                                        Index = IdOperandi(valore)
                                    Catch ex As Exception
                                        MessageBox.Show(ex.Message & vbNewLine & chiave.ToUpper & " : " & valore, ResourcesLang(112) & "[C]", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        Exit Sub
                                    End Try
                                Else
                                    ' The word gets its sixteen bit entries the first time one of
                                    ' its bit lines is read.
                                    Dim flg_Trovato As Boolean = False
                                    For Each Key In ElencoBIT_DATA.Keys
                                        If Key = ChiaveOLD Then flg_Trovato = True : Exit For
                                    Next
                                    If Not flg_Trovato Then
                                        ElencoBIT_DATA.Add(ChiaveOLD, New List(Of StrutturaOperandi))
                                        '
                                        Dim k As Integer = 0
                                        Do While k <= 15
                                            ElencoBIT_DATA(ChiaveOLD).Add(New StrutturaOperandi)
                                            ElencoBIT_DATA(ChiaveOLD)(k).Indirizzo = k.ToString
                                            k += 1
                                        Loop
                                    End If
                                    For Each Key In ElencoBIT_DATA.Keys
                                        If Key = ChiaveOLD Then
                                            ' The last two characters of the key give the bit
                                            ' number, so "Simbolico05" sets the symbol of bit 5.
                                            ' The prefix chooses the field, and other prefixes are
                                            ' ignored.
                                            Dim BIT As Integer = CInt(chiave.Substring(chiave.Length - 2))
                                            If chiave.StartsWith("Indirizzo") Then
                                                ElencoBIT_DATA(Key)(BIT).Indirizzo = valore
                                            ElseIf chiave.StartsWith("Simbolico") Then
                                                ElencoBIT_DATA(Key)(BIT).Simbolico = valore
                                            ElseIf chiave.StartsWith("Commento") Then
                                                ElencoBIT_DATA(Key)(BIT).Commento = valore
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Loop
                MessageBox.Show(ResourcesLang(353), ResourcesLang(1413), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Always rebuilds the grid from the working copy and closes frmWait and the reader,
            ' also after an early Exit Sub. Lines applied before an error therefore still show.
            AggiornaDGV(False)
            frmWait.Close()
            If Not fileReader Is Nothing Then fileReader.Close()
        End Try
    End Sub

End Class
