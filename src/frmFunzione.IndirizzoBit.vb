' Keeps the operand fields of this form in step as the user types, and stores symbolic names and
' comments for operands and for the sixteen bits of a DATA word. Operands are found through
' IdOperandi, which maps an upper-case address key to an index in ElencoOperandi, and through
' IdSimbolico. Per-bit data lives in ElencoBIT_DATA lists, which are created the first time a bit
' is written. The TextChanged handlers share the flags FlgChangeInd and FlgChangeSim: a handler
' sets one while it rewrites other boxes, so the handlers those writes trigger exit at once, and
' clears it before returning. Each stored edit is wrapped between SalvaUndo(3, True) and
' SalvaUndo(3, False).
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_Programma

Partial Public Class frmFunzione
    Inherits KryptonForm

    'Dim componente su cui sono usciti premendo la D

    Private Sub SalvaCommento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaComm.Click
        'SCRITTURA DEL COMMENTO DELL'OPERANDO SELEZIONATO
        Dim Ind As String = txtIndirizzo.Text

        ' Option Compare Text makes = and <> case-insensitive, but dictionary lookups do not
        ' follow it, so the key is upper-cased. Or evaluates both sides, and a blank address is
        ' rejected.
        If Not IdOperandi.ContainsKey(Ind.ToUpper) Or Ind = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The confirmation shows the address and the new comment in brackets; answering No leaves
        ' the operand unchanged.
        If MessageBox.Show(ResourcesLang(757) & " " & Ind.ToUpper & " ?" & vbNewLine & "[" & txtCommento.Text & "]", ResourcesLang(670), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The undo calls go before and after the write, so both states of the change are
            ' recorded.
            SalvaUndo(3, True)
            ElencoOperandi(IdOperandi(Ind.ToUpper)).Commento = txtCommento.Text
            SalvaUndo(3, False)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub SfogliaBit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfogliaBit.Click
        'SFOGLIA DEGLI ELEMENTI DELL'ELENCO BIT

        ObjElenco = If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder)
        IdElenco = "BIT"
        frmElenco.SelezionaTipoDati(False)
        Sel_Elenco = txtBit_0.Text.ToUpper
        frmElenco.Text = ResourcesLang(674)
        frmElenco.ShowDialog()

        'Sono stati selezionati i dati dalla form operandi 
        If FlgOK Then
            txtBit_0.Text = Sel_Elenco

            ' The word key is "DATA", then Separatore, then the text of txtIndirizzo_1; the word's
            ' own symbol and comment are refreshed as well as the chosen bit's.
            If IdOperandi.ContainsKey("DATA" & Separatore & txtIndirizzo_1.Text) Then
                txtNomeSimb.Text = ElencoOperandi(IdOperandi("DATA" & Separatore & txtIndirizzo_1.Text)).Simbolico
                txtCommento.Text = ElencoOperandi(IdOperandi("DATA" & Separatore & txtIndirizzo_1.Text)).Commento
            End If

            If ElencoBIT_DATA.ContainsKey("DATA" & Separatore & txtIndirizzo_1.Text) Then
                ' The chosen bit, converted with CInt, indexes the 16-entry list of that word.
                txtNomeSimbBIT.Text = ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text)(CInt(txtBit_0.Text)).Simbolico
                txtCommentoBIT.Text = ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text)(CInt(txtBit_0.Text)).Commento
            Else
                txtNomeSimbBIT.Text = String.Empty
                txtCommentoBIT.Text = String.Empty
            End If
        End If
    End Sub

    Private Sub ScriviSimbBIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScriviSimbBIT.Click
        'SCRITTURA/MODIFICA DEL SIMBOLICO DEL BIT 
        If Not IdOperandi.ContainsKey("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper) Or txtIndirizzo_1.Text = String.Empty Or txtBit_0.Text = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' While symbols are blocked at terminal level, no bit symbol can be written.
        If Terminale.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim Valore As String = String.Empty

        ' The prompt is prefilled with the bit's current symbol when the word already has a bit
        ' list, otherwise it is empty.
        If ElencoBIT_DATA.ContainsKey("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper) Then Valore = ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper)(CInt(txtBit_0.Text)).Simbolico
        ImgBackRichiesta = 8
        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ DATA" & Separatore & txtIndirizzo_1.Text & " - Bit : " & txtBit_0.Text & " ] "
        frmRichiesta.txtRisposta.Text = Valore
        frmRichiesta.txtRisposta.MaxLength = 12
        frmRichiesta.ShowDialog()

        ' Risposta is the shared field in which frmRichiesta leaves the answer.
        Dim NomeSimbBIT As String = Risposta

        ' The answer is cut to 12 characters as well as limited by MaxLength, e.g. a 15-character
        ' answer keeps its first 12.
        If NomeSimbBIT.Length > 12 Then NomeSimbBIT = NomeSimbBIT.Substring(0, 12)

        'SE L'ELENCO DEI BIT DELLA DATA NON ESISTE VIENE CREATO
        If Not ElencoBIT_DATA.ContainsKey("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper) Then
            ' The list gets 16 entries with Indirizzo "0" to "15", so any bit 0 to 15 can be
            ' indexed. It is created before the name check, so it remains even when the name is
            ' refused.
            ElencoBIT_DATA.Add("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper, New List(Of StrutturaOperandi))

            For i As Integer = 0 To 15
                ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper).Add(New StrutturaOperandi)
                ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper)(i).Indirizzo = i.ToString
            Next
        End If

        ' CheckSimbolicoBIT receives the name, the word key and the bit; False means the name is
        ' refused and nothing is stored.
        If Not CheckSimbolicoBIT(NomeSimbBIT, "DATA" & Separatore & txtIndirizzo_1.Text.ToUpper, txtBit_0.Text) Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            NomeSimbBIT = String.Empty
            Exit Sub
        End If

        SalvaUndo(3, True)
        ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper)(CInt(txtBit_0.Text)).Simbolico = NomeSimbBIT
        SalvaUndo(3, False)
        txtNomeSimbBIT.Text = NomeSimbBIT
        ' FlgChangeSimb records that symbols were changed.
        FlgChangeSimb = True

    End Sub

    Private Sub SalvaCommBIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaCommBIT.Click
        'SCRITTURA DEL COMMENTO DEL BIT 
        If Not IdOperandi.ContainsKey("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper) Or txtIndirizzo_1.Text = String.Empty Or txtBit_0.Text = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The confirmation shows word, bit and new comment; answering No stores nothing.
        If MessageBox.Show(ResourcesLang(757) & " DATA" & Separatore & txtIndirizzo_1.Text.ToUpper & " - " & ResourcesLang(190) & " : " & txtBit_0.Text.ToUpper & " ?" & vbNewLine & "[" & txtCommentoBIT.Text & "]", ResourcesLang(670), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            SalvaUndo(3, True)
            'SE L'ELENCO DEI BIT DELLA DATA NON ESISTE VIENE CREATO
            If Not ElencoBIT_DATA.ContainsKey("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper) Then
                ' The list is created inside the undo brackets, so the recorded change includes
                ' its creation.
                ElencoBIT_DATA.Add("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper, New List(Of StrutturaOperandi))

                For i As Integer = 0 To 15
                    ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper).Add(New StrutturaOperandi)
                    ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper)(i).Indirizzo = i.ToString
                Next
            End If

            ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text.ToUpper)(CInt(txtBit_0.Text)).Commento = txtCommentoBIT.Text
            FlgChangeSimb = True
            SalvaUndo(3, False)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Indirizzo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzo_0.TextChanged, _
                                                                                                          txtIndirizzo_1.TextChanged, _
                                        txtIndirizzo_2.TextChanged, _
                                        txtIndirizzo_3.TextChanged
        'Cambiamento del TextBox dell'indirizzo dell'operando
        Dim FBDataMaxIndex As Integer = NumDATA - 1

        If FlgChangeInd = True Or FlgChangeSim = True Then Exit Sub
        ' The sender's Tag holds its slot, 0 to 3, which indexes the parallel arrays of combos,
        ' symbol boxes and comment boxes below.
        Dim TxtSender As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        Dim CmbFB() As KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}

        Dim ElencoTextSimb() As KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2, txtNomeSimb_3}
        Dim ElencoTextCom() As KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2, txtCommento_3}
        ' The key joins the area chosen in the slot's combo with the typed number, e.g. combo
        ' "DATA" and text "7" give "DATA", Separatore, "7".
        Dim Indirizzo As String = CmbFB(CInt(TxtSender.Tag)).Text & Separatore & TxtSender.Text
        ' The flag makes the symbol-box handler ignore the writes this method makes to those
        ' boxes.
        FlgChangeInd = True

        'SE L'OPERANDO NON ESISTE NELL'ELENCO O NON è STATO INSERITO NIENTE NELLA TEXTBOX
        If Not IdOperandi.ContainsKey(Indirizzo.ToUpper) Or TxtSender.Text = String.Empty Then
            ElencoTextSimb(CInt(TxtSender.Tag)).Text = String.Empty
            ElencoTextCom(CInt(TxtSender.Tag)).Text = String.Empty

            ' Only slot 1 feeds the bit panel, so its bit fields are cleared too.
            If CInt(TxtSender.Tag) = 1 Then
                txtNomeSimbBIT.Text = String.Empty
                txtCommentoBIT.Text = String.Empty
            End If

            FlgChangeInd = False
            Exit Sub
        End If

        'SE L'OPERANDO ESISTE NELL'ELENCO
        ElencoTextSimb(CType(TxtSender.Tag, Integer)).Text = ElencoOperandi(IdOperandi(Indirizzo)).Simbolico
        ElencoTextCom(CType(TxtSender.Tag, Integer)).Text = ElencoOperandi(IdOperandi(Indirizzo)).Commento

        If CInt(TxtSender.Tag) = 1 Then
            ' An empty bit box defaults to "0". txtBit_0_TextChanged exits while the flag is set,
            ' so this method fills the bit fields itself.
            If txtBit_0.Text = String.Empty Then txtBit_0.Text = "0"

            If txtBit_0.Text <> String.Empty AndAlso ElencoBIT_DATA.ContainsKey(Indirizzo) Then
                txtNomeSimbBIT.Text = ElencoBIT_DATA(Indirizzo)(CInt(txtBit_0.Text)).Simbolico
                txtCommentoBIT.Text = ElencoBIT_DATA(Indirizzo)(CInt(txtBit_0.Text)).Commento
            Else
                txtNomeSimbBIT.Text = String.Empty
                txtCommentoBIT.Text = String.Empty
            End If
        End If


        ' The flag is cleared before the function block part, which only touches labels.
        FlgChangeInd = False

        ' Only view 3 shows function block variables. The slot's label shows the first ElencoVarFB
        ' entry whose Operando equals the address and stays hidden when there is none.
        If SelectView <> 3 Then Exit Sub

        Dim VarFB() As Label = {lblVarFB_0, lblVarFB_1, lblVarFB_2, lblVarFB_3}
        VarFB(CInt(TxtSender.Tag)).Visible = False

        For i As Integer = 0 To FunctionBlock(IdFB).ElencoVarFB.Count - 1
            If FunctionBlock(IdFB).ElencoVarFB(i).Operando = Indirizzo Then
                VarFB(CInt(TxtSender.Tag)).Visible = True
                VarFB(CInt(TxtSender.Tag)).Text = ("Var.FB : " & FunctionBlock(IdFB).ElencoVarFB(i).Indirizzo)
                Exit For
            End If
        Next
    End Sub

    Private Sub NomeSimb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomeSimb_0.TextChanged, _
                                                                                                         txtNomeSimb_1.TextChanged, _
                                        txtNomeSimb_2.TextChanged, _
                                        txtNomeSimb_3.TextChanged
        'Cambiamento del TextBox del simbolico dell'operando
        If FlgChangeInd = True Or FlgChangeSim = True Then Exit Sub
        Dim TxtSender As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        ' An empty symbol leaves address and comment as they are.
        If TxtSender.Text = String.Empty Then Exit Sub
        Dim CmbFB() As KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}
        Dim ElencoTextInd() As KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2, txtIndirizzo_3}
        Dim ElencoTextCom() As KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2, txtCommento_3}

        ' The address and comment are cleared first, so a symbol that matches nothing leaves both
        ' empty.
        FlgChangeSim = True

        'L'indirizzo dellOperando diventa vuoto
        ElencoTextInd(CType(TxtSender.Tag, Integer)).Text = String.Empty
        ElencoTextCom(CType(TxtSender.Tag, Integer)).Text = String.Empty

        'Se il simbolico esiste nella lista 
        If IdSimbolico.ContainsValue(TxtSender.Text.ToUpper) Then
            ' The match is exact, so the text is upper-cased. The position of the match among
            ' IdSimbolico.Values is used directly as an index into ElencoOperandi, so the two must
            ' stay in the same order.
            Dim IndexSimb As Integer = Array.IndexOf(IdSimbolico.Values.ToArray, TxtSender.Text.ToUpper)

            ' ControllaOperandoSelezionato can veto the operand for this box; the address then
            ' stays empty.
            If Not ControllaOperandoSelezionato(ElencoTextInd(CInt(TxtSender.Tag)).Name, ElencoOperandi(IndexSimb).Indirizzo) Then
                FlgChangeSim = False
                Exit Sub
            End If
            ' The stored address is split at its first Separatore, e.g. "TIMER", Separatore, "3"
            ' puts "TIMER" in the combo and "3" in the address box.
            Dim Operando As String = ElencoOperandi(IndexSimb).Indirizzo.Substring(0, ElencoOperandi(IndexSimb).Indirizzo.IndexOf(Separatore))

            ' A disabled combo cannot switch area, so TIMER and COUNTER symbols are ignored there.
            ' The comparison is case-insensitive.
            If Not CmbFB(CInt(TxtSender.Tag)).Enabled And (Operando = "TIMER" Or Operando = "COUNTER") Then
                FlgChangeSim = False
                Exit Sub
            End If

            ' Rewriting Text with the stored spelling resets the caret, so the selection is saved
            ' and restored. The rewrite re-enters this handler, which exits because FlgChangeSim
            ' is set.
            Dim Pos As Integer = TxtSender.SelectionStart
            Dim Lunghezza As Integer = TxtSender.SelectionLength

            'Si mette lNDIRIZZO dell'operando e si cambia la selezione del simbolico
            CmbFB(CInt(TxtSender.Tag)).Text = Operando
            ElencoTextInd(CInt(TxtSender.Tag)).Text = ElencoOperandi(IndexSimb).Indirizzo.Substring(ElencoOperandi(IndexSimb).Indirizzo.IndexOf(Separatore) + 1)

            TxtSender.Text = ElencoOperandi(IndexSimb).Simbolico
            TxtSender.Focus()
            TxtSender.SelectionStart = Pos
            TxtSender.SelectionLength = Lunghezza
        End If

        'CERCO IL COMMENTO 
        Dim Indirizzo As String = CmbFB(CInt(TxtSender.Tag)).Text & Separatore & ElencoTextInd(CInt(TxtSender.Tag)).Text

        ' With no matching symbol the address box is empty, so this key is usually absent and the
        ' comment stays cleared.
        If IdOperandi.ContainsKey(Indirizzo) Then
            ElencoTextCom(CInt(TxtSender.Tag)).Text = ElencoOperandi(IdOperandi(Indirizzo)).Commento
        End If

        FlgChangeSim = False
    End Sub

    Private Sub txtIndirizzo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzo.TextChanged
        'SE L'OPERANDO NON ESISTE NELL'ELENCO O NON E' STATO DIGITATO NIENTE NELLA TEXTBOX
        If FlgChangeInd = True Or FlgChangeSim = True Then Exit Sub

        FlgChangeInd = True

        ' A missing or blank address clears symbol and comment.
        If Not IdOperandi.ContainsKey(txtIndirizzo.Text.ToUpper) Or txtIndirizzo.Text = String.Empty Then
            txtNomeSimb.Text = String.Empty
            txtCommento.Text = String.Empty
        Else
            ' When the operand is vetoed for this box, symbol and comment keep their previous
            ' text.
            If Not ControllaOperandoSelezionato("txtIndirizzo", txtIndirizzo.Text.ToUpper) Then
                FlgChangeInd = False
                Exit Sub
            End If

            If IdOperandi.ContainsKey(txtIndirizzo.Text.ToUpper) Then
                ' The text is rewritten in upper case, keeping the caret, so the lookups below can
                ' use it directly as a key.
                Dim Pos As Integer = txtIndirizzo.SelectionStart
                Dim Lunghezza As Integer = txtIndirizzo.SelectionLength

                txtIndirizzo.Text = txtIndirizzo.Text.ToUpper
                txtIndirizzo.Focus()
                txtIndirizzo.SelectionStart = Pos
                txtIndirizzo.SelectionLength = Lunghezza
            End If

            txtNomeSimb.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Simbolico
            txtCommento.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Commento

            ' In view 3, lblVarFB shows the first function block variable bound to this address.
            If SelectView = 3 Then
                lblVarFB.Visible = False

                For i As Integer = 0 To FunctionBlock(IdFB).ElencoVarFB.Count - 1
                    If FunctionBlock(IdFB).ElencoVarFB(i).Operando = (txtIndirizzo.Text) Then
                        lblVarFB.Visible = True
                        lblVarFB.Text = ("Var.FB : " & FunctionBlock(IdFB).ElencoVarFB(i).Indirizzo)
                        Exit For
                    End If
                Next
            End If
        End If

        FlgChangeInd = False
    End Sub

    Private Sub txtNomeSimb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomeSimb.TextChanged
        If FlgChangeInd = True Or FlgChangeSim = True Then Exit Sub
        FlgChangeSim = True
        ' The address and comment are cleared first. The flag stops txtIndirizzo_TextChanged from
        ' reacting to these writes.
        txtIndirizzo.Text = String.Empty
        txtCommento.Text = String.Empty

        If txtNomeSimb.Text <> String.Empty Then

            If IdSimbolico.ContainsValue(txtNomeSimb.Text.ToUpper) Then
                ' The match position in IdSimbolico.Values doubles as the index into
                ' ElencoOperandi, as in the four-slot handler.
                Dim IndexSimb As Integer = Array.IndexOf(IdSimbolico.Values.ToArray, txtNomeSimb.Text.ToUpper)

                If Not ControllaOperandoSelezionato("txtIndirizzo", ElencoOperandi(IndexSimb).Indirizzo) Then
                    FlgChangeSim = False
                    Exit Sub
                End If
                ' Here the full address, area included, goes into the single address box.
                txtIndirizzo.Text = (ElencoOperandi(IndexSimb).Indirizzo)
                Dim Pos As Integer = txtNomeSimb.SelectionStart
                Dim Lunghezza As Integer = txtNomeSimb.SelectionLength

                txtNomeSimb.Text = ElencoOperandi(IndexSimb).Simbolico
                txtNomeSimb.Focus()
                txtNomeSimb.SelectionStart = Pos
                txtNomeSimb.SelectionLength = Lunghezza
            End If

            ' The comment is filled only when the address now set is a known operand.
            If IdOperandi.ContainsKey(txtIndirizzo.Text) Then txtCommento.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Commento

            txtNomeSimb.Focus()
        End If
        FlgChangeSim = False
    End Sub

    Private Sub txtBit_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBit_0.TextChanged
        If FlgChangeInd = True Or FlgChangeSim = True Then Exit Sub

        ' The flag stops Indirizzo_TextChanged from reacting while the bit fields are updated.
        FlgChangeInd = True

        'SE NON E' STATO INSERITO UN NUMERO
        If Not IsNumeric(txtBit_0.Text) Then
            txtNomeSimbBIT.Text = String.Empty
            txtCommentoBIT.Text = String.Empty
        Else

            ' Only 0 to 15 can index the 16-entry bit list; e.g. "16", or a word with no bit list,
            ' clears both bit fields.
            If txtBit_0.Text <> String.Empty AndAlso CInt(txtBit_0.Text) >= 0 AndAlso CInt(txtBit_0.Text) <= 15 AndAlso ElencoBIT_DATA.ContainsKey("DATA" & Separatore & txtIndirizzo_1.Text) Then
                txtNomeSimbBIT.Text = ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text)(CInt(txtBit_0.Text)).Simbolico
                txtCommentoBIT.Text = ElencoBIT_DATA("DATA" & Separatore & txtIndirizzo_1.Text)(CInt(txtBit_0.Text)).Commento
            Else
                txtNomeSimbBIT.Text = String.Empty
                txtCommentoBIT.Text = String.Empty
            End If
        End If

        FlgChangeInd = False
    End Sub

End Class
