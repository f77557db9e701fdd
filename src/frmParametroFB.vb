' Lets the user choose the value of one function-block or resource parameter: a DATA register, a
' constant, or an operand, depending on which tabs Load puts on screen. Load picks the tabs from
' FlgParamRisorsa and the variable's operand, and fills them from the shared ParamSelect; OK
' checks the active tab and writes ParamSelect and FlgOK back before closing, while cancel clears
' both. Browse buttons go through frmElenco and the shared Sel_Elenco. Symbol and comment edits
' change ElencoOperandi between paired SalvaUndo calls. TextChanged handlers keep the address,
' symbol and comment boxes in step, using FlgChangeInd and FlgChangeSim to stop them from
' triggering each other.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Public Class frmParametroFB

#Region "Variabili"
    ''' <summary>
    ''' Ladder component under the cursor, read in Load only when FlgParamRisorsa is 0; the DATA
    ''' browse uses its Strumento when OggettoLadder is 0.
    ''' </summary>
    Private CompToCheck As StrutturaComponente

    'flag di gestione cambiamento indirizzo e simbolico
    Private FlgChangeInd As Boolean
    ''' <summary>
    ''' While FlgChangeSim is True a symbol handler is rewriting the address and comment boxes, so
    ''' the address handlers return at once; FlgChangeInd does the same in the other direction.
    ''' </summary>
    Private FlgChangeSim As Boolean

#End Region

    ''' <summary>
    ''' Builds ParamSelect from the active tab. On a validation failure it shows a message and
    ''' returns, which leaves the form open and FlgOK unchanged.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' FlgChangeSimb is set only by the two symbol-writing handlers. AggiornaSimbolici runs
        ' before validation, so symbol changes are pushed even when OK then rejects the entry.
        If FlgChangeSimb Then AggiornaSimbolici()

        If TabDato_0.SelectedTab Is TabDATA_0 Then
            ' PadLeft makes the key match the two-digit form: typing "5" looks up DATA plus
            ' Separatore plus "05". Longer input such as "123" is left as it is.
            ParamSelect = "DATA" & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)

            ' ParamSelect is cleared so the caller never receives a key that failed the lookup.
            ' ContainsKey is case-sensitive, because Option Compare Text affects only = and <>
            ' comparisons of strings.
            If Not IdOperandi.ContainsKey(ParamSelect) OrElse txtIndirizzo_0.Text = String.Empty Then
                ParamSelect = String.Empty
                MessageBox.Show(ResourcesLang(261) & " : " & ResourcesLang(753), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

        ElseIf TabDato_0.SelectedTab Is TabConst_0 Then
            If txtCostante_0.Text = String.Empty Then
                MessageBox.Show(ResourcesLang(261) & " : " & ResourcesLang(112) & "! " & lblHelp_0.Text, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The minus sign is added only in signed mode with the sign selector at index 1. Hex
            ' text is stored as decimal: "FF" becomes "255", or "-255" with the sign set. Because
            ' this is And, not AndAlso, both operands are always evaluated.
            ParamSelect = If(rbConSegno_0.Checked And dudSegno_0.SelectedIndex = 1, "-", String.Empty) & If(rbDEC_0.Checked, txtCostante_0.Text, Convert.ToInt64(txtCostante_0.Text, 16).ToString)
        ElseIf TabDato_0.SelectedTab Is TabOperand_0 Then
            ' Rejects unknown operands and any DATA address, which belongs on the DATA tab. The
            ' key is looked up exactly as typed, not upper-cased.
            If Not IdOperandi.ContainsKey(txtIndirizzo.Text) OrElse txtIndirizzo.Text = String.Empty OrElse txtIndirizzo.Text.ToUpper.Contains("DATA" & Separatore) Then
                MessageBox.Show(ResourcesLang(261) & " : " & ResourcesLang(753), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ParamSelect = txtIndirizzo.Text
        ElseIf TabDato_0.SelectedTab Is TabLabel_0 Then
            ' Only emptiness is checked on these tabs. The 0–15 bit range is enforced while typing
            ' by Controls_TextChanged.
            If txtNome_0.Text = String.Empty Then
                MessageBox.Show(ResourcesLang(261) & " : " & ResourcesLang(892), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ParamSelect = txtNome_0.Text

        ElseIf TabDato_0.SelectedTab Is TabBit_0 Then
            If txtBit_0.Text = String.Empty Then
                MessageBox.Show(ResourcesLang(261) & " : " & ResourcesLang(112) & "! " &
                    lblHelpBit_0.Text, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ParamSelect = txtBit_0.Text
        End If

        ' FlgOK = True tells the caller that ParamSelect holds an accepted value.
        FlgOK = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Symbol edits have already been written into ElencoOperandi and are not rolled back, so
    ''' cancel still pushes them.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        If FlgChangeSimb Then
            AggiornaSimbolici()
        End If

        ' An empty ParamSelect together with FlgOK = False signals to the caller that nothing was
        ' chosen.
        ParamSelect = String.Empty
        FlgOK = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter and Escape act as OK and cancel. F2 drives the DATA tab buttons and F6 the operand tab
    ''' buttons: Ctrl writes the symbol, Shift saves the comment, and a plain key browses, matching
    ''' the captions set in AggiornaTesti.
    ''' </summary>
    Private Sub frmParametroFB_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.Escape
                Call btnAnnulla_Click(sender, e)
            Case Keys.Enter
                Call btnOK_Click(sender, e)
            Case Keys.F2
                If TabDato_0.SelectedTab Is TabDATA_0 Then
                    If e.Control Then
                        Call btnScriviSimb_Click(btnScriviSimb_0, e)
                    ElseIf e.Shift Then
                        Call btnSalvaComm_Click(btnSalvaComm_0, e)
                    Else
                        Call btnSfogliaDati_Click(btnSfogliaDati_0, e)
                    End If
                End If

            Case Keys.F6
                If TabDato_0.SelectedTab Is TabOperand_0 Then
                    If e.Control Then
                        Call Me.ScriviSimbolico_Click(btnScriviSimb, e)

                    ElseIf e.Shift Then
                        Call Me.SalvaCommento_Click(btnSalvaComm, e)

                    Else
                        Call Me.Sfoglia_Click(btnSfoglia, e)
                    End If

                End If


        End Select

    End Sub

    Private Sub frmParametroFB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FlgOnLoad stays True until the end of Load, covering every programmatic fill below.
        FlgOnLoad = True
        Me.Icon = SceltaIconaForm()

        'flag di gestione cambiamento indirizzo e simbolico
        FlgChangeInd = False
        FlgChangeSim = False

        ' Clearing these boxes fires the Handles-based TextChanged handlers. With an empty address
        ' they only blank the symbol and comment, and an empty symbol makes its handler return.
        txtIndirizzo_0.Text = String.Empty
        txtNomeSimb_0.Text = String.Empty
        txtCommento_0.Text = String.Empty
        txtIndirizzo.Text = String.Empty
        txtNomeSimb.Text = String.Empty
        txtCommento.Text = String.Empty
        txtCostante_0.Text = String.Empty
        ' Stored constants are decimal: open in DEC, so OK converts only what is typed in HEX.
        rbDEC_0.Checked = True

        ' Only the pages that fit this parameter are re-added, so the OK branches can act only on
        ' tabs that are present.
        TabDato_0.TabPages.Clear()

        ' FlgParamRisorsa 0 takes the function-block path. Any other value shows the DATA tab, and
        ' the value 2 also adds the constant tab.
        If FlgParamRisorsa = 0 Then

            If SelectView = 2 Then
                ' SelectView 2 reads the cell from the network at IdNet; any other view reads it
                ' from function block IdFB, at the same cursor row and column.
                CompToCheck = Network(IdNet).Componenti(CursoreLadder.Row)(CursoreLadder.Col)
            Else
                CompToCheck = FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(CursoreLadder.Col)
            End If

            With FunctionBlock(IdFBInsert).ElencoVarFB(IdVarFBIns)
                ' The dash appears only when both parts are present. For example, symbol "MOT" and
                ' comment "run" give "MOT - run" and a title of the address followed by " : MOT -
                ' run". With both parts empty the title is just the address.
                Dim Nome As String = .Simbolico & If(.Simbolico <> String.Empty And .Commento <> String.Empty, " - ", String.Empty) & .Commento
                lblTitolo.Text = .Indirizzo & If(Nome <> String.Empty, " : " & Nome, String.Empty)

            End With

            With CompToCheck


                ' String.Contains is a case-sensitive substring test that Option Compare Text does
                ' not change.
                If FunctionBlock(IdFBInsert).ElencoVarFB(IdVarFBIns).Operando.Contains("DATA") Then
                    TabDato_0.TabPages.Add(TabDATA_0)
                    TabDato_0.SelectedTab = TabDATA_0

                    If ParamSelect <> String.Empty Then
                        ' Removes the prefix: a stored "DATA" plus Separatore plus "05" shows
                        ' "05". If Separatore is absent, IndexOf returns -1 and the whole string
                        ' is kept.
                        txtIndirizzo_0.Text = ParamSelect.Substring(ParamSelect.IndexOf(Separatore) + 1)
                        If IdOperandi.ContainsKey(ParamSelect) Then
                            txtNomeSimb_0.Text = ElencoOperandi(IdOperandi(ParamSelect)).Simbolico
                            txtCommento_0.Text = ElencoOperandi(IdOperandi(ParamSelect)).Commento
                        End If
                    End If

                Else
                    TabDato_0.TabPages.Add(TabOperand_0)
                    TabDato_0.SelectedTab = TabOperand_0

                    If ParamSelect <> String.Empty Then
                        txtIndirizzo.Text = ParamSelect
                        If IdOperandi.ContainsKey(ParamSelect) Then
                            txtNomeSimb.Text = ElencoOperandi(IdOperandi(ParamSelect)).Simbolico
                            txtCommento.Text = ElencoOperandi(IdOperandi(ParamSelect)).Commento
                        End If
                    End If
                End If

            End With
        Else
            TabDato_0.TabPages.Add(TabDATA_0)

            If FlgParamRisorsa = 2 Then TabDato_0.TabPages.Add(TabConst_0)
            ' In resource mode the title shows the current ParamSelect, which may be a DATA key or
            ' a constant.
            lblTitolo.Text = ResourcesLang(1069) & " : " & ParamSelect

            If ParamSelect.Contains("DATA") Then
                TabDato_0.SelectedTab = TabDATA_0
                If ParamSelect <> String.Empty Then
                    txtIndirizzo_0.Text = ParamSelect.Substring(ParamSelect.IndexOf(Separatore) + 1)
                    If IdOperandi.ContainsKey(ParamSelect) Then
                        txtNomeSimb_0.Text = ElencoOperandi(IdOperandi(ParamSelect)).Simbolico
                        txtCommento_0.Text = ElencoOperandi(IdOperandi(ParamSelect)).Commento
                    End If
                End If
            Else
                TabDato_0.SelectedTab = TabConst_0
                ' This is the reverse of how OK builds a constant: "-40" shows "40" with sign
                ' index 1, and "40" shows "40" with index 0.
                If ParamSelect.StartsWith("-") Then
                    dudSegno_0.SelectedIndex = 1
                    txtCostante_0.Text = ParamSelect.Substring(1)
                Else
                    dudSegno_0.SelectedIndex = 0
                    txtCostante_0.Text = ParamSelect
                End If

            End If

        End If

        AggiornaTesti()
        SalvaSimboliciAttuali()
        ' These handlers are attached after the boxes are filled, so the fills above are not
        ' clamped or cleared by Controls_TextChanged.
        SetupEventHandlersFunction()

        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Fires both when rbDEC_0 is checked and when it is unchecked. On becoming checked the text is
    ''' still hex and is parsed in base 16 ("FF" gives "255"); otherwise Hex turns the decimal text
    ''' into hex ("255" gives "FF").
    ''' </summary>
    Private Sub rbDEC_CheckedChanged(sender As Object, e As EventArgs) Handles rbDEC_0.CheckedChanged
        ' Load empties the constant box before setting rbDEC_0, so that call converts nothing.
        If txtCostante_0.Text <> String.Empty Then
            If rbDEC_0.Checked Then
                txtCostante_0.Text = (Convert.ToInt32(txtCostante_0.Text, 16).ToString)
            Else
                txtCostante_0.Text = Hex(txtCostante_0.Text)
            End If
        End If
    End Sub

    Private Sub rbConSegno_CheckedChanged(sender As Object, e As EventArgs) Handles rbConSegno_0.CheckedChanged

    End Sub

    ''' <summary>
    ''' Captions come from ResourcesLang by index. The key hints added to the buttons match the keys
    ''' handled in frmParametroFB_KeyDown.
    ''' </summary>
    Private Sub AggiornaTesti()
        Try
            If FlgParamRisorsa = 0 Then
                Me.Text = ResourcesLang(1025)
            Else
                Me.Text = ResourcesLang(1065)
            End If

            TabConst_0.Text = ResourcesLang(774)

            ' The ranges shown, 0–65535 and 0–15, are the same limits Controls_TextChanged applies
            ' to the constant and bit boxes.
            lblHelp_0.Text = ResourcesLang(773) & " 0 " & ResourcesLang(468) & " 65535"
            lblHelpBit_0.Text = ResourcesLang(773) & " 0 " & ResourcesLang(468) & " 15"
            TabOperand_0.Text = ResourcesLang(402)
            TabLabel_0.Text = ResourcesLang(425)

            GroupBoxDato_0.Text = ResourcesLang(261)

            lblIndirizzo_0.Text = ResourcesLang(272) & " : "
            lblSimbolico_0.Text = ResourcesLang(273) & " : "
            lblCommento_0.Text = ResourcesLang(387) & " : "
            chkPuntatore_0.Text = ResourcesLang(858)
            btnSfogliaDati_0.Text = ResourcesLang(442) & " [F2]"
            btnScriviSimb_0.Text = ResourcesLang(669) & " [CTRL+F2]"
            btnSalvaComm_0.Text = ResourcesLang(670) & " [SHIFT+F2]"

            lblIndirizzo.Text = ResourcesLang(272) & " : "
            lblSimbolico.Text = ResourcesLang(273) & " : "
            lblCommOp.Text = ResourcesLang(387) & " : "

            btnSfoglia.Text = ResourcesLang(442) & " [F6]"
            btnScriviSimb.Text = ResourcesLang(669) & " [CTRL+F6]"
            btnSalvaComm.Text = ResourcesLang(670) & " [SHIFT+F6]"

            lblNome_0.Text = ResourcesLang(446) & " : "
            lblCostante_0.Text = ResourcesLang(262) & " : "

            lblDECHEX_0.Text = ResourcesLang(906) & " : "
            rbConSegno_0.Text = ResourcesLang(974)
            rbSenzaSegno_0.Text = ResourcesLang(975)

            btnAnnulla.Text = ResourcesLang(10) & " [ESC]"
            btnOK.Text = "OK [ENTER]"


        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the list with the current address and reads the choice back through the shared
    ''' Sel_Elenco. A nonzero OggettoLadder overrides the component's Strumento, and resource mode
    ''' always lists PLC.
    ''' </summary>
    Private Sub btnSfogliaDati_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSfogliaDati_0.Click

        If FlgParamRisorsa = 0 Then
            ObjElenco = CType(If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder), NomeStrumento)
        Else
            ObjElenco = NomeStrumento.PLC
        End If

        IdElenco = "0"

        frmElenco.SelezionaTipoDati(False)
        ' Unlike OK, this key is built without padding the address.
        Sel_Elenco = "DATA" & Separatore & txtIndirizzo_0.Text
        frmElenco.Text = ResourcesLang(674)

        frmElenco.ShowDialog()


        ' FlgOK is set by frmElenco when a row is picked. The chosen key is then used directly to
        ' index IdOperandi.
        If FlgOK Then

            txtIndirizzo_0.Text = Sel_Elenco.Substring(Sel_Elenco.IndexOf(Separatore) + 1)
            txtNomeSimb_0.Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Simbolico
            txtCommento_0.Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Commento

        End If

        ' Resetting FlgOK stops the picker's result from being read later as this form's own
        ' result.
        FlgOK = False

    End Sub

    ''' <summary>
    ''' Writes a new symbol for the DATA address. The address must exist and
    ''' Terminale.Flg_Block_Simb must be off; the prompt in frmRichiesta starts with the current
    ''' symbol.
    ''' </summary>
    Private Sub btnScriviSimb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScriviSimb_0.Click
        Dim Simbolico As String

        Dim Indirizzo As String = "DATA" & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)

        If Not IdOperandi.ContainsKey(Indirizzo.ToUpper) Or txtIndirizzo_0.Text = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        If Terminale.Flg_Block_Simb = True Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub

        End If

        Dim ok As Boolean
        ok = False

        ImgBackRichiesta = 8


        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & Indirizzo & " ] "
        frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi(Indirizzo.ToUpper)).Simbolico
        frmRichiesta.txtRisposta.MaxLength = 12

        frmRichiesta.ShowDialog()
        ' The answer returns through the shared Risposta. It is cut to 12 characters, the same
        ' limit set as MaxLength on the prompt.
        Simbolico = Risposta

        If Simbolico.Length > 12 Then
            Simbolico = Simbolico.Substring(0, 12)
        End If

        ' CheckSimbolico gets both the symbol and its address. A rejected symbol changes nothing.
        If CheckSimbolico(Simbolico, Indirizzo.ToUpper) = False Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Simbolico = String.Empty
        Else
            ' The paired SalvaUndo(3, True/False) calls surround the change so undo holds both
            ' states. IdSimbolico keeps an upper-case copy that the symbol-lookup handlers search.
            SalvaUndo(3, True)

            ElencoOperandi(IdOperandi(Indirizzo.ToUpper)).Simbolico = Simbolico
            IdSimbolico(IdOperandi(Indirizzo.ToUpper)) = Simbolico.ToUpper

            SalvaUndo(3, False)

            ' Setting the box fires NomeSimb_TextChanged, which finds the new symbol and fills the
            ' address and comment again.
            txtNomeSimb_0.Text = Simbolico
            FlgChangeSimb = True

        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, showing the address and the new comment, then writes the comment
    ''' between the same undo pair. FlgChangeSimb is not set because only the comment changed.
    ''' </summary>
    Private Sub btnSalvaComm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvaComm_0.Click
        Dim Indirizzo As String = "DATA" & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)

        If Not IdOperandi.ContainsKey(Indirizzo.ToUpper) Or txtIndirizzo_0.Text = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        If MessageBox.Show(ResourcesLang(757) & " " & Indirizzo.ToUpper & " " & "?" & vbNewLine & "[" &
            txtCommento_0.Text & "]", ResourcesLang(670),
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then


            SalvaUndo(3, True)

            ElencoOperandi(IdOperandi(Indirizzo.ToUpper)).Commento = txtCommento_0.Text

            SalvaUndo(3, False)
        End If
    End Sub


    ''' <summary>
    ''' Browses the BlockFun list. The result is taken only if the picker set FlgOK and returned a
    ''' known operand key; the symbol comes from Simb_Elenco.
    ''' </summary>
    Private Sub Sfoglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSfoglia.Click


        ObjElenco = NomeStrumento.BlockFun
        IdElenco = "0"

        frmElenco.SelezionaTipoDati(False)
        Sel_Elenco = txtIndirizzo.Text.ToUpper
        frmElenco.Text = ResourcesLang(674)


        frmElenco.ShowDialog()

        If FlgOK And IdOperandi.ContainsKey(Sel_Elenco) Then
            ' This assignment fires txtIndirizzo_TextChanged, which may already fill the symbol
            ' and comment; the next two lines set them explicitly.
            txtIndirizzo.Text = Sel_Elenco
            txtNomeSimb.Text = Simb_Elenco
            txtCommento.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Commento
        End If

    End Sub

    ''' <summary>
    ''' Works like btnScriviSimb_Click but for the operand tab, using the address exactly as typed.
    ''' Here only the prompt's MaxLength limits the symbol length.
    ''' </summary>
    Private Sub ScriviSimbolico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScriviSimb.Click

        Dim Simbolico, Indirizzo As String

        Indirizzo = txtIndirizzo.Text


        If Not IdOperandi.ContainsKey(Indirizzo.ToUpper) Or Indirizzo = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        If Terminale.Flg_Block_Simb = True Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        Dim ok As Boolean
        ok = False

        ImgBackRichiesta = 8

        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & Indirizzo & " ] "
        frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi(Indirizzo.ToUpper)).Simbolico
        frmRichiesta.txtRisposta.MaxLength = 12

        frmRichiesta.ShowDialog()
        Simbolico = Risposta

        If CheckSimbolico(Simbolico, Indirizzo.ToUpper) = False Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Simbolico = String.Empty
        Else
            SalvaUndo(3, True)

            ElencoOperandi(IdOperandi(Indirizzo.ToUpper)).Simbolico = Simbolico
            IdSimbolico(IdOperandi(Indirizzo.ToUpper)) = Simbolico.ToUpper

            SalvaUndo(3, False)

            txtNomeSimb.Text = Simbolico
            FlgChangeSimb = True

        End If
    End Sub

    ''' <summary>
    ''' Works like btnSalvaComm_Click for the operand tab, using the address exactly as typed.
    ''' </summary>
    Private Sub SalvaCommento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvaComm.Click
        Dim Indirizzo As String = txtIndirizzo.Text

        If Not IdOperandi.ContainsKey(Indirizzo.ToUpper) Or Indirizzo = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK,
            MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        If MessageBox.Show(ResourcesLang(757) & " " & Indirizzo.ToUpper & " " & "?" & vbNewLine & "[" &
            txtCommento.Text & "]", ResourcesLang(670),
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            SalvaUndo(3, True)

            ElencoOperandi(IdOperandi(Indirizzo.ToUpper)).Commento = txtCommento.Text

            SalvaUndo(3, False)

        End If
    End Sub

    Private Sub Indirizzo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_0.TextChanged
        Dim Ind As Integer = NumDATA - 1
        Dim Indirizzo As String

        ' Returns while a symbol fill is changing this box, so the two handlers do not loop.
        If FlgChangeInd Or FlgChangeSim Then
            Exit Sub
        End If

        ' Typing "7" looks up DATA plus Separatore plus "07".
        Indirizzo = "DATA" & Separatore & txtIndirizzo_0.Text.PadLeft(2, "0"c)

        If Not IdOperandi.ContainsKey(Indirizzo.ToUpper) Or txtIndirizzo_0.Text = String.Empty Then
            ' No guard is needed here: an empty symbol makes NomeSimb_TextChanged return at once.
            txtNomeSimb_0.Text = String.Empty
            txtCommento_0.Text = String.Empty
        Else
            ' FlgChangeInd stops NomeSimb_TextChanged from reacting to the symbol written here.
            FlgChangeInd = True
            txtNomeSimb_0.Text = ElencoOperandi(IdOperandi(Indirizzo)).Simbolico
            txtCommento_0.Text = ElencoOperandi(IdOperandi(Indirizzo)).Commento
            FlgChangeInd = False
        End If


    End Sub

    ''' <summary>
    ''' Reverse lookup from a typed DATA symbol to its address. It exits at once on empty text or
    ''' while another fill is running.
    ''' </summary>
    Private Sub NomeSimb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeSimb_0.TextChanged
        Dim Indirizzo As String
        Dim Ind As Integer, SelS As Integer, SelD As Integer

        If FlgChangeInd Or FlgChangeSim Then
            Exit Sub
        End If

        If txtNomeSimb_0.Text = String.Empty Then
            Exit Sub
        Else
            FlgChangeSim = True
        End If

        ' Address and comment are cleared first, so an unknown symbol or a vetoed operand leaves
        ' both empty.
        txtIndirizzo_0.Text = String.Empty
        txtCommento_0.Text = String.Empty

        If IdSimbolico.ContainsValue(txtNomeSimb_0.Text.ToUpper) Then

            ' The position found among IdSimbolico's values is used directly as the index into
            ' ElencoOperandi, so the two must stay in the same order.
            Ind = Array.IndexOf(IdSimbolico.Values.ToArray, txtNomeSimb_0.Text.ToUpper)

            ' frmFunzione.ControllaOperandoSelezionato can reject the address found. In that case
            ' the handler stops with the boxes cleared.
            If Not frmFunzione.ControllaOperandoSelezionato("txtIndirizzo_0", ElencoOperandi(Ind).Indirizzo) Then
                FlgChangeSim = False
                Exit Sub
            End If

            ' The caret and selection are saved before the symbol is rewritten in its stored
            ' casing, then restored so typing goes on where it was. The rewrite re-enters this
            ' handler, which returns because FlgChangeSim is set.
            SelD = txtNomeSimb_0.SelectionStart
            SelS = txtNomeSimb_0.SelectionLength

            ' Only the part after the separator is shown: a stored "DATA" plus Separatore plus
            ' "12" shows "12".
            txtIndirizzo_0.Text = ElencoOperandi(Ind).Indirizzo.Substring(ElencoOperandi(Ind).Indirizzo.IndexOf(Separatore) + 1)
            txtNomeSimb_0.Text = ElencoOperandi(Ind).Simbolico

            txtNomeSimb_0.Focus()
            txtNomeSimb_0.SelectionStart = SelD
            txtNomeSimb_0.SelectionLength = SelS
        End If

        ' After a match the box holds a stored suffix, so rebuilding the key finds the comment.
        ' With no match the box is empty and the lookup fails.
        Indirizzo = "DATA" & Separatore & txtIndirizzo_0.Text

        If IdOperandi.ContainsKey(Indirizzo) Then
            txtCommento_0.Text = ElencoOperandi(IdOperandi(Indirizzo)).Commento
        End If

        FlgChangeSim = False

    End Sub


    ''' <summary>
    ''' FlgChangeInd covers the whole handler, so the upper-casing below and the symbol fill do not
    ''' re-enter either text handler.
    ''' </summary>
    Private Sub txtIndirizzo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzo.TextChanged

        If FlgChangeInd Or FlgChangeSim Then
            Exit Sub
        End If

        FlgChangeInd = True

        If Not IdOperandi.ContainsKey(txtIndirizzo.Text.ToUpper) Or txtIndirizzo.Text = String.Empty Then
            txtNomeSimb.Text = String.Empty
            txtCommento.Text = String.Empty
        Else

            'controllo errore operando
            If Not frmFunzione.ControllaOperandoSelezionato("txtIndirizzo", txtIndirizzo.Text.ToUpper) Then
                FlgChangeInd = False
                Exit Sub
            End If

            If IdOperandi.ContainsKey(txtIndirizzo.Text.ToUpper) Then
                ' Replaces the typed text with the upper-case key form; the nested TextChanged
                ' this causes returns at once.
                txtIndirizzo.Text = txtIndirizzo.Text.ToUpper
            End If

            txtNomeSimb.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Simbolico
            txtCommento.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Commento
        End If

        FlgChangeInd = False

    End Sub

    ''' <summary>
    ''' Unlike the DATA version, this clears the address and comment even when the symbol is empty,
    ''' and it shows the full address with its prefix.
    ''' </summary>
    Private Sub txtNomeSimb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomeSimb.TextChanged
        Dim Ind As Integer, SelS As Integer, SelD As Integer

        If FlgChangeInd Or FlgChangeSim Then
            Exit Sub
        End If

        FlgChangeSim = True

        txtIndirizzo.Text = String.Empty
        txtCommento.Text = String.Empty

        If Not txtNomeSimb.Text = String.Empty Then

            If IdSimbolico.ContainsValue(txtNomeSimb.Text.ToUpper) Then
                Ind = Array.IndexOf(IdSimbolico.Values.ToArray, txtNomeSimb.Text.ToUpper)

                If Not frmFunzione.ControllaOperandoSelezionato("txtIndirizzo",
                ElencoOperandi(Ind).Indirizzo) Then
                    FlgChangeSim = False
                    Exit Sub
                End If
                ' The address is written while FlgChangeSim is set, so txtIndirizzo_TextChanged
                ' ignores it.
                txtIndirizzo.Text = ElencoOperandi(Ind).Indirizzo

                SelD = txtNomeSimb.SelectionStart
                SelS = txtNomeSimb.SelectionLength

                txtNomeSimb.Text = ElencoOperandi(Ind).Simbolico

                txtNomeSimb.Focus()
                txtNomeSimb.SelectionStart = SelD
                txtNomeSimb.SelectionLength = SelS

            End If

            If IdOperandi.ContainsKey(txtIndirizzo.Text) Then


                txtCommento.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Commento
            End If

            txtNomeSimb.Focus()

        End If

        FlgChangeSim = False

    End Sub

    ''' <summary>
    ''' txtIndirizzo_0 then has two TextChanged handlers: Indirizzo_TextChanged through Handles, and
    ''' the range check added here.
    ''' </summary>
    Private Sub SetupEventHandlersFunction()

        ' '' Setup for text limiting and evaluation.
        AggiungiEventiTextBox(txtIndirizzo_0)
        AggiungiEventiTextBox(txtCostante_0)
        AggiungiEventiTextBox(txtBit_0)


    End Sub

    Private Sub AggiungiEventiTextBox(ByVal TmpText As KryptonTextBox)
        AddHandler TmpText.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler TmpText.TextChanged, AddressOf Controls_TextChanged
        AddHandler TmpText.KeyDown, AddressOf Controls_KeyDown

    End Sub


    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub


    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass through untouched. Any other Alt or Ctrl combination is suppressed,
    ''' and the allowed-key tests below never undo that suppression.
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim TmpText As KryptonTextBox = CType(sender, KryptonTextBox)
        Dim TmpRadio() As KryptonRadioButton = {rbDEC_0}


        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub

        If e.Alt Or e.Control Then
            e.SuppressKeyPress = True
        End If

        ' Because And evaluates both sides, CInt(TmpText.Tag) runs for every box using this
        ' handler. Each box's Tag must therefore convert to 0, the only index in TmpRadio.
        If (TmpRadio(CInt(TmpText.Tag)).Checked = False) And TmpText.Name = "txtCostante_0" Then
            ' In hex mode the constant box accepts A–F, digits and editing keys. KeyCode ignores
            ' Shift, so lowercase letters pass as well.
            If ((e.KeyCode >= Keys.A And e.KeyCode <= Keys.F) OrElse
            (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) OrElse
            (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9)) OrElse
            (e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Or
            e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Or
            e.KeyCode = Keys.Insert Or e.KeyCode = Keys.Left Or
            e.KeyCode = Keys.Right) Then
            Else
                e.SuppressKeyPress = True

            End If
        Else

            ' Every other case accepts only digits and editing keys. No minus key is allowed; a
            ' negative constant comes from the sign selector.
            If (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) OrElse
                (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) OrElse
                (e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Or
                e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Or
                e.KeyCode = Keys.Insert Or e.KeyCode = Keys.Left Or
                e.KeyCode = Keys.Right) Then


            Else
                e.SuppressKeyPress = True

            End If

        End If


    End Sub

    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TmpText As KryptonTextBox = CType(sender, KryptonTextBox)
        Dim TMPValue As Long = Nothing, TmpRadio() As KryptonRadioButton
        Dim Tmp As String

        ' Hex letters would fail IsNumeric, so the constant box is left out of this clearing.
        If TmpText.Name <> "txtCostante_0" Then
            If Not IsNumeric(TmpText.Text) Then
                TmpText.Text = String.Empty
            End If
        End If

        Tmp = TmpText.Text
        Try
            If Tmp = String.Empty Then
                Exit Sub
            End If

            ' TMPValue is the upper limit for the box. For the DATA address it is 99999, or
            ' NumDATA - 1 when Terminale.LadderInterpretato is set.
            Select Case TmpText.Name
                Case "txtCodice"
                    TMPValue = 99

                Case "txtCostante_0"
                    TMPValue = 65535

                    If rbDEC_0.Checked = False Then

                        ' Only the copy used for comparison is converted; the hex text itself
                        ' stays in the box unless it is clamped.
                        Dim TmpVal As Long = Convert.ToInt64(TmpText.Text, 16)
                        Tmp = TmpVal.ToString

                    End If

                Case "txtBit_0"
                    TMPValue = 15
                Case Else
                    If Terminale.LadderInterpretato = False Then
                        TMPValue = 99999
                    Else
                        TMPValue = NumDATA - 1
                    End If

            End Select

            ' The check uses the original Tmp, so a negative value is set to "0" and is not then
            ' clamped again to the maximum.
            If Convert.ToInt64(Tmp) < 0 Then TmpText.Text = "0"
            ' Example: hex "10000" is 65536, which is over 65535, so the box becomes "65535" and
            ' then, in hex mode, "FFFF". With NumDATA 100 and an interpreted ladder, an address of
            ' "150" becomes "99".
            If Convert.ToInt64(Tmp) > TMPValue Then

                ' The rewrite fires this handler again; the value is now in range, so the nested
                ' call changes nothing.
                TmpText.Text = TMPValue.ToString

                Select Case TmpText.Name
                    Case "txtCostante_0"
                        TmpRadio = {rbDEC_0}
                        If Not TmpRadio(CInt(TmpText.Tag)).Checked Then
                            TmpText.Text = Hex(TMPValue)
                        End If

                End Select

            End If


            TmpText.Focus()


        Catch ex As Exception
            ' Conversion failures end here. "1.5" passes IsNumeric but fails Convert.ToInt64, so a
            ' message is shown and the box is emptied.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            TmpText.Text = String.Empty
        End Try


    End Sub

End Class
