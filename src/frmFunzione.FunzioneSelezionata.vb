' Keeps the instruction editor in step with the chosen ladder instruction. The instruction is
' found in FunzioniLadder by name, by code or from the current lstFunzioni row, and the group
' list, function list and code box are synced to it. Each operand panel's tabs, combo choices and
' pointer checkbox are then rebuilt from that entry's operand descriptors, and a localized help
' comment is shown. FlgOnLoad blocks re-entry, because changing list selections fires handlers
' that call the same update again. Key handlers on the address, constant, bit and code boxes limit
' typing to digits, hex letters for non-decimal constants, and editing keys.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit
Partial Public Class frmFunzione
    Inherits KryptonForm

    Private Sub AggiornaFunzioneSelezionata(ByVal InitialFun As String, ByVal CodeFun As String)
        ' Setting lstElenco or lstFunzioni selection below raises their SelectedIndexChanged
        ' handlers, which call this method again; the flag makes those nested calls return at
        ' once, and Finally always clears it.
        If FlgOnLoad Then Exit Sub
        Dim i As Integer

        Try
            FlgOnLoad = True
            ' -1 means nothing found yet; only a matching branch replaces it, so the fallback
            ' below can detect a miss.
            IdFun = -1

            ' Three lookup modes: by instruction name, by instruction code, or, when both are
            ' empty, from the row currently selected in lstFunzioni.
            If InitialFun <> String.Empty Then
                For i = 0 To FunzioniLadder.Count - 1
                    If FunzioniLadder.Item(i).Nome = InitialFun Then
                        SelectFun(i)
                        Exit For
                    End If
                Next
            Else
                If CodeFun = String.Empty Then
                    For i = 0 To FunzioniLadder.Count - 1
                        ' The name is the first ten characters of the selected row, trimmed; only
                        ' IdFun and the code box are set because the selection already comes from
                        ' the list itself.
                        If FunzioniLadder.Item(i).Nome = Trim(lstFunzioni.Items(lstFunzioni.SelectedIndex).ToString.Substring(0, 10)) Then
                            IdFun = i
                            txtCodice.Text = FunzioniLadder(i).Codice
                            Exit For
                        End If
                    Next
                Else

                    For i = 0 To FunzioniLadder.Count - 1
                        If FunzioniLadder.Item(i).Codice = CodeFun Then
                            SelectFun(i)
                            Exit For
                        End If
                    Next


                End If
            End If

            ' No match: the first entry is used and both lists reset to index 0, whose change
            ' events return early because the flag is set.
            If IdFun < 0 Then
                IdFun = 0
                txtCodice.Text = FunzioniLadder(0).Codice
                lstElenco.SelectedIndex = 0
                lstFunzioni.SelectedIndex = 0
            End If

            ' A single LABEL operand shows only the name panel and hides all four operand boxes.
            If FunzioniLadder(IdFun).Num_Dati = 1 And FunzioniLadder(IdFun).Operandi(0) = "LABEL" Then
                PanelNome.Visible = True
                GroupBoxDato_0.Visible = False
                GroupBoxDato_1.Visible = False
                GroupBoxDato_2.Visible = False
                GroupBoxDato_3.Visible = False
            Else
                PanelNome.Visible = False
                GroupBoxDato_0.Visible = FunzioniLadder(IdFun).Num_Dati >= 1
                ' A lone operand box is moved to x=250; with two or more it sits at x=12.
                GroupBoxDato_0.Left = If(FunzioniLadder(IdFun).Num_Dati = 1, 250, 12)
                GroupBoxDato_1.Visible = FunzioniLadder(IdFun).Num_Dati >= 2
                GroupBoxDato_2.Visible = FunzioniLadder(IdFun).Num_Dati >= 3
                GroupBoxDato_3.Visible = FunzioniLadder(IdFun).Num_Dati >= 4

                ' Parallel arrays indexed by operand slot k let one loop handle all four panels;
                ' only slots 0–2 have a label page, and TmpLabel is read only when k <= 2.
                Dim TmpCombo() As KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}
                Dim TmpLbl As KryptonLabel() = {lblData_0, lblData_1, lblData_2, lblData_3}
                Dim TmpTabDato As TabControl() = {TabDato_0, TabDato_1, TabDato_2, TabDato_3}
                Dim TmpTabDATA As TabPage() = {TabDATA_0, TabDATA_1, TabDATA_2, TabDATA_3}
                Dim TmpConst As TabPage() = {TabConst_0, TabConst_1, TabConst_2, TabConst_3}
                Dim TmpLabel As TabPage() = {TabLabel_0, TabLabel_1, TabLabel_2}
                Dim TmpPuntatore As KryptonCheckBox() = {chkPuntatore_0, chkPuntatore_1, chkPuntatore_2, chkPuntatore_3}

                Dim k As Integer
                For k = 0 To 3
                    If FunzioniLadder(IdFun).Num_Dati >= k + 1 Then
                        ' Tabs are rebuilt from scratch, so their order follows the Add calls:
                        ' DATA, CONST, OPERAND, BIT, SYS, LABEL.
                        TmpTabDato(k).TabPages.Clear()

                        If FunzioniLadder(IdFun).Operandi(k).Contains("DATA") Then TmpTabDato(k).TabPages.Add(TmpTabDATA(k))
                        ' A TIMCNT slot keeps its current combo selection so it can be restored
                        ' below; other slots reset to the first item.
                        If Not (FunzioniLadder(IdFun).Operandi(k).Contains("TIMCNT")) Then TmpCombo(k).SelectedIndex = 0

                        ' Saved before removal, since removing the selected item would lose the
                        ' user's choice.
                        Dim TmpSel As Object = TmpCombo(k).SelectedItem
                        If TmpCombo(k).Items.Contains("TIMER") Then TmpCombo(k).Items.Remove("TIMER")
                        If TmpCombo(k).Items.Contains("COUNTER") Then TmpCombo(k).Items.Remove("COUNTER")
                        If TmpCombo(k).Items.Contains("NVDATA") Then TmpCombo(k).Items.Remove("NVDATA")

                        If FunzioniLadder(IdFun).Operandi(k).Contains("TIMCNT") Then
                            TmpCombo(k).Items.Add("TIMER")
                            TmpCombo(k).Items.Add("COUNTER")
                        End If

                        ' NVDATA is offered only when the target microprocessor string contains
                        ' "ARM,SERIES" and the descriptor allows NVDATA.
                        If Terminale.Microprocessore.Contains("ARM,SERIES") And FunzioniLadder(IdFun).Operandi(k).Contains("NVDATA") Then TmpCombo(k).Items.Add("NVDATA")
                        ' For example, a slot showing COUNTER has that item removed and re-added,
                        ' then COUNTER is selected again here.
                        If FunzioniLadder(IdFun).Operandi(k).Contains("TIMCNT") AndAlso TmpSel IsNot Nothing AndAlso TmpCombo(k).Items.Contains(TmpSel) Then TmpCombo(k).SelectedItem = TmpSel

                        ' The combo appears only when there is a choice to make; otherwise the
                        ' fixed label takes its place.
                        Dim flg As Boolean = (FunzioniLadder(IdFun).Operandi(k).Contains("TIMCNT") Or
                                              (Terminale.Microprocessore.Contains("ARM,SERIES") And FunzioniLadder(IdFun).Operandi(k).Contains("NVDATA")))
                        TmpCombo(k).Enabled = flg
                        TmpCombo(k).Visible = flg
                        TmpLbl(k).Visible = Not flg

                        TmpPuntatore(k).Enabled = FunzioniLadder(IdFun).Puntatori
                        TmpPuntatore(k).Visible = FunzioniLadder(IdFun).Puntatori

                        If FunzioniLadder(IdFun).Operandi(k).Contains("CONST") Then
                            TmpTabDato(k).TabPages.Add(TmpConst(k))
                            AggiornaTestoHelpConst(k)
                        End If

                        ' OPERAND and BIT pages exist only for slot 0 and SYS only for slot 2, so
                        ' those tabs are added only on those slots.
                        If k = 0 And FunzioniLadder(IdFun).Operandi(k).Contains("OPERAND") Then TmpTabDato(k).TabPages.Add(TabOperand_0)
                        If k = 0 And FunzioniLadder(IdFun).Operandi(k).Contains("BIT") Then TmpTabDato(k).TabPages.Add(TabBit_0)
                        If k = 2 And FunzioniLadder(IdFun).Operandi(k).Contains("SYS") Then TmpTabDato(k).TabPages.Add(TabSYS_2)
                        If k <= 2 And FunzioniLadder(IdFun).Operandi(k).Contains("LABEL") Then TmpTabDato(k).TabPages.Add(TmpLabel(k))
                    End If
                Next

            End If

            lblNomeFun.Text = FunzioniLadder(IdFun).Nome
            chkIncondizionato.Enabled = FunzioniLadder(IdFun).Incondizionato

            ' Commento(0) is a resource key; an empty one hides the label entirely.
            If FunzioniLadder(IdFun).Commento(0) = String.Empty Then
                lblCommento.Text = String.Empty
                lblCommento.Visible = False
            Else
                lblCommento.Visible = True
                lblCommento.Text = ResourcesLang(FunzioniLadder(IdFun).Commento(0))

                ' Families get extra help lines appended: EADD gets keys 800, 801 and 792, while
                ' L-prefixed variants use 793 instead of 792; the XOR family appends the
                ' instruction name itself.
                Select Case FunzioniLadder(IdFun).Nome
                    Case "ADD", "SUB", "MUL", "DIV"
                        lblCommento.Text &= vbCrLf & ResourcesLang(791) & vbCrLf & ResourcesLang(801) & vbCrLf & ResourcesLang(792)
                    Case "EADD", "ESUB", "EMUL", "EDIV"
                        lblCommento.Text &= vbCrLf & ResourcesLang(800) & vbCrLf & ResourcesLang(801) & vbCrLf & ResourcesLang(792)
                    Case "LADD", "LSUB", "LMUL", "LDIV"
                        lblCommento.Text &= vbCrLf & ResourcesLang(791) & vbCrLf & ResourcesLang(801) & vbCrLf & ResourcesLang(793)
                    Case "LEADD", "LESUB", "LEMUL", "LEDIV"
                        lblCommento.Text &= vbCrLf & ResourcesLang(800) & vbCrLf & ResourcesLang(801) & vbCrLf & ResourcesLang(793)
                    Case "INC", "DEC", "MOV", "LSHIFT", "RSHIFT", "LROT", "RROT", "CMP", "BTW", "SCMP"
                        lblCommento.Text &= vbCrLf & ResourcesLang(792)
                    Case "LINC", "LDEC", "LMOV", "LLSHIFT", "LRSHIFT", "LLROT", "LRROT", "LCMP", "LBTW", "LSCMP"
                        lblCommento.Text &= vbCrLf & ResourcesLang(793)
                    Case "BXOR", "BXORN", "XOR", "XORNOT", "BXOR_NOT", "XOR_NOT"
                        lblCommento.Text &= " " & FunzioniLadder(IdFun).Nome
                    Case "MOVIND", "INDMOV"
                        lblCommento.Text &= " " & ResourcesLang(848)
                End Select
            End If

        Catch ex As Exception
            ' Any failure in the update is reported in a message box rather than propagated;
            ' Finally still clears the flag so later selections are not ignored.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            FlgOnLoad = False
        End Try

    End Sub

    ''' <summary>
    ''' The group must be selected first: its change handler repopulates lstFunzioni before this
    ''' searches it, and the nested update returns early because of the flag.
    ''' </summary>
    Private Sub SelectFun(ByVal i As Integer)
        IdFun = i
        lstElenco.SelectedIndex = FunzioniLadder(i).GruppoIstruzioni
        txtCodice.Text = FunzioniLadder(i).Codice
        Dim y As Integer
        For y = 0 To lstFunzioni.Items.Count - 1
            If Trim(lstFunzioni.Items(y).ToString.Substring(0, 10)) = FunzioniLadder(i).Nome Then
                lstFunzioni.SelectedIndex = y
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' True when IndToCheck contains one of the area prefixes immediately followed by Separatore.
    ''' The address boxes txtIndirizzo_0–3 check DATA, TIMER and COUNTER; any other name checks the
    ''' I/O and system areas. String.Contains is case-sensitive regardless of Option Compare Text.
    ''' </summary>
    Function ControllaOperandoSelezionato(ByVal NameTxt As String, ByVal IndToCheck As String) As Boolean
        Dim TmpArray As String()
        Dim TmpArray1 As String() = {"DATA", "TIMER", "COUNTER"}
        Dim TmpArray2 As String() = {"INP", "OUT", "TIM", "CNT", "FLAG", "RTF", "SYS", "FRZ", "KEY", "LED", "BLINK"}

        Select Case NameTxt
            Case "txtIndirizzo_0", "txtIndirizzo_1", "txtIndirizzo_2", "txtIndirizzo_3"
                TmpArray = TmpArray1
            Case Else
                TmpArray = TmpArray2
        End Select

        Dim i As Integer
        For i = 0 To TmpArray.Count - 1
            If IndToCheck.Contains(TmpArray(i) & Separatore) Then Return True
        Next

        Return False
    End Function

    ''' <summary>
    ''' A group change repopulates the function list, then refreshes with empty arguments so the
    ''' current lstFunzioni row decides the instruction.
    ''' </summary>
    Private Sub lstElenco_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstElenco.SelectedIndexChanged
        AggiornaElencoFunzioni()
        AggiornaFunzioneSelezionata(String.Empty, String.Empty)
        lstElenco.Focus()
    End Sub

    Private Sub lstFunzioni_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstFunzioni.SelectedIndexChanged
        AggiornaFunzioneSelezionata(String.Empty, String.Empty)
        lstFunzioni.Focus()
    End Sub

    ''' <summary>
    ''' Each call to AggiungiEventiTextBox attaches handlers again, so running this twice would fire
    ''' every handler twice.
    ''' </summary>
    Private Sub SetupEventHandlersFunction()

        AggiungiEventiTextBox(txtIndirizzo_0)
        AggiungiEventiTextBox(txtIndirizzo_1)
        AggiungiEventiTextBox(txtIndirizzo_2)
        AggiungiEventiTextBox(txtIndirizzo_3)
        AggiungiEventiTextBox(txtCostante_0)
        AggiungiEventiTextBox(txtCostante_1)
        AggiungiEventiTextBox(txtCostante_2)
        AggiungiEventiTextBox(txtCostante_3)
        AggiungiEventiTextBox(txtBit_0)
        AggiungiEventiTextBox(txtCodice)

    End Sub

    Private Sub AggiungiEventiTextBox(ByVal TmpText As KryptonTextBox)
        AddHandler TmpText.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler TmpText.TextChanged, AddressOf Controls_TextChanged
        AddHandler TmpText.KeyDown, AddressOf Controls_KeyDown
    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Tag is used as the slot index into the rbDEC array for every box these handlers are
        ' attached to, because And evaluates both sides; each such box therefore needs a Tag
        ' convertible to 0–3.
        Dim TmpText As KryptonTextBox = sender
        Dim TmpDec As KryptonRadioButton() = {rbDEC_0, rbDEC_1, rbDEC_2, rbDEC_3}

        ' Ctrl+C and Ctrl+V pass through so copy and paste keep working; every other Ctrl or Alt
        ' combination is suppressed.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub

        If e.Alt Or e.Control Then
            e.SuppressKeyPress = True
        End If
        ' A constant box whose decimal option is off accepts hex letters A–F as well as digits and
        ' editing keys.
        If (Not TmpDec(TmpText.Tag).Checked) And (TmpText.Name = "txtCostante_0" Or TmpText.Name = "txtCostante_1" Or TmpText.Name = "txtCostante_2" Or TmpText.Name = "txtCostante_3") Then
            If Not (e.KeyCode >= Keys.A And e.KeyCode <= Keys.F _
               Or e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 _
               Or e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 _
               Or e.KeyCode = Keys.Back _
               Or e.KeyCode = Keys.Delete _
               Or e.KeyCode = Keys.Home _
               Or e.KeyCode = Keys.End _
               Or e.KeyCode = Keys.Insert _
               Or e.KeyCode = Keys.Left _
               Or e.KeyCode = Keys.Right _
               ) Then
                e.SuppressKeyPress = True
            End If
        Else
            ' Every other box, and decimal constants, accept only digits from either keyboard row
            ' plus navigation and deletion keys.
            If Not (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 _
               Or e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 _
               Or e.KeyCode = Keys.Back _
               Or e.KeyCode = Keys.Delete _
               Or e.KeyCode = Keys.Home _
               Or e.KeyCode = Keys.End _
               Or e.KeyCode = Keys.Insert _
               Or e.KeyCode = Keys.Left _
               Or e.KeyCode = Keys.Right _
               ) Then
                e.SuppressKeyPress = True
            End If
        End If

    End Sub

End Class
