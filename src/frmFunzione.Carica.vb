' Opens the editor for one ladder function element and fills it from the component at the start
' position, taken from a network when SelectView is 2 and from a function block otherwise. Load
' clears the fields, rebuilds the function list while FlgOnLoad is set, and applies the selected
' function. When the component is a function (Strumento 6), each of up to four operands is shown
' on the tab page chosen from its stored text and the function's operand descriptor. The
' decimal/hex and sign radio handlers convert the constant text and refresh its help text. Option
' Compare Text makes "=" string tests, such as the function name checks, case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmFunzione
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub frmFunzione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index n maps to operand n's controls, so the loops below can address all four operands
        ' the same way.
        Dim cmbData() As KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}
        Dim lblData() As KryptonLabel = {lblData_0, lblData_1, lblData_2, lblData_3}

        ' FlgOnLoad stays True while the function list is rebuilt and is cleared before the
        ' selected function is applied.
        FlgOnLoad = True
        Me.Icon = SceltaIconaForm()
        FlgChangeInd = False
        FlgChangeSim = False

        If SelectView = 2 Then
            CompToCheck = Network(IdNet).Componenti(PosStartY)(PosStartX)
        Else
            CompToCheck = FunctionBlock(IdFB).Componenti(PosStartY)(PosStartX)
        End If

        'pulisci campi - update simbolici
        PulisciCampi()
        ' Fields are cleared first, then the texts are refreshed, and only then are the current
        ' symbolic names saved.
        AggiornaTesti()
        SalvaSimboliciAttuali()

        'funzioni
        SetupEventHandlersFunction()

        lstElenco.Items.Clear()
        ' View 3 gets a prefixed first entry; the other six entries are the same in every view.
        If SelectView = 3 Then
            lstElenco.Items.Add(ResourcesLang(896) & " - " & ResourcesLang(744))
        Else
            lstElenco.Items.Add(ResourcesLang(744))
        End If
        lstElenco.Items.Add(ResourcesLang(745))
        lstElenco.Items.Add(ResourcesLang(746))
        lstElenco.Items.Add(ResourcesLang(747))
        lstElenco.Items.Add(ResourcesLang(748))
        lstElenco.Items.Add(ResourcesLang(749))
        lstElenco.Items.Add(ResourcesLang(784))
        lstElenco.SelectedIndex = 0

        txtNome.Text = String.Empty
        chkIncondizionato.Checked = False
        chkMascherato.Checked = False

        'combo
        AggiornaElencoFunzioni()

        FlgOnLoad = False

        ' The function is first applied with empty arguments; for an existing function element it
        ' is applied again below with the stored address.
        AggiornaFunzioneSelezionata(String.Empty, String.Empty)

        For n = 0 To 3
            cmbData(n).SelectedIndex = 0
            ' The area combo replaces the fixed label when the operand descriptor contains TIMCNT,
            ' or contains NVDATA on an ARM,SERIES microprocessor; an NVDATA operand on any other
            ' target keeps the label.
            Dim Bl = (FunzioniLadder(IdFun).Operandi(n).Contains("TIMCNT") OrElse (Terminale.Microprocessore.Contains("ARM,SERIES") AndAlso FunzioniLadder(IdFun).Operandi(n).Contains("NVDATA")))
            cmbData(n).Enabled = Bl
            cmbData(n).Visible = Bl
            lblData(n).Visible = Not Bl
        Next

        Dim StrSel = CompToCheck
        ' Only function components (Strumento 6) are copied into the form; any other component
        ' leaves the cleared fields.
        If StrSel.Strumento = 6 Then
            AggiornaFunzioneSelezionata(StrSel.Indirizzo, String.Empty)

            chkIncondizionato.Checked = StrSel.Incondizionato
            chkMascherato.Checked = StrSel.Mascherato

            ' A function whose only operand is a LABEL uses the single name box instead of the
            ' per-operand tabs.
            If FunzioniLadder(IdFun).Num_Dati = 1 And FunzioniLadder(IdFun).Operandi(0) = "LABEL" Then
                txtNome.Text = StrSel.Data(0)
            Else
                Dim TabDato() As TabControl = {TabDato_0, TabDato_1, TabDato_2, TabDato_3}
                Dim Tabs() As TabPage = {TabDATA_0, TabDATA_1, TabDATA_2, TabDATA_3}
                Dim TabsCost() As TabPage = {TabConst_0, TabConst_1, TabConst_2, TabConst_3}
                Dim TabsLabel() As TabPage = {TabLabel_0, TabLabel_1, TabLabel_2}
                Dim TabsTxtLabel() As KryptonTextBox = {txtNome_0, txtNome_1, txtNome_2}
                Dim TabsTxtindirizz() As KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2, txtIndirizzo_3}
                Dim TabsTxtNome() As KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2, txtNomeSimb_3}
                Dim TabsTxtComm() As KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2, txtCommento_3}
                Dim TabsTxtCost() As KryptonTextBox = {txtCostante_0, txtCostante_1, txtCostante_2, txtCostante_3}
                Dim TabsPointer() As KryptonCheckBox = {chkPuntatore_0, chkPuntatore_1, chkPuntatore_2, chkPuntatore_3}

                Dim TabDecimal() As KryptonRadioButton = {rbDEC_0, rbDEC_1, rbDEC_2, rbDEC_3}
                Dim TabHex() As KryptonRadioButton = {rbHEX_0, rbHEX_1, rbHEX_2, rbHEX_3}
                Dim TabConSegno() As KryptonRadioButton = {rbConSegno_0, rbConSegno_1, rbConSegno_2, rbConSegno_3}
                Dim TabSenzaSegno() As KryptonRadioButton = {rbSenzaSegno_0, rbSenzaSegno_1, rbSenzaSegno_2, rbSenzaSegno_3}
                Dim TabSegno() As DomainUpDown = {dudSegno_0, dudSegno_1, dudSegno_2, dudSegno_3}

                Dim Bl As Boolean
                ' Operands are filled in order until n reaches Num_Dati, where Exit For stops the
                ' loop.
                For n = 0 To 3
                    If FunzioniLadder(IdFun).Num_Dati >= n + 1 Then
                        TabDecimal(n).Checked = StrSel.DecHex(n)
                        TabHex(n).Checked = Not StrSel.DecHex(n)
                        TabConSegno(n).Checked = StrSel.ConSegno(n)
                        TabSenzaSegno(n).Checked = Not StrSel.ConSegno(n)
                        TabSegno(n).Visible = TabConSegno(n).Checked

                        ' The pointer box is checked only if the function allows pointers and the
                        ' element stored one for this operand.
                        TabsPointer(n).Checked = (FunzioniLadder(IdFun).Puntatori AndAlso StrSel.Puntatore(n))

                        Dim ValoreVar As Long
                        Dim ValoreMAX As Long
                        Bl = False
                        ' Bl later allows the LABEL page; it is always True for the first operand
                        ' of MOVA, MOVT, SCMP and LSCMP.
                        If (FunzioniLadder(IdFun).Nome = "MOVA" OrElse FunzioniLadder(IdFun).Nome = "MOVT" OrElse FunzioniLadder(IdFun).Nome = "SCMP" OrElse FunzioniLadder(IdFun).Nome = "LSCMP") AndAlso n = 0 Then
                            Bl = True
                        Else
                            ' Because of n <= 0, only a numeric first operand is range-checked;
                            ' every other operand gets Bl = True. A first operand within the
                            ' maximum sets Bl False, so it is shown as a constant, not a label.
                            If IsNumeric(StrSel.Data(n)) AndAlso n <= 0 Then
                                ' DecHex True parses the text as decimal, otherwise as base 16, so
                                ' "1F" with DecHex False gives 31.
                                ValoreVar = If(StrSel.DecHex(n), CLng(StrSel.Data(n)), Convert.ToInt32(StrSel.Data(n), 16))
                                Dim LablCost() As Label = {lblHelp_0, lblHelp_1, lblHelp_2, lblHelp_3}
                                ' The maximum comes from the Tag of the help label whose index is
                                ' stored in txtCostante_0.Tag.
                                ValoreMAX = LablCost(CType(txtCostante_0.Tag, Integer)).Tag
                                Bl = (ValoreVar > ValoreMAX)
                            Else
                                Bl = True
                            End If
                        End If

                        ' Stored area operands have the form area name, Separatore, address; for
                        ' example "DATA" & Separatore & "12" splits into combo text "DATA" and
                        ' address "12".
                        If StrSel.Data(n).StartsWith("DATA" & Separatore) OrElse StrSel.Data(n).StartsWith("NVDATA" & Separatore) _
                            OrElse StrSel.Data(n).StartsWith("TIMER" & Separatore) OrElse StrSel.Data(n).StartsWith("COUNTER" & Separatore) Then

                            '"TIMER/COUNTER/DATA/NVDATA : 
                            'Estrazione valore numerico dalla parola
                            TabsTxtindirizz(n).Text = String.Empty
                            TabsTxtNome(n).Text = String.Empty
                            TabsTxtComm(n).Text = String.Empty
                            TabDato(n).SelectedTab = Tabs(n)

                            ' Same combo/label visibility rule as in the first loop, applied again
                            ' for this area operand.
                            Dim Bl1 = (FunzioniLadder(IdFun).Operandi(n).Contains("TIMCNT") OrElse (Terminale.Microprocessore.Contains("ARM,SERIES") AndAlso FunzioniLadder(IdFun).Operandi(n).Contains("NVDATA")))
                            cmbData(n).Enabled = Bl1
                            cmbData(n).Visible = Bl1
                            lblData(n).Visible = Not Bl1

                            cmbData(n).Text = StrSel.Data(n).Substring(0, StrSel.Data(n).IndexOf(Separatore))
                            TabsTxtindirizz(n).Text = StrSel.Data(n).Substring(StrSel.Data(n).IndexOf(Separatore) + 1)
                            ' The symbolic name and comment are looked up with the full stored
                            ' string, and only if it is a known operand.
                            If IdOperandi.ContainsKey(StrSel.Data(n)) Then
                                TabsTxtNome(n).Text = ElencoOperandi(IdOperandi(StrSel.Data(n))).Simbolico
                                TabsTxtComm(n).Text = ElencoOperandi(IdOperandi(StrSel.Data(n))).Commento
                            End If

                        ElseIf n = 0 AndAlso FunzioniLadder(IdFun).Operandi(0).Contains("OPERAND") Then
                            'Pagina OPERANDO

                            txtIndirizzo.Text = String.Empty
                            txtNomeSimb.Text = String.Empty
                            txtCommento.Text = String.Empty
                            ' The operand page uses the unindexed operand fields, which exist only
                            ' for the first operand.
                            TabDato(n).SelectedTab = TabOperand_0

                            txtIndirizzo.Text = StrSel.Data(0)
                            If IdOperandi.ContainsKey(StrSel.Data(0)) Then
                                txtNomeSimb.Text = ElencoOperandi(IdOperandi(StrSel.Data(0))).Simbolico
                                txtCommento.Text = ElencoOperandi(IdOperandi(StrSel.Data(0))).Commento
                            End If

                        ElseIf n = 0 AndAlso FunzioniLadder(IdFun).Operandi(0).Contains("BIT") Then
                            'Pagina BIT
                            TabDato(n).SelectedTab = TabBit_0
                            ' For a BIT first operand, Data(0) holds the bit number and Data(1)
                            ' the word that keys ElencoBIT_DATA.
                            txtBit_0.Text = StrSel.Data(0)
                            If ElencoBIT_DATA.ContainsKey(StrSel.Data(1)) And IsNumeric(StrSel.Data(0)) Then
                                txtNomeSimbBIT.Text = ElencoBIT_DATA(StrSel.Data(1))(CInt(StrSel.Data(0))).Simbolico
                                txtCommentoBIT.Text = ElencoBIT_DATA(StrSel.Data(1))(CInt(StrSel.Data(0))).Commento
                            End If

                        ElseIf n = 2 AndAlso FunzioniLadder(IdFun).Operandi(2).Contains("SYS") Then
                            'Pagina SYS
                            TabDato(n).SelectedTab = TabSYS_2

                            ' An empty or non-numeric Data(2) clears all three SYS options instead
                            ' of failing in CInt.
                            If StrSel.Data(2) = String.Empty OrElse Not IsNumeric(StrSel.Data(2)) Then
                                chkSys03.Checked = False
                                chkSys04.Checked = False
                                chkSys05.Checked = False
                            Else
                                ' Data(2) is a bit mask: bit 0 sets Sys03, bit 1 Sys04 and bit 2
                                ' Sys05, so 5 checks Sys03 and Sys05.
                                chkSys03.Checked = ((CInt(StrSel.Data(2)) And 1) > 0)
                                chkSys04.Checked = ((CInt(StrSel.Data(2)) And 2) > 0)
                                chkSys05.Checked = ((CInt(StrSel.Data(2)) And 4) > 0)
                            End If

                        ElseIf n <= 2 AndAlso Bl AndAlso FunzioniLadder(IdFun).Operandi(n).Contains("LABEL") Then
                            'Pagina LABEL
                            TabDato(n).SelectedTab = TabsLabel(n)
                            TabsTxtLabel(n).Text = StrSel.Data(n)

                        Else
                            'pagina COSTANTE
                            TabDato(n).SelectedTab = TabsCost(n)
                            ' A leading minus goes into the sign selector: "-25" gives index 1 and
                            ' text "25", while "25" gives index 0.
                            If StrSel.Data(n).StartsWith("-") Then
                                TabSegno(n).SelectedIndex = 1
                                TabsTxtCost(n).Text = StrSel.Data(n).Substring(1)
                            Else
                                TabSegno(n).SelectedIndex = 0
                                TabsTxtCost(n).Text = StrSel.Data(n)
                            End If
                        End If
                    Else
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the text, pointer and FB-variable label controls of all four operands, plus the BIT,
    ''' LABEL and OPERAND page fields, so no value from a previous element remains.
    ''' </summary>
    Private Sub PulisciCampi()
        Dim TabsTxtindirizz() As KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2, txtIndirizzo_3}
        Dim TabsTxtNome() As KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2, txtNomeSimb_3}
        Dim TabsTxtComm() As KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2, txtCommento_3}
        Dim TabsTxtCost() As KryptonTextBox = {txtCostante_0, txtCostante_1, txtCostante_2, txtCostante_3}
        Dim TabPointer() As KryptonCheckBox = {chkPuntatore_0, chkPuntatore_1, chkPuntatore_2, chkPuntatore_3}
        Dim NomeLabel() As Label = {lblVarFB_0, lblVarFB_1, lblVarFB_2, lblVarFB_3}

        For n = 0 To 3
            TabsTxtindirizz(n).Text = String.Empty
            TabsTxtNome(n).Text = String.Empty
            TabsTxtComm(n).Text = String.Empty
            TabsTxtCost(n).Text = String.Empty
            TabPointer(n).Checked = False
            NomeLabel(n).Visible = False
        Next
        txtBit_0.Text = String.Empty
        txtNomeSimbBIT.Text = String.Empty
        txtCommentoBIT.Text = String.Empty

        txtNome_0.Text = String.Empty
        txtNome_1.Text = String.Empty
        txtNome_2.Text = String.Empty

        txtIndirizzo.Text = String.Empty
        txtNomeSimb.Text = String.Empty
        txtCommento.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, and the radio's Tag must hold its operand index 0–3.
    ''' On checking, the text is read as hex and rewritten as decimal ("1F" becomes "31"). On
    ''' unchecking, Hex turns the decimal text into hex ("31" becomes "1F"). Empty text is skipped,
    ''' but the help text is always refreshed.
    ''' </summary>
    Private Sub rbDEC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDEC_0.CheckedChanged, rbDEC_3.CheckedChanged _
   , rbDEC_2.CheckedChanged, rbDEC_1.CheckedChanged
        Dim CurrentRadio As KryptonRadioButton = sender

        Dim TabsTxtCost() As KryptonTextBox = {txtCostante_0, txtCostante_1, txtCostante_2, txtCostante_3}
        If TabsTxtCost(CurrentRadio.Tag).Text <> String.Empty Then
            If CurrentRadio.Checked Then
                'decimal:
                TabsTxtCost(CurrentRadio.Tag).Text = Convert.ToInt32(TabsTxtCost(CurrentRadio.Tag).Text, 16).ToString
            Else
                'hex
                TabsTxtCost(CurrentRadio.Tag).Text = Hex(TabsTxtCost(CurrentRadio.Tag).Text)
            End If
        End If

        AggiornaTestoHelpConst(CurrentRadio.Tag)
    End Sub

    ''' <summary>
    ''' Changing the sign choice leaves the constant text as it is and only refreshes that operand's
    ''' help text.
    ''' </summary>
    Private Sub rbConSegno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbConSegno_0.CheckedChanged, rbConSegno_2.CheckedChanged, rbConSegno_1.CheckedChanged, rbConSegno_3.CheckedChanged
        Dim CurrentRadio As KryptonRadioButton = sender
        AggiornaTestoHelpConst(CurrentRadio.Tag)
    End Sub

End Class
