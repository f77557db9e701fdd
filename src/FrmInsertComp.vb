' Edits the operand of one ladder component. Load reads the component at PosStartY/PosStartX from
' the viewed network or function block and shows its address in one of two forms: a DATA word plus
' a bit (a fixed index, or another DATA word), or any other operand. Salva_Click writes address,
' symbol, mask and edge back into it. Symbol and comment edits go straight into ElencoOperandi,
' IdSimbolico and ElencoBIT_Data between SalvaUndo(3, ...) calls, and FlgChangeSimb makes both
' exit paths call AggiornaSimbolici. The TextChanged handlers map address to symbol and symbol to
' address, guarded by FlgChangeInd and FlgChangeSim. Option Compare Text makes string = and <>
' case-insensitive here, while Contains and IndexOf stay case-sensitive.
Option Compare Text
Public Class frmInsertComp
    ''' <summary>
    ''' Set in Load from Network or FunctionBlock and written only by Salva_Click. Its Strumento is
    ''' used in place of OggettoLadder whenever OggettoLadder is 0.
    ''' </summary>
    Private CompToCheck As StrutturaComponente 'componente da verificare
    ''' <summary>
    ''' Operand prefixes accepted by Salva_Click, filled by AggiornaTesti from VERSIONE_PROGRAMMA
    ''' and ObjElenco. ControllaOperandoSelezionato declares its own local OpOK and never reads this
    ''' field.
    ''' </summary>
    Private OpOK() As String
    ''' <summary>
    ''' Re-entrancy guard set while an address handler fills fields. Load holds it and FlgChangeSim
    ''' True while populating controls, so those fills do not start lookups.
    ''' </summary>
    Private FlgChangeInd As Boolean
    ''' <summary>
    ''' Re-entrancy guard set while a symbol handler rewrites the address and symbol boxes. Every
    ''' address and symbol handler exits early while either flag is True.
    ''' </summary>
    Private FlgChangeSim As Boolean


#Region "Gestione Tastiera e menu tastier"

    ' Assegna Scorciatoie da tastiera
    Private Sub frmInsertComp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Each shortcut calls the same handler as its button. Keys that belong to a tab page act
        ' only when that page, and for bits the matching TabBit page, is showing.
        Select Case e.KeyCode
            Case Keys.Escape
                Esci_Click(sender, e)
            ' Enter saves straight away. Salva_Click validates first and leaves the form open if a
            ' check fails.
            Case Keys.Enter
                Salva_Click(sender, e)


                ' Inserimento Simbolico sul DataBit
            Case Keys.F1
                ' F1 and F10 need TabPageBitVariabile, which Load adds only when
                ' Terminale.LadderInterpretato is True. Otherwise those keys never act.
                If TabIndirizzo.SelectedTab Is TabPageBIT And TabBit.SelectedTab Is TabPageBitVariabile Then ScriviSimbDataBit_Click(sender, e)

                ' Salva commento sul dataBit
            Case Keys.F2
                If TabIndirizzo.SelectedTab Is TabPageBIT And TabBit.SelectedTab Is TabPageBitVariabile Then SalvaCommDataBit_Click(sender, e)

                ' Seleziona un operandio
            Case Keys.F3
                If TabIndirizzo.SelectedTab Is TabPageOther Then Sfoglia_Click(sender, e)

                ' Inserimento Simbolico
            Case Keys.F4
                ' F4 and F5 have no tab condition. Their handlers build the address from whichever
                ' TabIndirizzo page is selected.
                ScriviSimbolico_Click(sender, e)

                ' Salva commento
            Case Keys.F5
                SalvaCommento_Click(sender, e)

                ' Seleziona un DATA
            Case Keys.F6
                If TabIndirizzo.SelectedTab Is TabPageBIT Then SfogliaData_Click(sender, e)

                ' Seleziona un BIT
            Case Keys.F7
                If TabIndirizzo.SelectedTab Is TabPageBIT And TabBit.SelectedTab Is TabPageBitFisso Then SfogliaBit_Click(sender, e)

                ' Inserimento simbolico di un BIT
            Case Keys.F8
                If TabIndirizzo.SelectedTab Is TabPageBIT And TabBit.SelectedTab Is TabPageBitFisso Then ScriviSimbBIT_Click(sender, e)

                ' Salva commento di un BIT
            Case Keys.F9
                If TabIndirizzo.SelectedTab Is TabPageBIT And TabBit.SelectedTab Is TabPageBitFisso Then SalvaCommBIT_Click(sender, e)

                ' Sfoglia DATA su Dati BIT
            Case Keys.F10
                If TabIndirizzo.SelectedTab Is TabPageBIT And TabBit.SelectedTab Is TabPageBitVariabile Then SfogliaDataBit_Click(sender, e)

            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ladderwindowsdetails.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case Keys.F12
                Try
                    ' ObjElenco was last set by AggiornaTesti, a browse handler or
                    ' ControllaOperandoSelezionato, all from the same OggettoLadder/Strumento
                    ' expression. Values 3 and 4 take the output help topics.
                    Select Case ObjElenco
                        Case 3, 4
                            If TabIndirizzo.SelectedTab Is TabPageBIT Then
                                Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "BOUTBOUTN.htm", "BOUTBOUT_NOT.htm"))
                            Else
                                Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "OUTOUTNOT.htm", "OUTOUT_NOT.htm"))
                            End If

                        Case Else
                            ' Outside the output cases, a checked edge button picks the edge topic
                            ' before the BIT/other tab is considered. Each topic pair is then
                            ' chosen by Terminale.LadderInterpretato.
                            If rbSalita.Checked = True OrElse rbDiscesa.Checked = True Then
                                Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "LDLD.htm", "RISEFALL.htm"))
                            Else
                                If TabIndirizzo.SelectedTab Is TabPageBIT Then
                                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "BLDBLDN.htm", "BTSTBLDBLD_NOT.htm"))
                                Else
                                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, If(Terminale.LadderInterpretato, "LDLDNOT.htm", "LDLD_NOT.htm"))
                                End If
                            End If
                    End Select

                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select

    End Sub


#End Region


#Region "Routines gestione bottoni [ESCI, SALVA]"

    ' Conferma chiusura finestra
    Private Sub Esci_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEsci.Click

        ' Symbol edits were already written to the shared lists when their buttons were used, so
        ' AggiornaSimbolici runs even on cancel.
        If FlgChangeSimb = True Then AggiornaSimbolici()
        ' FlgOK False tells the caller the component was not saved.
        FlgOK = False
        Close()

    End Sub

    ' Salvataggio operando inserito
    Private Sub Salva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click

        ' The BIT tab needs a valid DATA word and either a fixed bit or a second valid DATA word.
        ' The other tab needs a known, permitted, non-DATA operand.
        If TabIndirizzo.SelectedTab Is TabPageBIT Then

            ' Controllo se operando inserito è corretto
            If Not IdOperandi.ContainsKey("DATA" & Separatore & txtData.Text.PadLeft(2, "0"c)) Or txtData.Text = String.Empty Then
                ' The key is built with the number padded to two digits, e.g. "5" becomes "DATA" &
                ' Separatore & "05". Because Or evaluates both sides, an empty box pads to "00"
                ' and is still rejected by the empty test.
                MessageBox.Show("DATA : " & ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


            'Controllo il BIT
            If TabBit.SelectedTab Is TabPageBitFisso Then
                ' Only emptiness is checked here. Controls_KeyDown allows digits only, and
                ' Controls_TextChanged clamps txtBit to 0..15.
                If txtBit.Text = String.Empty Then
                    MessageBox.Show(ResourcesLang(921) & " : " & ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Else
                ' The second DATA word uses the same padded key and empty test as txtData.
                If Not IdOperandi.ContainsKey("DATA" & Separatore & txtIndirizzoDataBit.Text.PadLeft(2, "0"c)) Or txtIndirizzoDataBit.Text = String.Empty Then
                    MessageBox.Show(ResourcesLang(922) & " : " & ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If


            If FlgChangeSimb = True Then AggiornaSimbolici()
            ' The undo snapshot is taken after validation and before any field of CompToCheck is
            ' written, so a rejected save records nothing.
            SalvaUndo(1, True)

            With CompToCheck
                .Indirizzo = "DATA" & Separatore & txtData.Text.PadLeft(2, "0"c)
                ' Dati Addizionali
                If TabBit.SelectedTab Is TabPageBitFisso Then
                    ' Data(1) holds either a plain bit number such as "3" or a full DATA key. Load
                    ' tells the two apart by testing for "DATA".
                    .Data(1) = txtBit.Text
                Else
                    .Data(1) = "DATA" & Separatore & txtIndirizzoDataBit.Text.PadLeft(2, "0"c)
                End If
                .Data(2) = String.Empty
                .Data(3) = String.Empty

            End With
        Else


            ' OrElse stops at the first failing test, so the Substring runs only for a known,
            ' non-empty address. The text before the first Separatore must be in OpOK. For
            ' example, TIM & Separatore & "03" passes only when VERSIONE_PROGRAMMA is 0, because
            ' only those lists include TIM. DATA words are refused because they belong on the BIT
            ' tab.
            If IdOperandi.ContainsKey(txtIndirizzo.Text.ToUpper) = False OrElse txtIndirizzo.Text = String.Empty OrElse OpOK.Contains(txtIndirizzo.Text.ToUpper.Substring(0, txtIndirizzo.Text.IndexOf(Separatore))) = False OrElse txtIndirizzo.Text.ToUpper.Contains("DATA" & Separatore) Then
                ' Compare un messaggio che indica che l'operando non è valido
                MessageBox.Show(ResourcesLang(769), ResourcesLang(112) & " : " & txtIndirizzo.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If FlgChangeSimb = True Then AggiornaSimbolici()
            SalvaUndo(1, True)
            ' Stored upper-cased to match IdOperandi keys, which are always looked up through
            ' ToUpper in this form.
            CompToCheck.Indirizzo = txtIndirizzo.Text.ToUpper()

        End If

        'Proprietà Generiche
        With CompToCheck
            ' Data(0) takes the symbol box text as shown, even if it was typed and not found.
            ' Data(2) and Data(3) are always cleared.
            .Data(0) = txtNomeSimb.Text
            .Data(2) = String.Empty
            .Data(3) = String.Empty

            .Commento = txtCommento.Text

            ' Bottoni a Tre Stati
            .Incondizionato = False
            .Mascherato = chkMascherato.Checked
            .CasellaFunzione = 0

            ' Radio Button Fronti
            If rbNormale.Checked Then .Fronte = 0
            If rbSalita.Checked Then .Fronte = 1
            If rbDiscesa.Checked Then .Fronte = 2

        End With

        ' FlgOK True is the caller's signal to use the modified CompToCheck.
        FlgOK = True

        Close()
    End Sub

#End Region


#Region "Routines gestione associata a bottoni [SFOGLIA]"

    ' Cerca operando da inserire in LADDER
    Private Sub Sfoglia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSfoglia.Click


        ' IdElenco "0" asks the list for general operands. The current text goes in through
        ' Sel_Elenco, and the choice comes back in Sel_Elenco and Simb_Elenco with FlgOK set by
        ' the list form.
        ObjElenco = If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder)
        IdElenco = "0"
        frmElenco.SelezionaTipoDati(False)
        Sel_Elenco = txtIndirizzo.Text.ToUpper

        frmElenco.Text = ResourcesLang(674)
        frmElenco.ShowDialog()

        ' The returned key is accepted only if IdOperandi knows it. The comment is read from
        ' ElencoOperandi, since the list hands back only the symbol.
        If FlgOK And IdOperandi.ContainsKey(Sel_Elenco) Then
            txtIndirizzo.Text = Sel_Elenco
            txtNomeSimb.Text = Simb_Elenco
            txtCommento.Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Commento
        End If

    End Sub

    ' Cerca operando da inserire in LADDER
    Private Sub SfogliaData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSfogliaData.Click

        ObjElenco = If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder)
        IdElenco = "1"
        frmElenco.SelezionaTipoDati(False)
        ' IdElenco "1" lists DATA words. The preset key is built from the unpadded box text.
        Sel_Elenco = "DATA" & Separatore & txtData.Text.ToUpper

        frmElenco.Text = ResourcesLang(674)
        frmElenco.ShowDialog()

        If FlgOK And IdOperandi.ContainsKey(Sel_Elenco) Then
            ' Strips the "DATA" & Separatore prefix by position. E.g. with a one-character
            ' separator, "DATA" & Separatore & "12" gives "12". Setting the text also runs
            ' txtData_TextChanged and the clamping handler before the lines below overwrite the
            ' symbol.
            txtData.Text = Sel_Elenco.Substring(Sel_Elenco.IndexOf(Separatore) + 1)
            ' A DATA word without a bit gets bit 0, so the bit symbol and comment can be shown at
            ' once.
            If txtBit.Text = String.Empty Then txtBit.Text = "0"
            txtNomeSimb.Text = Simb_Elenco
            txtCommento.Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Commento

            Dim BitNum As Integer
            ' Bit fields are filled only when the DATA word has a 16-entry bit table in
            ' ElencoBIT_Data. Otherwise they are blanked.
            If Integer.TryParse(txtBit.Text, BitNum) AndAlso ElencoBIT_Data.ContainsKey(Sel_Elenco) Then
                txtNomeSimbBIT.Text = ElencoBIT_Data(Sel_Elenco)(CInt(txtBit.Text)).Simbolico
                txtCommentoBIT.Text = ElencoBIT_Data(Sel_Elenco)(CInt(txtBit.Text)).Commento
            Else
                txtNomeSimbBIT.Text = String.Empty
                txtCommentoBIT.Text = String.Empty
            End If
        End If

    End Sub

    ' Cerca operando da inserire in LADDER
    Private Sub SfogliaBit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSfogliaBit.Click


        ObjElenco = If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder)
        ' IdElenco "2" lists bits. Sel_Elenco comes back as the chosen bit number text.
        IdElenco = "2"
        frmElenco.SelezionaTipoDati(False)
        Sel_Elenco = txtBit.Text.ToUpper

        frmElenco.Text = ResourcesLang(674)
        frmElenco.ShowDialog()

        If FlgOK Then
            ' Writing txtBit runs txtBit_TextChanged and the clamp handler. The lines below then
            ' refresh both the DATA and the bit fields from the unpadded txtData key.
            txtBit.Text = Sel_Elenco

            If IdOperandi.ContainsKey("DATA" & Separatore & txtData.Text) Then
                txtNomeSimb.Text = ElencoOperandi(IdOperandi("DATA" & Separatore & txtData.Text)).Simbolico
                txtCommento.Text = ElencoOperandi(IdOperandi("DATA" & Separatore & txtData.Text)).Commento
            End If

            If ElencoBIT_Data.ContainsKey("DATA" & Separatore & txtData.Text) Then
                txtNomeSimbBIT.Text = ElencoBIT_Data("DATA" & Separatore & txtData.Text)(CInt(txtBit.Text)).Simbolico
                txtCommentoBIT.Text = ElencoBIT_Data("DATA" & Separatore & txtData.Text)(CInt(txtBit.Text)).Commento
            Else
                txtNomeSimbBIT.Text = String.Empty
                txtCommentoBIT.Text = String.Empty
            End If

        End If

    End Sub

    ' Cerca operando da inserire in LADDER
    Private Sub SfogliaDataBit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSfogliaDataBit.Click

        ObjElenco = If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder)
        IdElenco = "1"
        frmElenco.SelezionaTipoDati(False)
        Sel_Elenco = "DATA" & Separatore & txtIndirizzoDataBit.Text.ToUpper

        frmElenco.Text = ResourcesLang(674)
        frmElenco.ShowDialog()

        If FlgOK And IdOperandi.ContainsKey(Sel_Elenco) Then
            txtIndirizzoDataBit.Text = Sel_Elenco.Substring(Sel_Elenco.IndexOf(Separatore) + 1)
            txtNomeSimbDataBit.Text = Simb_Elenco
            txtCommentoDataBit.Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Commento
        End If

    End Sub

    ' Scrive nome simbolico all'operando selezionato
    Private Sub ScriviSimbolico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScriviSimb.Click

        Dim Tmpst As String

        ' On the BIT tab the symbol belongs to the DATA word, not to the bit. ScriviSimbBIT_Click
        ' handles bit symbols.
        Dim Ind As String = If(TabIndirizzo.SelectedTab Is TabPageBIT, "DATA" & Separatore & txtData.Text, txtIndirizzo.Text)

        If IdOperandi.ContainsKey(Ind.ToUpper) = False Or Ind = String.Empty Then
            ' Se non è associato simbolico al'operando selezionato
            ' Compare un messaggio che indica che l'operando non è valido
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Controlla se operazione concessa [no su RTF]
        If Terminale.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Compare una richiesta [la text box è popolata con il Simbolico dell'operando]
        ImgBackRichiesta = 8
        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & Ind & " ] "
        ' The prompt is pre-filled with the current symbol. Its answer comes back through
        ' Risposta.
        frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi(Ind.ToUpper)).Simbolico
        frmRichiesta.txtRisposta.MaxLength = 12
        frmRichiesta.ShowDialog()

        ' Prendo il risultato della maschera
        Tmpst = Risposta
        ' Answers are cut to 12 characters even if the prompt's MaxLength was bypassed.
        If Tmpst.Length > 12 Then Tmpst = Tmpst.Substring(0, 12)

        ' Controllo se ci sono lettere accentate o caratteri diversi dalle lettere, numeri e \ ]
        ' Altrimenti esce un messaggio che indica che è stato inserito un carattere non ammesso
        If CheckSimbolico(Tmpst, Ind.ToUpper) = False Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmpst = String.Empty
            Exit Sub
        End If

        ' Salvataggio elementi originali
        SalvaUndo(3, True)

        ' Modifica ad elenco operandi e simbolici
        ElencoOperandi(IdOperandi(Ind.ToUpper)).Simbolico = Tmpst
        ' IdSimbolico mirrors ElencoOperandi at the same index in upper case.
        ' txtNomeSimb_TextChanged searches it to find an address from a symbol.
        IdSimbolico(IdOperandi(Ind.ToUpper)) = Tmpst.ToUpper

        SalvaUndo(3, False)

        ' This fires txtNomeSimb_TextChanged. It clears the address and comment, finds the new
        ' symbol in IdSimbolico and refills them. An empty symbol therefore leaves the address box
        ' empty.
        txtNomeSimb.Text = Tmpst

        ' Flag cambiamento simbolici true e rerifresh elementi non cambiati???
        FlgChangeSimb = True


    End Sub

    ' Scrive nome simbolico all'operando selezionato
    Private Sub ScriviSimbBIT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScriviSimbBIT.Click

        ' Controllo se operando inserito è corretto
        Dim BitNum As Integer
        ' A bit symbol needs an existing DATA word and a numeric bit. The index range 0..15 is
        ' held by the clamp on txtBit.
        If Not IdOperandi.ContainsKey("DATA" & Separatore & txtData.Text.ToUpper) _
        Or txtData.Text = String.Empty Or Not Integer.TryParse(txtBit.Text, BitNum) Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Controlla se operazione concessa [no su RTF]
        If Terminale.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        Dim Tmpst As String = String.Empty

        If ElencoBIT_Data.ContainsKey("DATA" & Separatore & txtData.Text.ToUpper) Then
            ' Carico il simbolico attuale
            Tmpst = ElencoBIT_Data("DATA" & Separatore & txtData.Text.ToUpper)(CInt(txtBit.Text)).Simbolico
        End If

        ' Compare una richiesta [la text box è popolata con il Simbolico dell'operando]
        ImgBackRichiesta = 8
        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ DATA" & Separatore & txtData.Text & " - Bit : " & txtBit.Text & " ] "
        frmRichiesta.txtRisposta.Text = Tmpst
        frmRichiesta.txtRisposta.MaxLength = 12
        frmRichiesta.ShowDialog()

        ' Prendo il risultato della maschera
        Tmpst = Risposta

        If Tmpst.Length > 12 Then Tmpst = Tmpst.Substring(0, 12)

        ' Il Data non era Presente nella Key e LA aggiungo con 16 Bit e Commento di Default
        If ElencoBIT_Data.ContainsKey("DATA" & Separatore & txtData.Text.ToUpper) = False Then

            ElencoBIT_Data.Add("DATA" & Separatore & txtData.Text.ToUpper, New List(Of StrutturaOperandi))
            For n As Integer = 0 To 15
                ElencoBIT_Data("DATA" & Separatore & txtData.Text.ToUpper).Add(New StrutturaOperandi)
                ElencoBIT_Data("DATA" & Separatore & txtData.Text.ToUpper).Item(n).Indirizzo = n.ToString
            Next
        End If

        ' Controllo se ci sono lettere accentate o caratteri diversi dalle lettere, numeri e \ ]
        ' Altrimenti esce un messaggio che indica che è stato inserito un carattere non ammesso
        If CheckSimbolicoBIT(Tmpst, "DATA" & Separatore & txtData.Text.ToUpper, txtBit.Text) = False Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmpst = String.Empty
            Exit Sub
        End If

        ' Salvataggio elementi originali
        SalvaUndo(3, True)

        ' Modifica ad elenco operandi e simbolici
        ElencoBIT_Data("DATA" & Separatore & txtData.Text.ToUpper)(CInt(txtBit.Text)).Simbolico = Tmpst


        SalvaUndo(3, False)

        txtNomeSimbBIT.Text = Tmpst

        ' Flag cambiamento simbolici true e rerifresh elementi non cambiati???
        FlgChangeSimb = True

    End Sub

    ' Scrive nome simbolico all'operando selezionato
    Private Sub ScriviSimbDataBit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScriviSimbDataBit.Click


        Dim Tmpst As String
        ' Same flow as ScriviSimbolico_Click, but for the DATA word given as the variable bit
        ' index. The key is built from the unpadded box text.
        Dim Ind As String = "DATA" & Separatore & txtIndirizzoDataBit.Text
        If IdOperandi.ContainsKey(Ind.ToUpper) = False Or Ind = String.Empty Then
            ' Se non è associato simbolico al'operando selezionato
            ' Compare un messaggio che indica che l'operando non è valido
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' Controllo se operazione concessa [no su RTF]
        If Terminale.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Compare una richiesta [la text box è popolata con il Simbolico dell'operando]
        ImgBackRichiesta = 8
        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & Ind & " ] "
        frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi(Ind.ToUpper)).Simbolico
        frmRichiesta.txtRisposta.MaxLength = 12
        frmRichiesta.ShowDialog()

        ' Prendo il risultato della maschera
        Tmpst = Risposta
        If Tmpst.Length > 12 Then Tmpst = Tmpst.Substring(0, 12)

        ' Controllo se ci sono lettere accentate o caratteri diversi dalle lettere, numeri e \ ]
        ' Altrimenti esce un messaggio che indica che è stato inserito un carattere non ammesso
        If CheckSimbolico(Tmpst, Ind.ToUpper) = False Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmpst = String.Empty
            Exit Sub
        End If

        ' Salvataggio elementi originali
        SalvaUndo(3, True)

        ' Modifica ad elenco operandi e simbolici
        ElencoOperandi(IdOperandi(Ind.ToUpper)).Simbolico = Tmpst
        IdSimbolico(IdOperandi(Ind.ToUpper)) = Tmpst.ToUpper

        SalvaUndo(3, False)

        ' Fires txtNomeSimbDataBit_TextChanged, which clears the second DATA address and refills
        ' it from the new symbol.
        txtNomeSimbDataBit.Text = Tmpst

        ' Flag cambiamento simbolici true e rerifresh elementi non cambiati???
        FlgChangeSimb = True
    End Sub


    ' Salva commento all'operando selezionato
    Private Sub SalvaCommento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvaComm.Click

        ' The comment goes to the DATA word on the BIT tab, or to the typed operand otherwise.
        Dim Ind As String = If(TabIndirizzo.SelectedTab Is TabPageBIT, "DATA" & Separatore & txtData.Text, txtIndirizzo.Text)

        If IdOperandi.ContainsKey(Ind.ToUpper) = False Or Ind = String.Empty Then
            ' Se non è associato simbolico al'operando selezionato
            ' Compare un messaggio che indica che l'operando non è valido
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' Conferma salvataggio
        If MessageBox.Show(ResourcesLang(757) & " " & Ind.ToUpper & " ?" & ControlChars.NewLine & "[" & txtCommento.Text & "]", ResourcesLang(670), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Salvataggio elementi originali
            SalvaUndo(3, True)

            ' Modifica ad elenco operandi e simbolici
            ElencoOperandi(IdOperandi(Ind.ToUpper)).Commento = txtCommento.Text

            SalvaUndo(3, False)
        End If
    End Sub

    ' Salva commento all'operando selezionato
    Private Sub SalvaCommBIT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvaCommBIT.Click


        ' Controllo se operando inserito è corretto
        Dim BitNum As Integer
        If Not IdOperandi.ContainsKey("DATA" & Separatore & txtData.Text.ToUpper) _
        Or txtData.Text = String.Empty Or Not Integer.TryParse(txtBit.Text, BitNum) Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Conferma salvataggio
        If MessageBox.Show(ResourcesLang(757) & " DATA" & Separatore & txtData.Text.ToUpper & " - " & ResourcesLang(190) & " : " & txtBit.Text.ToUpper & " ?" & ControlChars.NewLine & "[" & txtCommentoBIT.Text & "]", ResourcesLang(670), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' Salvataggio elementi originali
            SalvaUndo(3, True)

            ' Il Data non era Presente nella Key e LA aggiungo con 16 Bit e Commento di Default
            If ElencoBIT_Data.ContainsKey("DATA" & Separatore & txtData.Text.ToUpper) = False Then

                ElencoBIT_Data.Add("DATA" & Separatore & txtData.Text.ToUpper, New List(Of StrutturaOperandi))
                For n As Integer = 0 To 15
                    ElencoBIT_Data("DATA" & Separatore & txtData.Text.ToUpper).Add(New StrutturaOperandi)
                    ElencoBIT_Data("DATA" & Separatore & txtData.Text.ToUpper).Item(n).Indirizzo = n.ToString
                Next

            End If

            ' Modifica ad elenco operandi e simbolici
            ElencoBIT_Data("DATA" & Separatore & txtData.Text.ToUpper)(CInt(txtBit.Text)).Commento = txtCommentoBIT.Text
            ' Bit comments live in ElencoBIT_Data, so this marks the symbol data changed for
            ' AggiornaSimbolici.
            FlgChangeSimb = True

            ' Salvataggio elementi originali
            SalvaUndo(3, False)
        End If

    End Sub

    ' Salva commento all'operando selezionato
    Private Sub SalvaCommDataBit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvaCommDataBit.Click

        Dim Ind As String = "DATA" & Separatore & txtIndirizzoDataBit.Text
        If IdOperandi.ContainsKey(Ind.ToUpper) = False Or Ind = String.Empty Then
            ' Se non è associato simbolico al'operando selezionato
            ' Compare un messaggio che indica che l'operando non è valido
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Conferma salvataggio
        If MessageBox.Show(ResourcesLang(757) & " " & Ind.ToUpper & " ?" & ControlChars.NewLine & "[" & txtCommentoDataBit.Text & "]", ResourcesLang(670), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Salvataggio elementi originali
            SalvaUndo(3, True)

            ' Modifica ad elenco operandi e simbolici
            ElencoOperandi(IdOperandi(Ind.ToUpper)).Commento = txtCommentoDataBit.Text

            SalvaUndo(3, False)
        End If

    End Sub

#End Region


#Region "Gestione eventi Form"

    ' Seleziona o il frontale d'istruzione o il nome simbolico
    Private Sub frmInsertComp_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        ' Activated also fires when the form regains focus after frmElenco or frmRichiesta closes,
        ' so focus returns to the main address box of the visible tab.
        If TabIndirizzo.SelectedTab Is TabPageOther Then
            ' Seleziono :
            txtIndirizzo.Focus()
        Else
            txtData.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Load order matters. CompToCheck must be set before AggiornaTesti, which reads Strumento and
    ''' fills OpOK. Event handlers are attached before fields are filled, and both guard flags stay
    ''' True until the end, so filling does not trigger lookups.
    ''' </summary>
    Private Sub frmInsertComp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        Icon = SceltaIconaForm()


        ' Frame della Ladder Selezionata
        If SelectView = 2 Then
            ' SelectView 2 edits a network. Any other view edits the function block at IdFB.
            ' Componenti is indexed row PosStartY, then column PosStartX.
            CompToCheck = Network(IdNet).Componenti(PosStartY)(PosStartX)
        Else
            CompToCheck = FunctionBlock(IdFB).Componenti(PosStartY)(PosStartX)
        End If

        ' Pulizia Campi
        PulisciCampi()

        ' Aggiornamento Testo
        AggiornaTesti()


        SalvaSimboliciAttuali()

        ' Aggiorno gli eventi
        SetupEventHandlersInsertComp()

        ' Nascondo La scelta del DataBit se non in Ladder Interpretato
        TabBit.TabPages.Remove(TabPageBitVariabile)
        If Terminale.LadderInterpretato Then TabBit.TabPages.Add(TabPageBitVariabile)

        FlgChangeInd = True
        FlgChangeSim = True

        With CompToCheck

            ' Radio Button Fronti
            Select Case .Fronte

                Case 1
                    ' Fronte di salita
                    rbSalita.Checked = True

                Case 2
                    ' Fronte di discesa
                    rbDiscesa.Checked = True

                Case Else
                    ' Normale
                    rbNormale.Checked = True

            End Select

            ' Bottoni a Tre Stati
            .Incondizionato = False
            chkMascherato.Checked = .Mascherato


            ' Controllo se Componente ha indirizzo presente
            If IdOperandi.ContainsKey(.Indirizzo.ToUpper) = False Then
                TabIndirizzo.SelectedTab = TabPageOther
                txtData.Text = String.Empty
                txtBit.Text = String.Empty
                txtIndirizzoDataBit.Text = String.Empty
                txtIndirizzo.Text = String.Empty
                txtNomeSimb.Text = String.Empty
                txtCommento.Text = String.Empty
                txtIndirizzo.Focus()
            Else
                ' Abilitazione Indirizzo DATA o altro
                If .Indirizzo.Contains("DATA") Then

                    ' Seleziono DATA
                    TabIndirizzo.SelectedTab = TabPageBIT

                    ' Substring(5) drops "DATA" plus a one-character separator. E.g. DATA &
                    ' Separatore & "07" shows "07".
                    txtData.Text = .Indirizzo.Substring(5)
                    txtNomeSimb.Text = ElencoOperandi(IdOperandi(.Indirizzo)).Simbolico
                    txtCommento.Text = ElencoOperandi(IdOperandi(.Indirizzo)).Commento

                    ' Data(1) holding a DATA key means the bit index comes from that word.
                    ' Otherwise it is a plain bit number.
                    If .Data(1).Contains("DATA") Then
                        ' Dati Addizionali sono un DATA BIT
                        TabBit.SelectedTab = TabPageBitVariabile

                        txtIndirizzoDataBit.Text = .Data(1).Substring(5)
                        txtNomeSimbDataBit.Text = ElencoOperandi(IdOperandi(.Data(1))).Simbolico
                        txtCommentoDataBit.Text = ElencoOperandi(IdOperandi(.Data(1))).Commento

                    Else
                        ' Dati Addizionali sono un bit
                        TabBit.SelectedTab = TabPageBitFisso

                        txtBit.Text = .Data(1)
                        ' The bit symbol is shown only when Data(1) is numeric and the word has a
                        ' bit table. IsNumeric keeps CInt from failing on other text.
                        If ElencoBIT_Data.ContainsKey(.Indirizzo) And IsNumeric(.Data(1)) Then
                            txtNomeSimbBIT.Text = ElencoBIT_Data(.Indirizzo)(CInt(.Data(1))).Simbolico
                            txtCommentoBIT.Text = ElencoBIT_Data(.Indirizzo)(CInt(.Data(1))).Commento
                        End If

                    End If
                    txtIndirizzo.Text = String.Empty

                    ' Seleziona :
                    txtData.Focus()

                Else
                    ' Seleziono :
                    TabIndirizzo.SelectedTab = TabPageOther
                    txtData.Text = String.Empty
                    txtBit.Text = String.Empty
                    txtIndirizzoDataBit.Text = String.Empty
                    txtIndirizzo.Text = .Indirizzo
                    txtNomeSimb.Text = ElencoOperandi(IdOperandi(.Indirizzo)).Simbolico
                    txtCommento.Text = ElencoOperandi(IdOperandi(.Indirizzo)).Commento


                    txtIndirizzo.Focus()

                End If
            End If

            ' Abilito o disabilito i radio button
            ControllaAbilitazioniFronti()
        End With

        FlgChangeInd = False
        FlgChangeSim = False

    End Sub

    ' Abilita o disabilita i fronti in base all'indirizzo digitato
    Private Sub ControllaAbilitazioniFronti()

        ' Controllo se Componente con Tim o Cnt
        If TabIndirizzo.SelectedTab Is TabPageBIT Or Not (OggettoLadder = 1 Or (CompToCheck.Strumento = 1 And OggettoLadder = 0)) _
        Or (TabIndirizzo.SelectedTab Is TabPageOther And txtIndirizzo.Text.Contains("TIM" & Separatore)) _
        Or (TabIndirizzo.SelectedTab Is TabPageOther And txtIndirizzo.Text.Contains("CNT" & Separatore)) _
        Or (TabIndirizzo.SelectedTab Is TabPageOther And txtIndirizzo.Text.Contains("SYS" & Separatore)) Then
            rbNormale.Checked = True
            rbNormale.Enabled = True
            rbSalita.Enabled = False
            rbDiscesa.Enabled = False
        Else
            rbNormale.Enabled = True
            rbSalita.Enabled = True
            rbDiscesa.Enabled = True
        End If

    End Sub

    ' Aggiornamento Testi
    Private Sub AggiornaTesti()
        Try


            ' Titolo della finestra
            Text = ResourcesLang(668)

            ' Bottoni
            btnEsci.Text = ResourcesLang(9) & " [ESC]"
            btnOK.Text = ResourcesLang(613) & " [ENTER]"

            lblAvviso.Text = ResourcesLang(979)

            'gruppo indirizzo
            lblIndirizzo.Text = ResourcesLang(272) & " : "
            lblSimbolico.Text = ResourcesLang(273) & " : "
            lblCommento.Text = ResourcesLang(387) & " : "
            lblIndData.Text = ResourcesLang(272) & " : "
            btnSfogliaData.Text = ResourcesLang(442) & " [F6]"
            btnSfoglia.Text = ResourcesLang(442) & " [F3]"
            btnScriviSimb.Text = ResourcesLang(669) & " [F4]"
            btnSalvaComm.Text = ResourcesLang(670) & " [F5]"

            lblSimbolicoBIT.Text = ResourcesLang(273) & " BIT : "
            lblCommentoBIT.Text = ResourcesLang(387) & " BIT : "
            btnSfogliaBit.Text = ResourcesLang(442) & " [F7]"
            btnScriviSimbBIT.Text = ResourcesLang(669) & " BIT [F8]"
            btnSalvaCommBIT.Text = ResourcesLang(670) & " BIT [F9]"

            lblIndirizzoDataBit.Text = ResourcesLang(272) & " : "
            lblSimbolicoDataBit.Text = ResourcesLang(273) & " : "
            lblCommentoDataBit.Text = ResourcesLang(387) & " : "
            btnSfogliaDataBit.Text = ResourcesLang(442) & " [F10]"
            btnScriviSimbDataBit.Text = ResourcesLang(669) & " [F1]"
            btnSalvaCommDataBit.Text = ResourcesLang(670) & " [F2]"

            ' Titolo della finestra
            lblTitolo.Text = ResourcesLang(1245) & vbNewLine & ResourcesLang(1246)
            lblHelpF12.Text = ResourcesLang(1325)


            ' Gruppo Indirizzo
            TabIndirizzo.TabPages(0).Text = "          DATA : " & ResourcesLang(190) & "          "
            TabIndirizzo.TabPages(1).Text = "          " & ResourcesLang(759) & "          "

            TabBit.TabPages(0).Text = ResourcesLang(921)
            If Terminale.LadderInterpretato Then TabBit.TabPages(1).Text = ResourcesLang(922)

            chkMascherato.Text = ResourcesLang(667)

            ' Gruppo Fronte
            GroupBoxFronte.Text = ResourcesLang(751)
            rbNormale.Text = ResourcesLang(671)
            rbSalita.Text = ResourcesLang(672)
            rbDiscesa.Text = ResourcesLang(673)

            ' Costruisco il testo dell'help dinamicamente
            ' Evidenzio in lblHelp gli operandi possibili per m'oggetto
            lblHelp.Text = ResourcesLang(776) & ControlChars.NewLine

            ' ObjElenco 3 or 4 restricts operands to the output-capable list. VERSIONE_PROGRAMMA
            ' other than 0 narrows both lists further.
            ObjElenco = If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder)

            lblAvviso.Visible = (VERSIONE_PROGRAMMA = 0)


            ' OpOK set here is the list Salva_Click enforces. lblAvviso is shown only for
            ' VERSIONE_PROGRAMMA 0.
            If VERSIONE_PROGRAMMA = 0 Then
                Select Case ObjElenco

                    Case 3, 4
                        OpOK = {"OUT", "FLAG", "RTF", "SYS", "FRZ", "LED", "BLINK"}

                    Case Else
                        OpOK = {"INP", "OUT", "TIM", "CNT", "FLAG", "RTF", "SYS", "FRZ", "KEY", "LED", "BLINK"}
                End Select
            Else
                Select Case ObjElenco

                    Case 3, 4
                        OpOK = {"OUT", "FLAG", "SYS"}

                    Case Else
                        OpOK = {"INP", "OUT", "FLAG", "SYS", "KEY"}
                End Select
            End If

            ' The loop only decides which prefixes the help label shows; OpOK itself is not
            ' reduced. E.g. with Terminale.Leds "NO", LED and BLINK are hidden from the label but
            ' still accepted on save.
            For n As Integer = 0 To OpOK.Count - 1
                Dim tmpScrivi As Boolean = True

                ' KEY is hidden only when the terminal has no keys and its display is not GRAPHIC.
                If Terminale.Key.Count = 0 And Terminale.Display.ToUpper <> "GRAPHIC" And OpOK(n).Contains("KEY") Then tmpScrivi = False
                If Terminale.Leds = "NO" And OpOK(n).Contains("LED") Then tmpScrivi = False
                If Terminale.Leds = "NO" And OpOK(n).Contains("BLINK") Then tmpScrivi = False
                ' INP and OUT are hidden when local plus expansion counts are zero or less. RTF is
                ' hidden without Terminale.CanOpen.
                If (NumINP + NumExpINP) <= 0 And OpOK(n).Contains("INP") Then tmpScrivi = False
                If (NumOUT + NumExpOUT) <= 0 And OpOK(n).Contains("OUT") Then tmpScrivi = False
                If Terminale.CanOpen = False And OpOK(n).Contains("RTF") Then tmpScrivi = False

                If tmpScrivi Then lblHelp.Text &= " " & OpOK(n) & " "
            Next

        Catch ex As Exception
            ' Any failure while setting texts or building OpOK is reported, and the rest of the
            ' method is skipped.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ' Gestione selected index change del tipo di indirizzamento dell'operando
    Private Sub TabIndirizzo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabIndirizzo.SelectedIndexChanged

        ' Controllo se Componente con Tim o Cnt
        ControllaAbilitazioniFronti()

        ' Re-running the visible tab's TextChanged handler refreshes the symbol and comment for
        ' that tab's address, since both tabs share txtNomeSimb and txtCommento.
        If TabIndirizzo.SelectedTab Is TabPageOther Then
            txtIndirizzo_TextChanged(txtIndirizzo, New System.EventArgs)
        Else
            txtData_TextChanged(txtData, New System.EventArgs)
        End If

    End Sub


#Region "txt_TextChanged più altre funzioni che regolano l'interfaccia quando un testo viene modificato"


    ' Pulisce tutti i campi non utilizzati
    Private Sub PulisciCampi()

        ' Clears all text boxes and hides the function-block variable labels before Load fills
        ' them.
        txtData.Text = String.Empty
        txtIndirizzo.Text = String.Empty
        txtNomeSimb.Text = String.Empty
        txtCommento.Text = String.Empty
        txtBit.Text = String.Empty
        txtNomeSimbBIT.Text = String.Empty
        txtCommentoBIT.Text = String.Empty
        txtIndirizzoDataBit.Text = String.Empty
        txtNomeSimbDataBit.Text = String.Empty
        txtCommentoDataBit.Text = String.Empty

        lblVarFB.Visible = False
        lblVarFB_0.Visible = False
        lblVarFB_1.Visible = False

    End Sub

    ' Se cambio indirizzo automaticamente imposta il Simbolico
    Private Sub txtIndirizzo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtIndirizzo.TextChanged


        ' Indicazione della Variabile di Vlock se presente
        If SelectView = 3 Then
            ' In SelectView 3 the label shows which function-block variable maps to the typed
            ' operand. Option Compare Text makes the match case-insensitive. This part runs before
            ' the guard, so it also updates during programmatic changes.
            lblVarFB.Visible = False
            For n As Integer = 0 To FunctionBlock(IdFB).ElencoVarFB.Count - 1
                If FunctionBlock(IdFB).ElencoVarFB(n).Operando = txtIndirizzo.Text Then
                    lblVarFB.Visible = True
                    lblVarFB.Text = "Var.FB : " & FunctionBlock(IdFB).ElencoVarFB(n).Indirizzo
                    Exit For
                End If
            Next
        End If

        ' Returns here while Load or another handler is filling fields, so only user edits trigger
        ' the lookup below.
        If FlgChangeInd Or FlgChangeSim Then Exit Sub

        FlgChangeInd = True

        ' Unknown or empty addresses blank the symbol and comment. The edge buttons are still
        ' re-evaluated below.
        If Not IdOperandi.ContainsKey(txtIndirizzo.Text.ToUpper) Or txtIndirizzo.Text = String.Empty Then
            txtNomeSimb.Text = String.Empty
            txtCommento.Text = String.Empty

        Else

            ' A known address whose type is not permitted for this object leaves the previous
            ' symbol and comment in place and skips the edge update.
            If Not ControllaOperandoSelezionato(txtIndirizzo.Text.ToUpper) Then
                FlgChangeInd = False
                Exit Sub
            End If

            If IdOperandi.ContainsKey(txtIndirizzo.Text.ToUpper) Then

                ' Replacing Text moves the caret, so the selection is saved and restored around
                ' upper-casing. E.g. typed "flag" plus separator and number becomes upper case
                ' with the caret where it was. FlgChangeInd stops this assignment from
                ' re-entering.
                Dim Tmpss As Integer = txtIndirizzo.SelectionStart
                Dim TmpLen As Integer = txtIndirizzo.SelectionLength

                txtIndirizzo.Text = txtIndirizzo.Text.ToUpper

                txtIndirizzo.SelectionStart = Tmpss
                txtIndirizzo.SelectionLength = TmpLen

            End If
            txtNomeSimb.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Simbolico
            txtCommento.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Commento

        End If

        ' Controllo se Componente con Tim o Cnt
        ControllaAbilitazioniFronti()

        FlgChangeInd = False

    End Sub


    ' Se cambio indirizzo automaticamente imposta il Simbolico
    Private Sub txtNomeSimb_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNomeSimb.TextChanged

        ' Reverse lookup from symbol to address. The address and comment are cleared first, so a
        ' symbol that matches nothing leaves them empty.
        If FlgChangeInd Or FlgChangeSim Then Exit Sub

        FlgChangeSim = True

        txtCommento.Text = String.Empty

        If TabIndirizzo.SelectedTab Is TabPageBIT Then
            txtData.Text = String.Empty
        Else
            txtIndirizzo.Text = String.Empty
        End If

        If txtNomeSimb.Text <> String.Empty Then


            If IdSimbolico.ContainsValue(txtNomeSimb.Text.ToUpper) Then

                Dim apoRow As Integer
                ' IdSimbolico values are searched in upper case. The position found is used
                ' directly as the ElencoOperandi index, which relies on IdSimbolico's value order
                ' matching ElencoOperandi.
                apoRow = System.Array.IndexOf(IdSimbolico.Values.ToArray, txtNomeSimb.Text.ToUpper)

                If TabIndirizzo.SelectedTab Is TabPageBIT Then
                    ' On the BIT tab only DATA symbols are accepted. On the other tab only
                    ' permitted operand types are accepted. A mismatch leaves the address empty.
                    If ElencoOperandi(apoRow).Indirizzo.Contains("DATA" & Separatore) = False Then
                        FlgChangeSim = False
                        Exit Sub
                    End If
                    txtData.Text = ElencoOperandi(apoRow).Indirizzo.Substring(5)
                Else
                    If ControllaOperandoSelezionato(ElencoOperandi(apoRow).Indirizzo) = False Then
                        FlgChangeSim = False
                        Exit Sub
                    End If
                    txtIndirizzo.Text = ElencoOperandi(apoRow).Indirizzo
                End If


                Dim Tmpss As Integer = txtNomeSimb.SelectionStart
                Dim TmpLen As Integer = txtNomeSimb.SelectionLength
                ' The box is rewritten with the stored casing of the symbol, keeping the caret so
                ' typing can continue.
                txtNomeSimb.Text = ElencoOperandi(apoRow).Simbolico
                txtNomeSimb.SelectionStart = Tmpss
                txtNomeSimb.SelectionLength = TmpLen

            End If

            If TabIndirizzo.SelectedTab Is TabPageBIT Then
                If IdOperandi.ContainsKey("DATA" & Separatore & txtData.Text) Then txtCommento.Text = ElencoOperandi(IdOperandi("DATA" & Separatore & txtData.Text)).Commento
            Else
                If IdOperandi.ContainsKey(txtIndirizzo.Text) Then txtCommento.Text = ElencoOperandi(IdOperandi(txtIndirizzo.Text)).Commento
            End If

            ' Setting txtData runs Controls_TextChanged, which focuses txtData. Focus is returned
            ' here so the user keeps typing in the symbol box.
            txtNomeSimb.Focus()

        End If

        FlgChangeSim = False


    End Sub

    Private Sub txtNomeSimbDataBit_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNomeSimbDataBit.TextChanged

        ' Same reverse lookup as txtNomeSimb_TextChanged, limited to DATA words and filling the
        ' variable-bit fields.
        If FlgChangeInd Or FlgChangeSim Then Exit Sub

        FlgChangeSim = True

        txtIndirizzoDataBit.Text = String.Empty
        txtCommentoDataBit.Text = String.Empty

        If txtNomeSimbDataBit.Text <> String.Empty Then

            If IdSimbolico.ContainsValue(txtNomeSimbDataBit.Text.ToUpper) Then

                Dim apoRow As Integer
                apoRow = System.Array.IndexOf(IdSimbolico.Values.ToArray, txtNomeSimbDataBit.Text.ToUpper)


                If ElencoOperandi(apoRow).Indirizzo.Contains("DATA" & Separatore) = False Then
                    FlgChangeSim = False
                    Exit Sub
                End If
                ' Drops the five-character "DATA" & Separatore prefix, as Load does.
                txtIndirizzoDataBit.Text = ElencoOperandi(apoRow).Indirizzo.Substring(5)

                Dim Tmpss As Integer = txtNomeSimbDataBit.SelectionStart
                Dim TmpLen As Integer = txtNomeSimbDataBit.SelectionLength
                txtNomeSimbDataBit.Text = ElencoOperandi(apoRow).Simbolico
                txtNomeSimbDataBit.SelectionStart = Tmpss
                txtNomeSimbDataBit.SelectionLength = TmpLen
            End If

            If IdOperandi.ContainsKey("DATA" & Separatore & txtIndirizzoDataBit.Text) Then txtCommentoDataBit.Text = ElencoOperandi(IdOperandi("DATA" & Separatore & txtIndirizzoDataBit.Text)).Commento
            ' Writing txtIndirizzoDataBit moved focus through Controls_TextChanged, so focus is
            ' put back on the symbol box.
            txtNomeSimbDataBit.Focus()
        End If

        FlgChangeSim = False

    End Sub

    ''' <summary>
    ''' Returns True when IndToCheck contains any allowed prefix followed by Separatore anywhere in
    ''' the string. E.g. FLAG &amp; Separatore &amp; "10" passes for every object, while INP &amp;
    ''' Separatore &amp; "1" fails when ObjElenco is 3 or 4. It also sets ObjElenco as a side
    ''' effect.
    ''' </summary>
    Private Function ControllaOperandoSelezionato(ByVal IndToCheck As String) As Boolean

        ObjElenco = If(OggettoLadder = 0, CompToCheck.Strumento, OggettoLadder)

        ' These lists equal AggiornaTesti's VERSIONE_PROGRAMMA 0 lists whatever the version, so
        ' this check can accept prefixes that Salva_Click later refuses.
        Dim OpOK() As String
        Select Case ObjElenco

            Case 3, 4
                OpOK = {"OUT", "FLAG", "RTF", "SYS", "FRZ", "LED", "BLINK"}
            Case Else
                OpOK = {"INP", "OUT", "TIM", "CNT", "FLAG", "RTF", "SYS", "FRZ", "KEY", "LED", "BLINK"}
        End Select

        For n As Integer = 0 To OpOK.Count - 1
            If IndToCheck.Contains(OpOK(n) & Separatore) Then Return True

        Next

        Return False

    End Function

    ' Se cambio indirizzo automaticamente imposta il Simbolico
    Private Sub txtData_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtData.TextChanged, txtIndirizzoDataBit.TextChanged

        ' Shared by txtData and txtIndirizzoDataBit. The sender's Name picks which group of symbol
        ' and comment boxes to fill, and its Tag (0 or 1) picks which function-block label to
        ' show.
        Dim tmpTxt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Dim Indirizzo As String = "DATA" & Separatore & tmpTxt.Text

        ' Indicazione della Variabile di Blocco se presente
        If SelectView = 3 Then
            Dim LblVarFB() As Label = {lblVarFB_0, lblVarFB_1}
            ' CInt(Tag) indexes a two-element array, so each box's Tag must be 0 or 1.
            LblVarFB(CInt(tmpTxt.Tag)).Visible = False

            For n As Integer = 0 To FunctionBlock(IdFB).ElencoVarFB.Count - 1
                If FunctionBlock(IdFB).ElencoVarFB(n).Operando = Indirizzo Then
                    LblVarFB(CInt(tmpTxt.Tag)).Visible = True
                    LblVarFB(CInt(tmpTxt.Tag)).Text = "Var.FB : " & FunctionBlock(IdFB).ElencoVarFB(n).Indirizzo
                    Exit For
                End If
            Next
        End If

        If FlgChangeInd Or FlgChangeSim Then Exit Sub

        FlgChangeInd = True

        ' Keys here use the unpadded text, while Salva_Click pads to two digits. Unknown or empty
        ' words blank the matching fields, including the bit fields for txtData.
        If Not IdOperandi.ContainsKey(Indirizzo) Or tmpTxt.Text = String.Empty Then
            If tmpTxt.Name = "txtData" Then
                txtNomeSimb.Text = String.Empty
                txtCommento.Text = String.Empty
                txtNomeSimbBIT.Text = String.Empty
                txtCommentoBIT.Text = String.Empty
            Else
                txtNomeSimbDataBit.Text = String.Empty
                txtCommentoDataBit.Text = String.Empty
            End If
            FlgChangeInd = False

        Else

            If tmpTxt.Name = "txtData" Then
                txtNomeSimb.Text = ElencoOperandi(IdOperandi(Indirizzo)).Simbolico
                txtCommento.Text = ElencoOperandi(IdOperandi(Indirizzo)).Commento

                ' Defaults the bit to 0. The guard is held, so txtBit_TextChanged returns early,
                ' and the bit fields are filled here instead.
                If txtBit.Text = String.Empty Then txtBit.Text = "0"

                ' Setto gli Elementi legati al BIT
                Dim BitNum As Integer
                ' TryParse guards CInt. The index is assumed to be within the 16-entry table
                ' because the clamp holds txtBit at 0..15.
                If Integer.TryParse(txtBit.Text, BitNum) AndAlso ElencoBIT_Data.ContainsKey(Indirizzo) Then

                    txtNomeSimbBIT.Text = ElencoBIT_Data(Indirizzo)(CInt(txtBit.Text)).Simbolico
                    txtCommentoBIT.Text = ElencoBIT_Data(Indirizzo)(CInt(txtBit.Text)).Commento
                Else
                    txtNomeSimbBIT.Text = String.Empty
                    txtCommentoBIT.Text = String.Empty
                End If
            Else
                txtNomeSimbDataBit.Text = ElencoOperandi(IdOperandi(Indirizzo)).Simbolico
                txtCommentoDataBit.Text = ElencoOperandi(IdOperandi(Indirizzo)).Commento
            End If

            FlgChangeInd = False

        End If

    End Sub

    ' Gestione cambio simbolico Bit dell'operando
    Private Sub txtBit_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBit.TextChanged

        If FlgChangeInd Or FlgChangeSim Then Exit Sub

        FlgChangeInd = True

        Dim BitNum As Integer
        ' Bits outside 0..15 or words without a bit table blank the bit symbol and comment rather
        ' than indexing the table.
        If Integer.TryParse(txtBit.Text, BitNum) AndAlso BitNum >= 0 AndAlso BitNum <= 15 AndAlso ElencoBIT_Data.ContainsKey("DATA" & Separatore & txtData.Text) Then
            txtNomeSimbBIT.Text = ElencoBIT_Data("DATA" & Separatore & txtData.Text)(BitNum).Simbolico
            txtCommentoBIT.Text = ElencoBIT_Data("DATA" & Separatore & txtData.Text)(BitNum).Commento
        Else
            txtNomeSimbBIT.Text = String.Empty
            txtCommentoBIT.Text = String.Empty
        End If

        FlgChangeInd = False

    End Sub


    ' Gestione cambio simbolico Bit dell'operando
    Private Sub txtNomeSimbBIT_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNomeSimbBIT.TextChanged

        ' Reverse lookup from bit symbol to DATA word and bit. The bit and its comment are cleared
        ' first and stay empty if no match is found.
        If FlgChangeInd Or FlgChangeSim Then Exit Sub

        FlgChangeSim = True

        txtBit.Text = String.Empty
        txtCommentoBIT.Text = String.Empty

        If txtNomeSimbBIT.Text <> String.Empty Then
            ' Scans every DATA bit table and takes the first entry in key enumeration order whose
            ' non-empty symbol matches, case-insensitively.
            For Each TmpSt As String In ElencoBIT_Data.Keys
                For n As Integer = 0 To 15
                    If ElencoBIT_Data(TmpSt)(n).Simbolico.ToUpper <> String.Empty And txtNomeSimbBIT.Text.ToUpper = ElencoBIT_Data(TmpSt)(n).Simbolico.ToUpper Then

                        ' The guard is held, so setting txtData does not run txtData_TextChanged.
                        ' The DATA symbol and comment are filled explicitly below.
                        txtData.Text = TmpSt.Substring(5)
                        Dim Tmp1 As String = "DATA" & Separatore & txtData.Text
                        Dim TmpAppCur As Integer = txtNomeSimbBIT.SelectionStart
                        Dim TmpAppLen As Integer = txtNomeSimbBIT.SelectionLength

                        ' Simbolico DATA
                        If IdOperandi.ContainsKey(Tmp1) Then
                            txtNomeSimb.Text = ElencoOperandi(IdOperandi(Tmp1)).Simbolico
                            txtCommento.Text = ElencoOperandi(IdOperandi(Tmp1)).Commento
                        Else
                            txtNomeSimb.Text = String.Empty
                            txtCommento.Text = String.Empty
                        End If

                        ' Altri attributi del BIT
                        txtBit.Text = ElencoBIT_Data(TmpSt)(n).Indirizzo
                        txtCommentoBIT.Text = ElencoBIT_Data(TmpSt)(n).Commento
                        txtNomeSimbBIT.Text = ElencoBIT_Data(TmpSt)(n).Simbolico
                        ' Focus is restored after Controls_TextChanged moved it to txtData and
                        ' txtBit, and the caret is put back where the user was typing.
                        txtNomeSimbBIT.Focus()
                        txtNomeSimbBIT.SelectionStart = TmpAppCur
                        txtNomeSimbBIT.SelectionLength = TmpAppLen
                        FlgChangeSim = False

                        Exit Sub
                    End If
                Next
            Next
        End If

        FlgChangeSim = False

    End Sub

#End Region

#Region "Gestione eventi Controls"

    ''' <summary>
    ''' Adds digit filtering and range clamping to the three numeric boxes. txtData and
    ''' txtIndirizzoDataBit thus have two TextChanged handlers, and the clamp runs after the lookup
    ''' handler declared with Handles.
    ''' </summary>
    Private Sub SetupEventHandlersInsertComp()

        ' Cambio testo dell'indirizzo DATA
        AggiungiEventiTextBox(txtIndirizzoDataBit)
        AggiungiEventiTextBox(txtData)
        AggiungiEventiTextBox(txtBit)

    End Sub


    Private Sub AggiungiEventiTextBox(ByVal TmpText As ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        AddHandler TmpText.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler TmpText.TextChanged, AddressOf Controls_TextChanged
        AddHandler TmpText.KeyDown, AddressOf Controls_KeyDown
    End Sub


    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass through. Any other Alt, Ctrl or Shift combination is blocked, and the
    ''' empty digit branch below does not undo that, so Shift+digit stays blocked too.
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)


        'Se la pressione di questo tasto è ctrl+c, ctrl+v
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            '"TASTI NON GESTITI"
        Else
            ' Alt Control Shift
            If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True

            'Se il tasto è compreso tra 48 e 57 (numeri), tra 96 e 105 (numeretti) o backspace, canc, home, end, ecc..
            If ((e.KeyCode >= 48) AndAlso (e.KeyCode <= 57) OrElse (e.KeyCode >= 96) AndAlso _
            (e.KeyCode <= 105) OrElse _
            (e.KeyCode = Keys.Back _
            OrElse e.KeyCode = Keys.Delete _
            OrElse e.KeyCode = Keys.Home _
            OrElse e.KeyCode = Keys.End _
            OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right)) Then
                '"SE COMBINACIONE ESATTA RILASCIA CONTROLL E SHIFT"

            Else
                ' ALTRIMENTI BLOCCA CONSEGNA DEL CAR ALLA TEXTBOX
                e.SuppressKeyPress = True

            End If

        End If

    End Sub

    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim tmpT As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        ' DATA boxes clamp to 0..NumDATA-1 and bit boxes to 0..15. E.g. with NumDATA 64, typing 70
        ' becomes "63", which raises TextChanged again with the clamped value.
        Dim MaxValue As Integer = If(tmpT.Name = "txtData" Or tmpT.Name = "txtIndirizzoDataBit", NumDATA - 1, 15)


        Try

            ' An empty box is left as is. The save and lookup handlers treat empty as missing.
            If tmpT.Text = String.Empty Then Exit Sub

            ' Pasted non-numeric text makes Convert.ToInt32 throw. The catch shows the message and
            ' leaves the text unchanged.
            If Convert.ToInt32(tmpT.Text) < 0 Then tmpT.Text = "0"

            If Convert.ToInt32(tmpT.Text) > MaxValue Then
                tmpT.Text = MaxValue.ToString
            End If

            ' Keeps focus on the box being clamped. Symbol handlers that write these boxes
            ' therefore focus their own box again afterwards.
            tmpT.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
