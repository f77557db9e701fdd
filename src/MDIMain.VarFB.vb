' Option Compare Text makes string tests such as Tipo = "INPUT" case-insensitive. The code shows
' the variables of the function block selected by IdFB in dgvVarFB, filtered by three radio
' buttons, and lets the user edit them. Each row header holds the row's index in ElencoVarFB, so
' edits are written back to the right entry. CellBeginEdit saves the old cell text in ParamSelect,
' and CellValueChanged commits the edit or restores that text when ModificheAttive refuses.
' FlgOnLoad is raised around every programmatic write so the change handler ignores it.
Option Compare Text

Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Diagnostics.Process
Imports System.Math
Imports System.Drawing.Imaging

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Gestione Function Block "

#Region " DGV Var FB "

    Public Sub AggiornaElencoVarFB()
        Try
            dgvVarFB.Rows.Clear()
            ' The grid is cleared first, so it stays empty when there are no columns, no blocks or
            ' no variables. The Finally block still runs on this exit.
            If dgvVarFB.ColumnCount <= 0 OrElse FunctionBlock Is Nothing OrElse FunctionBlock(IdFB).ElencoVarFB.Count = 0 Then Exit Sub

            ' Stops dgvVarFB_CellValueChanged from treating the values filled in below as user
            ' edits.
            FlgOnLoad = True

            Dim ItemList() As String
            Dim Indice As Integer
            Dim Valido As Boolean

            ' Inserisco le descrizioni nella Combo
            ItemList = New String() {"INPUT", "OUTPUT"}
            ColVarFB_Tipo.DataSource = ItemList
            ItemList = New String() {"DATA", "FLAG"}
            ColVarFB_Op.DataSource = ItemList

            Indice = 0
            ' The loop uses i as the list index and Indice as the grid row. The two differ
            ' whenever the Input or Output filter skips entries.
            For i = 0 To FunctionBlock(IdFB).ElencoVarFB.Count - 1
                Valido = False
                If rbInp.Checked Then
                    If FunctionBlock(IdFB).ElencoVarFB(i).Tipo = "INPUT" Then Valido = True
                ElseIf rbOut.Checked Then
                    If FunctionBlock(IdFB).ElencoVarFB(i).Tipo = "OUTPUT" Then Valido = True
                ElseIf rbAll.Checked Then
                    Valido = True
                End If

                If Valido Then
                    dgvVarFB.Rows.Add()
                    ' The list index is kept in the header cell because the grid row no longer
                    ' matches it after filtering. CellValueChanged reads it back with CInt.
                    dgvVarFB.Rows(Indice).HeaderCell.Value = i.ToString

                    dgvVarFB.Item(0, Indice).Value = FunctionBlock(IdFB).ElencoVarFB(i).Indirizzo
                    dgvVarFB.Item(1, Indice).Value = FunctionBlock(IdFB).ElencoVarFB(i).Simbolico
                    dgvVarFB.Item(2, Indice).Value = FunctionBlock(IdFB).ElencoVarFB(i).Commento
                    dgvVarFB.Item(3, Indice).Value = FunctionBlock(IdFB).ElencoVarFB(i).Tipo
                    ' Operando is stored as kind, Separatore, number. For example, "DATA" &
                    ' Separatore & "5" splits into "DATA" in column 4 and "5" in column 5. If
                    ' Separatore is absent, P is -1 and Substring throws, which the Catch reports.
                    Dim P As Integer = FunctionBlock(IdFB).ElencoVarFB(i).Operando.IndexOf(Separatore)
                    dgvVarFB.Item(4, Indice).Value = FunctionBlock(IdFB).ElencoVarFB(i).Operando.Substring(0, P)
                    dgvVarFB.Item(5, Indice).Value = FunctionBlock(IdFB).ElencoVarFB(i).Operando.Substring(P + 1)

                    ' Column 6 is filled only for operands registered in IdOperandi. It shows
                    ' ResourcesLang(669) when the operand has no symbolic name, or
                    ' ResourcesLang(100) followed by the name.
                    If IdOperandi.ContainsKey(FunctionBlock(IdFB).ElencoVarFB(i).Operando) Then
                        If ElencoOperandi(IdOperandi(FunctionBlock(IdFB).ElencoVarFB(i).Operando)).Simbolico = String.Empty Then
                            dgvVarFB.Item(6, Indice).Value = ResourcesLang(669)
                        Else
                            dgvVarFB.Item(6, Indice).Value = ResourcesLang(100) & " : " &
                                ElencoOperandi(IdOperandi(FunctionBlock(IdFB).ElencoVarFB(i).Operando)).Simbolico
                        End If
                    End If
                    Indice += 1
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            FlgOnLoad = False
        End Try
    End Sub

    Private Sub dgvVarFB_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                           Handles dgvVarFB.CellValueChanged
        Try
            ' Skips writes made under FlgOnLoad and events on the header row.
            If FlgOnLoad Or e.RowIndex < 0 Then Exit Sub
            ' Turns Nothing into an empty string, so every ToString call below has a value.
            If dgvVarFB(e.ColumnIndex, e.RowIndex).Value Is Nothing Then dgvVarFB(e.ColumnIndex, e.RowIndex).Value = String.Empty
            Dim IndiceEl As Integer = CInt(dgvVarFB.Rows(e.RowIndex).HeaderCell.Value.ToString)
            Dim Dgv As DataGridView = CType(sender, DataGridView)
            ' The edit is kept when the text equals the value saved at CellBeginEdit or when
            ' ModificheAttive(True) allows changes. Otherwise the old text is put back with
            ' FlgOnLoad set, so this handler does not run again.
            If Not (dgvVarFB(e.ColumnIndex, e.RowIndex).Value.ToString = ParamSelect OrElse
                ModificheAttive(True)) Then
                FlgOnLoad = True
                dgvVarFB(e.ColumnIndex, e.RowIndex).Value = ParamSelect
                FlgOnLoad = False
                Exit Sub
            End If
            ' The branch is chosen by the current cell's column, not by e.ColumnIndex.
            Select Case dgvVarFB.CurrentCellAddress.X
                Case 0  ' Indirizzo
                    ' An empty address gets a default built from the grid row, not the list index.
                    ' For example, row 7 gives "VAR_FB_007".
                    If dgvVarFB(e.ColumnIndex, e.RowIndex).Value.ToString = String.Empty Then _
                        dgvVarFB(e.ColumnIndex, e.RowIndex).Value = "VAR_FB_" & e.RowIndex.ToString.PadLeft(3, "0"c)
                    FunctionBlock(IdFB).ElencoVarFB(IndiceEl).Indirizzo = dgvVarFB(e.ColumnIndex, e.RowIndex).Value.ToString

                Case 1  ' Simbolico
                    FunctionBlock(IdFB).ElencoVarFB(IndiceEl).Simbolico = dgvVarFB(e.ColumnIndex, e.RowIndex).Value.ToString

                Case 2  ' Commento
                    FunctionBlock(IdFB).ElencoVarFB(IndiceEl).Commento = dgvVarFB(e.ColumnIndex, e.RowIndex).Value.ToString
                Case 3  ' Tipo
                    ' The Tipo change is pushed to the program's instances of this block through
                    ' CercaIstanzeBloccoFunzione(1, IdFB).
                    FunctionBlock(IdFB).ElencoVarFB(IndiceEl).Tipo = dgvVarFB(e.ColumnIndex, e.RowIndex).Value.ToString
                    '  Aggiorno le istanze delle Variabili funzione
                    CercaIstanzeBloccoFunzione(1, IdFB)

                Case 4, 5   ' Tipo e Indirizzo
                    ' Editing either column 4 or column 5 sets the number to
                    ' CercaPrimoIndirizzoLibero for the kind in column 4, raised to IniDataFB or
                    ' IniFlagFB. For example, with kind DATA, a returned value of 3 and IniDataFB
                    ' = 10, indOp becomes 10. A number typed in column 5 is not stored.
                    Dim indOp As Integer =
                        CercaPrimoIndirizzoLibero(dgvVarFB(4, e.RowIndex).Value.ToString)
                    If indOp < If(dgvVarFB(4, e.RowIndex).Value.ToString = "DATA", IniDataFB, IniFlagFB) Then
                        indOp = If(dgvVarFB(4, e.RowIndex).Value.ToString = "DATA", IniDataFB, IniFlagFB)
                    End If
                    FunctionBlock(IdFB).ElencoVarFB(IndiceEl).Operando = dgvVarFB(4, e.RowIndex).Value.ToString & Separatore & indOp.ToString
                    ' Verifico la presenza di istanze della variabile nel programma e le aggiorno
                    '  Aggiorno le istanze delle Variabili funzione
                    CercaIstanzeBloccoFunzione(1, IdFB)

                    ' The displayed number and description are refreshed only when the new operand
                    ' key exists. FlgOnLoad guards these writes.
                    If IdOperandi.ContainsKey(FunctionBlock(IdFB).ElencoVarFB(IndiceEl).Operando) Then
                        FlgOnLoad = True

                        If dgvVarFB(5, e.RowIndex).Value.ToString <> indOp.ToString Then dgvVarFB(5, e.RowIndex).Value = indOp

                        If ElencoOperandi(IdOperandi(FunctionBlock(IdFB).ElencoVarFB(IndiceEl).Operando)).Simbolico = String.Empty Then
                            dgvVarFB(6, e.RowIndex).Value = ResourcesLang(669)
                        Else
                            dgvVarFB(6, e.RowIndex).Value = ResourcesLang(100) & " : " &
                                ElencoOperandi(IdOperandi(FunctionBlock(IdFB).ElencoVarFB(IndiceEl).Operando)).Simbolico
                        End If
                        FlgOnLoad = False
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "RowIndex = " & e.RowIndex &
                            vbCrLf & "ColIndex = " & e.ColumnIndex &
                            vbCrLf & "Val = " & If(dgvVarFB(e.ColumnIndex, e.RowIndex).Value Is Nothing, "NOTHING",
                                dgvVarFB(e.ColumnIndex, e.RowIndex).Value.ToString),
                            ResourcesLang(112) & " [2]", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub dgvVarFB_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) _
                                        Handles dgvVarFB.CellBeginEdit
        ' Saves the cell text before editing. CellValueChanged compares against it and restores it
        ' if the edit is refused.
        If dgvVarFB(e.ColumnIndex, e.RowIndex).Value Is Nothing Then
            ParamSelect = String.Empty
        Else
            ParamSelect = dgvVarFB(e.ColumnIndex, e.RowIndex).Value.ToString
        End If
    End Sub

    Private Sub dgvVarFB_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                        Handles dgvVarFB.CellClick
        Dim Dgv As DataGridView = CType(sender, DataGridView)
        ' Ignores clicks made while there is no current row.
        If Dgv.CurrentCellAddress.Y < 0 Then Exit Sub
        Select Case Dgv.CurrentCellAddress.X
            Case 6  ' Descrizione
                If Not ModificheAttive(True) Then Exit Sub

                ' The operand key is rebuilt from the kind and number columns. It is uppercased
                ' for every lookup in IdOperandi.
                Dim Chiave As String = dgvVarFB(4, Dgv.CurrentCellAddress.Y).Value.ToString &
                    Separatore & dgvVarFB(5, Dgv.CurrentCellAddress.Y).Value.ToString
                If Not IdOperandi.ContainsKey(Chiave.ToUpper) Then
                    MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' Terminale.Flg_Block_Simb blocks renaming even when the operand exists.
                If Terminale.Flg_Block_Simb Then
                    MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                Dim Risp As String
                Dim Old_Emoji As Boolean = False

                ' Sets up the modal question form with the current name and a 12-character limit.
                ' The answer is read from Risposta after ShowDialog returns.
                ImgBackRichiesta = 8
                frmRichiesta.Text = ResourcesLang(669)
                frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & Chiave & " ] "

                frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi(Chiave.ToUpper)).Simbolico
                frmRichiesta.txtRisposta.MaxLength = 12
                frmRichiesta.ShowDialog()

                Risp = Risposta
                If Risp = String.Empty Then Exit Sub
                ' Cuts the answer to 12 characters even if the text box limit was bypassed. An
                ' empty answer cancels.
                If Risp.Length > 12 Then Risp = Risp.Substring(0, 12)

                ' CheckSimbolico must accept the name for this key before anything changes.
                If Not CheckSimbolico(Risp, Chiave.ToUpper) Then
                    MessageBox.Show(ResourcesLang(756), ResourcesLang(669),
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Risp = String.Empty
                Else
                    ' The rename is bracketed by SalvaUndo(3, True) and SalvaUndo(3, False).
                    ' IdSimbolico keeps an uppercase copy of the name next to the operand's own
                    ' name.
                    SalvaUndo(3, True)
                    ElencoOperandi(IdOperandi(Chiave.ToUpper)).Simbolico = Risp
                    IdSimbolico(IdOperandi(Chiave.ToUpper)) = Risp.ToUpper
                    SalvaUndo(3, False)

                    dgvVarFB(6, Dgv.CurrentCellAddress.Y).Value = ResourcesLang(100) & " : " & Risp
                    ' Marks that a symbolic name was changed.
                    FlgChangeSimb = True
                End If

        End Select
    End Sub

    Private Sub dgvVarFB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                Handles dgvVarFB.KeyDown
        ' = binds tighter than And, so this tests Control together with KeyCode being V, which is
        ' Ctrl+V.
        If e.Control And Keys.V = e.KeyCode Then
            If Not ModificheAttive(True) Then Exit Sub
            IncollaStringaDGV(dgvVarFB, False)
        End If
    End Sub

    Private Sub rbTipoVar_FB_CheckedChanged(sender As Object, e As System.EventArgs) _
        Handles rbAll.CheckedChanged, rbOut.CheckedChanged, rbInp.CheckedChanged
        ' CheckedChanged fires for both the button being cleared and the one being set, so one
        ' filter switch rebuilds the grid twice.
        AggiornaElencoVarFB()
    End Sub

#End Region

#End Region

End Class
