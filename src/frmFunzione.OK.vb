' Validates the function-block dialog's input and then writes the chosen ladder function into a
' 2×2 block of cells, either in the current network or in the current function block. btnOK_Click
' first runs every check and leaves on the first failure without changing anything. It then saves
' an undo step, makes room for the four cells and adds columns or rows if the block reaches past
' the grid. Finally it stamps the same operands, comment and flags into each of the four cells.
' Option Compare Text makes the file's `=` string tests case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmFunzione
    Inherits KryptonForm

    Private Sub btnOK_Click(ByVal sender As System.Object,
                            ByVal e As System.EventArgs) Handles btnOK.Click

        Dim cmbCampo() As KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}
        Dim TabDati() As TabControl = {TabDato_0, TabDato_1, TabDato_2, TabDato_3}
        Dim TabDato() As TabPage = {TabDATA_0, TabDATA_1, TabDATA_2, TabDATA_3}
        Dim TabConst() As TabPage = {TabConst_0, TabConst_1, TabConst_2, TabConst_3}
        Dim TabLabel() As TabPage = {TabLabel_0, TabLabel_1, TabLabel_2}
        Dim txtNomi() As KryptonTextBox = {txtNome_0, txtNome_1, txtNome_2}
        Dim txtDato() As KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2, txtIndirizzo_3}
        Dim txtConst() As KryptonTextBox = {txtCostante_0, txtCostante_1, txtCostante_2, txtCostante_3}
        Dim chkPuntatore() As KryptonCheckBox = {chkPuntatore_0, chkPuntatore_1, chkPuntatore_2, chkPuntatore_3}
        Dim rbDEC() As KryptonRadioButton = {rbDEC_0, rbDEC_1, rbDEC_2, rbDEC_3}
        Dim rbConSegno() As KryptonRadioButton = {rbConSegno_0, rbConSegno_1, rbConSegno_2, rbConSegno_3}
        Dim dudSegno() As DomainUpDown = {dudSegno_0, dudSegno_1, dudSegno_2, dudSegno_3}
        Dim totcol As Integer
        Dim totrow As Integer
        Dim op As String
        Dim I As Integer

        ' SelectView = 2 means the grid being edited is Network(IdNet); any other value uses
        ' FunctionBlock(IdFB). The same test picks the grid again when the cells are written
        ' below.
        totcol = If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X)
        totrow = If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)

        ' The function covers two columns and two rows starting at the cursor. A start at column
        ' 99 or row 1999 would push its second column or row past the 100-column or 2000-row limit
        ' shown in the message. Column 98 is still accepted, since it fills columns 98 and 99.
        If PosStartX >= 99 Or PosStartY >= 1999 Then
            MessageBox.Show(ResourcesLang(894).ToString & vbNewLine & _
                            "Max Num Col.: " & 100.ToString & vbNewLine & _
                            "Max Num Row.: " & 2000.ToString,
                            ResourcesLang(572).ToString, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            Exit Sub
        End If

        If SelectView = 3 And _
                lstElenco.SelectedIndex = 0 Then
            MessageBox.Show(ResourcesLang(490).ToString, _
                            Me.Text, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' `Not x <> Empty` is true when the label is empty, so the check fails on a missing index
        ' and also on an index with no function name shown.
        If IdFun < 0 OrElse _
           Not lblNomeFun.Text <> String.Empty Then
            MessageBox.Show(ResourcesLang(859).ToString, _
                            Me.Text, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Because of Option Compare Text, this matches "LABEL" in any case. Functions whose single
        ' operand is a label take their value from txtNome and skip the per-slot checks.
        If FunzioniLadder(IdFun).Num_Dati = 1 And _
           FunzioniLadder(IdFun).Operandi(0) = "LABEL" Then
            If txtNome.Text = String.Empty Then
                MessageBox.Show(ResourcesLang(892).ToString, _
                                Me.Text, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            ' Only the first Num_Dati slots are checked. For example, with Num_Dati = 2, slots 0
            ' and 1 are validated and the loop exits at I = 2.
            For I = 0 To 3
                If FunzioniLadder(IdFun).Num_Dati >= I + 1 Then
                    If TabDati(I).SelectedTab Is TabDato(I) Then
                        ' The index is padded to two digits, so the text "5" becomes "05" after
                        ' the separator.
                        op = cmbCampo(I).Text & Separatore & txtDato(I).Text.PadLeft(2, "0")
                        ' In interpreted mode, the built name must already be a key of IdOperandi.
                        ' An empty index fails in either mode.
                        If (Terminale.LadderInterpretato And _
                            Not IdOperandi.ContainsKey(op)) OrElse _
                            txtDato(I).Text = String.Empty Then
                            MessageBox.Show(ResourcesLang(739).ToString & " " & (I + 1).ToString & " : " & ResourcesLang(753).ToString, _
                                            Me.Text, _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        ' Only in non-interpreted mode does a numeric index get a range check.
                        ' AndAlso keeps Convert.ToInt64 from running on non-numeric text. Indices
                        ' from NumDATA up to 19999 are rejected, while 20000 and above pass.
                        If Not Terminale.LadderInterpretato AndAlso _
                            IsNumeric(txtDato(I).Text.PadLeft(2, "0")) AndAlso _
                            Convert.ToInt64(txtDato(I).Text.PadLeft(2, "0")) >= NumDATA AndAlso _
                            Convert.ToInt64(txtDato(I).Text.PadLeft(2, "0")) < 20000 Then
                            MessageBox.Show(ResourcesLang(739).ToString & " " & (I + 1).ToString & " : " & ResourcesLang(753).ToString, _
                                            Me.Text, _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    ElseIf TabDati(I).SelectedTab Is TabConst(I) Then
                        If txtConst(I).Text = String.Empty Then
                            ' The help label for the slot is appended to the message.
                            Dim lblHelp() As Label = {lblHelp_0,
                                                      lblHelp_1,
                                                      lblHelp_2,
                                                      lblHelp_3}
                            MessageBox.Show(ResourcesLang(739).ToString & " " & (I + 1).ToString & " : " & ResourcesLang(112).ToString & "! " & lblHelp(I).Text, _
                                            Me.Text, _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    ElseIf I = 0 AndAlso _
                        TabDati(I).SelectedTab Is TabOperand_0 Then
                        ' OrElse evaluates left to right, so the length test (more than three
                        ' characters) runs before Substring(0, 3) can be reached. The first three
                        ' characters must appear in the function's allowed-operand text. DATA,
                        ' TIMER and COUNTER names are refused here, and the name must exist in
                        ' IdOperandi.
                        If txtIndirizzo.Text.Length <= 3 OrElse txtIndirizzo.Text.ToUpper.Contains("DATA" & Separatore) OrElse _
                           txtIndirizzo.Text.ToUpper.Contains("TIMER" & Separatore) OrElse _
                           txtIndirizzo.Text.ToUpper.Contains("COUNTER" & Separatore) OrElse _
                           Not FunzioniLadder(IdFunzioni(lblNomeFun.Text)).Operandi(I).Contains(txtIndirizzo.Text.Substring(0, 3)) OrElse _
                           Not IdOperandi.ContainsKey(txtIndirizzo.Text) OrElse _
                           txtIndirizzo.Text = String.Empty Then
                            MessageBox.Show(ResourcesLang(739).ToString & " " & (I + 1).ToString & " - " & ResourcesLang(769).ToString, _
                                            Me.Text, _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    ElseIf I <= 2 AndAlso _
                        TabDati(I).SelectedTab Is TabLabel(I) Then
                        ' Label tabs exist only for slots 0–2. The I <= 2 guard keeps TabLabel(I)
                        ' from being indexed with 3.
                        If txtNomi(I).Text = String.Empty Then
                            MessageBox.Show(ResourcesLang(739).ToString & " " & (I + 1).ToString & " : " & ResourcesLang(892).ToString, _
                                            Me.Text, _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    ElseIf I = 0 AndAlso _
                        TabDati(I).SelectedTab Is TabBit_0 Then
                        ' Only an empty bit field is rejected here. The message states the
                        ' expected range of 0 to 15.
                        If txtBit_0.Text = String.Empty Then
                            MessageBox.Show(ResourcesLang(739).ToString & " " & (I + 1).ToString & " : " & ResourcesLang(112).ToString & "! " & ResourcesLang(773).ToString & " 0 " & ResourcesLang(468).ToString & " 15", _
                                            Me.Text, _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    End If
                Else
                    Exit For
                End If
            Next
        End If

        ' The symbol table is refreshed before the undo snapshot is taken, and only when a symbol
        ' change is pending.
        If FlgChangeSimb Then
            Funzioni_Programma.AggiornaSimbolici()
        End If

        ' The undo state is saved after all validation has passed and before any cell is touched.
        ' A cancelled check therefore leaves no undo entry behind.
        Funzioni_Programma.SalvaUndo(1, True)

        ' This runs before the four cells are filled, so the block is prepared before being
        ' overwritten.
        LiberaSpazio_4_Caselle()

        Dim PosX As Integer
        Dim PosY As Integer
        Dim PosC As Integer

        ' PosC counts the cells in row-major order. 0 is the start cell, 1 is one column right, 2
        ' is one row down, and 3 is the diagonal cell.
        PosC = 0
        For PosY = 0 To 1
            For PosX = 0 To 1
                ' If the block reaches past the last column or row, an empty column or row is
                ' created before the cell is read.
                If PosStartX + PosX > totcol - 1 Then
                    MDIMain.CreaColonnaVuotaComponenti(totcol, True)
                End If
                If PosStartY + PosY > totrow - 1 Then
                    MDIMain.CreaRigaVuotaComponenti(SelectView, totrow, True)
                End If
                Dim aStrComp As StrutturaComponente
                If SelectView = 2 Then
                    aStrComp = Network(IdNet).Componenti(PosStartY + PosY)(PosStartX + PosX)
                Else
                    aStrComp = FunctionBlock(IdFB).Componenti(PosStartY + PosY)(PosStartX + PosX)
                End If
                Dim J As Integer
                ' All four operand slots are reset first. Slots beyond Num_Dati, or slots whose
                ' tab sets nothing, therefore end up empty, decimal, unsigned and not a pointer.
                For J = 0 To 3
                    aStrComp.Data(J) = String.Empty
                    aStrComp.DecHex(J) = True
                    aStrComp.ConSegno(J) = False
                    aStrComp.Puntatore(J) = False
                Next
                If FunzioniLadder(IdFun).Num_Dati = 1 And _
                    FunzioniLadder(IdFun).Operandi(0) = "LABEL" Then
                    aStrComp.Data(0) = txtNome.Text
                Else
                    For J = 0 To 3
                        If FunzioniLadder(IdFun).Num_Dati >= J + 1 Then
                            If TabDati(J).SelectedTab Is TabDato(J) Then
                                ' A data operand stores the same padded name that was validated
                                ' above. It sets only the pointer flag, so DecHex and ConSegno
                                ' keep their reset values.
                                op = cmbCampo(J).Text & Separatore & txtDato(J).Text.PadLeft(2, "0")
                                aStrComp.Data(J) = op
                                aStrComp.Puntatore(J) = chkPuntatore(J).Checked
                            ElseIf TabDati(J).SelectedTab Is TabConst(J) Then
                                ' A minus sign is prefixed only when signed is chosen and the sign
                                ' selector is at index 1. For example, "25" becomes "-25".
                                aStrComp.Data(J) = If(rbConSegno(J).Checked And _
                                                      dudSegno(J).SelectedIndex = 1, _
                                                      "-", _
                                                      String.Empty) & _
                                                   txtConst(J).Text
                                ' DecHex is True for decimal, matching the reset default.
                                aStrComp.DecHex(J) = rbDEC(J).Checked
                                aStrComp.ConSegno(J) = rbConSegno(J).Checked
                            ElseIf J = 0 AndAlso _
                                TabDati(J).SelectedTab Is TabOperand_0 Then
                                aStrComp.Data(0) = txtIndirizzo.Text
                            ElseIf J <= 2 AndAlso _
                                TabDati(J).SelectedTab Is TabLabel(J) Then
                                aStrComp.Data(J) = txtNomi(J).Text
                            ElseIf J = 0 AndAlso _
                                TabDati(J).SelectedTab Is TabBit_0 Then
                                aStrComp.Data(0) = txtBit_0.Text
                            ElseIf J = 2 AndAlso _
                                TabDati(J).SelectedTab Is TabSYS_2 Then
                                ' The three SYS checkboxes are packed as bit values 1, 2 and 4.
                                ' For example, chkSys03 plus chkSys05 gives 5, which is stored as
                                ' the text "5". This tab has no check in the validation loop.
                                Dim Sys_2 As Integer
                                Sys_2 = If(chkSys03.Checked, 1, 0)
                                Sys_2 += If(chkSys04.Checked, 2, 0)
                                Sys_2 += If(chkSys05.Checked, 4, 0)
                                aStrComp.Data(2) = Sys_2.ToString
                            End If
                        Else
                            Exit For
                        End If
                    Next
                End If
                ' All four cells receive identical name, comment and flags, and any edge trigger
                ' is cleared. Only CasellaFunzione differs between them.
                With aStrComp
                    .Indirizzo = lblNomeFun.Text
                    .Commento = txtCommento.Text
                    .Incondizionato = chkIncondizionato.Checked
                    .Mascherato = chkMascherato.Checked
                    .Fronte = eFronte.NESSUNO
                    ' The cell marker follows PosC, so each of the four cells gets a distinct
                    ' value that identifies its place in the block.
                    Select Case PosC
                        Case 0
                            .CasellaFunzione = eCasellaFUN.FUN_00_1_ID_LeftUP
                        Case 1
                            .CasellaFunzione = eCasellaFUN.FUN_01_2_ID_LeftDW
                        Case 2
                            .CasellaFunzione = eCasellaFUN.FUN_02_3_ID_RightUP
                        Case 3
                            .CasellaFunzione = eCasellaFUN.FUN_03_4_ID_RightDW
                    End Select
                    PosC += 1
                End With
            Next
        Next

        ' In this file, FlgOK is set only here, after all checks passed and all four cells were
        ' written.
        FlgOK = True
        Me.Close()

    End Sub

    Private Sub frmFunzione_Activated(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles Me.Activated

        ' Focus moves to the function list every time the form is activated, not only when it
        ' first opens.
        lstFunzioni.Focus()
    End Sub

End Class
