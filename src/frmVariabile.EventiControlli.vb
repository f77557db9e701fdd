' Event handlers for the variable-editing form that keep its controls consistent with the chosen
' variable type, port and operand. Changing the type sets visibility, digit ranges, default limits
' and the size of the per-language string arrays. The address fields and the symbol field fill
' each other through IdOperandi, keyed as area & Separatore & index, and ElencoOperandi.
' FlgChangeInd and FlgChangeSim stop those two handlers from triggering each other. Option Compare
' Text makes the = and <> string tests below case-insensitive, while String.Contains remains
' case-sensitive.
Option Compare Text

Partial Public Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Decides visibility from the "Minimo"/"Massimo" substrings in SelTipo and from chkREM, which
    ''' swaps the plain limit fields for the REM combos. For example, with SelTipo "Minimo Massimo",
    ''' type INT and chkREM unchecked, both text boxes and both up-downs show; with chkREM checked,
    ''' only the four REM controls show.
    ''' </summary>
    Private Sub AggiornaViewREM(ByVal SelTipo As String)

        cmbMinREM.Visible = chkREM.Checked
        txtMinREM.Visible = chkREM.Checked
        cmbMaxREM.Visible = chkREM.Checked
        txtMaxREM.Visible = chkREM.Checked
        lblDECHEX.Visible = SelTipo.Contains("Minimo") And chkREM.Checked = False
        rbDEC.Visible = SelTipo.Contains("Minimo") And chkREM.Checked = False
        rbHEX.Visible = SelTipo.Contains("Minimo") And chkREM.Checked = False
        txtMinimo.Visible = SelTipo.Contains("Minimo") And chkREM.Checked = False
        txtMassimo.Visible = SelTipo.Contains("Massimo") And chkREM.Checked = False
        ' Only these types use the numeric up-down controls for their limits; every other type
        ' hides them whatever SelTipo says.
        If cmbTipoVar.Text = "INT" Or cmbTipoVar.Text = "INT_0" Or cmbTipoVar.Text.Contains("GRAPH") Or cmbTipoVar.Text.Contains("ISTO") Or cmbTipoVar.Text = "SLIDE" Or cmbTipoVar.Text = "DEGREE" Then
            dudMinimo.Visible = SelTipo.Contains("Minimo") And chkREM.Checked = False
            dudMassimo.Visible = SelTipo.Contains("Massimo") And chkREM.Checked = False
        Else
            dudMinimo.Visible = False
            dudMassimo.Visible = False
        End If
    End Sub


    Private Sub cmbNumRef_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbNumRef.SelectedIndexChanged

        AggiornaRiferimenti()
    End Sub

    ''' <summary>
    ''' The If(…,1,0) results convert to Boolean, so only STR gets a read-only maximum edited
    ''' through btnMassimo. These two lines run before the FlgLoad guard so they also apply while
    ''' the form is loading.
    ''' </summary>
    Private Sub cmbTipoVar_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTipoVar.SelectedIndexChanged

        'Stringhe testo
        txtMassimo.ReadOnly = If(cmbTipoVar.Text = "STR", 1, 0)
        btnMassimo.Visible = If(cmbTipoVar.Text = "STR", 1, 0)

        ' While loading, the stored values must stay, so defaults are not written.
        If FlgLoad Then Exit Sub

        VisualizzaOggetti(SelectVar)
        VisualizzaCopiaVar()
        AggiornaCifre()
        ' Digit combos go back to their first entry, which is the lowest value in the type's
        ' range.
        If cmbCifreIntere.Items.Count > 0 Then cmbCifreIntere.SelectedIndex = 0
        If cmbCifreDecimali.Items.Count > 0 Then cmbCifreDecimali.SelectedIndex = 0

        ' txtMassimo must hold the new default before RidimensionaArrayStringhe reads it. For STR
        ' the default of 1 gives one string slot per language.
        txtMinimo.Text = "0"
        Select Case cmbTipoVar.Text
            Case "BIT_STR" ' stringa di default 
                txtMassimo.Text = 16.ToString
            Case "BIT_OBJ"
                txtMassimo.Text = "1"
            Case "STR"
                txtMassimo.Text = "1"
            Case Else
                txtMassimo.Text = "0"
        End Select
        RidimensionaArrayStringhe()
    End Sub

    Private Sub cmbComPort_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbComPort.SelectedIndexChanged

        ' A PLC with the INTERNAL port re-runs the address text handling instead of reloading
        ' areas.
        If Terminale.Plc And cmbComPort.Text = "INTERNAL" Then
            Controls_TextChanged(txtIndirizzoVar, New System.EventArgs)
        Else
            cmbAreaVar.Items.Clear()
            ' The last character of the port name selects the area list, e.g. "COM2" uses
            ' Var_Area(2); CInt fails if that character is not a digit.
            cmbAreaVar.Items.AddRange(RiempiCombo(Var_Area(CInt(cmbComPort.Text.Last.ToString))))
            If Terminale.Microprocessore.ToUpper <> "NONE" Then
                If Me.cmbAreaVar.Items.Contains("EEDATA") Then
                    Me.cmbAreaVar.Items.Remove("EEDATA")
                End If
            End If
            ' This requires at least one area in the list, otherwise setting index 0 throws.
            Me.cmbAreaVar.SelectedIndex = 0
        End If
        VisualizzaOggetti(SelectVar)
    End Sub

    Private Sub cmbIndirizzoVar_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbIndirizzoVar.SelectedIndexChanged

        VisualizzaIndSimbComm()

        ' FlgChangeInd marks that the address side is writing, so txtSimbolico_TextChanged ignores
        ' the symbol text set below.
        FlgChangeInd = True
        ' The new area starts at slot "00", so the lookup key becomes area & Separatore & "00".
        Me.txtIndirizzoVar.Text = "00"
        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text) Then _
            txtSimbolico.Text = ElencoOperandi(IdOperandi(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text)).Simbolico

        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text) Then _
            txtCommento.Text = ElencoOperandi(IdOperandi(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text)).Commento

        ShowLabelVarExt()

        FlgChangeInd = False
        VisualizzaOggetti(SelectVar)
    End Sub

    Private Sub txtIndirizzoVar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtIndirizzoVar.TextChanged

        ' When the symbol handler is writing the address, this handler must not clear the symbol
        ' it just chose.
        If FlgChangeSim Then Exit Sub

        FlgChangeInd = True
        ' Symbol and comment are cleared first, so an address with no table entry leaves both
        ' empty.
        txtSimbolico.Text = String.Empty
        txtCommento.Text = String.Empty
        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text) Then
            txtSimbolico.Text = ElencoOperandi(IdOperandi(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text)).Simbolico
            txtCommento.Text = ElencoOperandi(IdOperandi(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text)).Commento
        End If
        ShowLabelVarExt()
        FlgChangeInd = False
    End Sub

    ''' <summary>
    ''' The label appears only in interpreted-ladder mode for area DATA. It shows the first external
    ''' variable whose DataDest equals the address text exactly, so "05" matches "05" but not "5".
    ''' </summary>
    Private Sub ShowLabelVarExt()
        lblVarExt.Visible = False
        If Terminale.LadderInterpretato Then
            For n As Integer = 0 To VariabiliEsterne.Count - 1
                If cmbIndirizzoVar.Text = "DATA" And VariabiliEsterne(n).DataDest = txtIndirizzoVar.Text Then
                    lblVarExt.Visible = True
                    lblVarExt.Text = ResourcesLang(497) & " : " & VariabiliEsterne(n).Nome
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub txtSimbolico_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSimbolico.TextChanged

        ' Ignores symbol text written by the address handlers.
        If FlgChangeInd Then Exit Sub

        FlgChangeSim = True

        ' Clearing the address while FlgChangeSim is set does not trigger the address lookup.
        txtIndirizzoVar.Text = String.Empty
        txtCommento.Text = String.Empty
        If txtSimbolico.Text <> String.Empty Then
            If IdSimbolico.ContainsValue(txtSimbolico.Text.ToUpper) Then

                ' The symbol's position among the IdSimbolico values is used as the ElencoOperandi
                ' index.
                Dim Indice As Integer = Array.IndexOf(IdSimbolico.Values.ToArray, txtSimbolico.Text.ToUpper)
                ' The stored address is split at the first Separatore, e.g. "TIMER" & Separatore &
                ' "03" gives area "TIMER" and address "03".
                Dim nomeIndirizzo As String = ElencoOperandi(Indice).Indirizzo.Substring(0, ElencoOperandi(Indice).Indirizzo.IndexOf(Separatore))

                ' Only these three areas can be chosen through a symbol; any other area gives a
                ' warning and leaves the fields cleared.
                If nomeIndirizzo <> "DATA" And nomeIndirizzo <> "TIMER" And nomeIndirizzo <> "COUNTER" Then
                    MessageBox.Show(ResourcesLang(769) & vbCrLf & "DATA, TIMER, COUNTER!", ResourcesLang(273), MessageBoxButtons.OK, MessageBoxIcon.Warning) 'messaggio utente
                Else
                    cmbIndirizzoVar.Text = nomeIndirizzo
                    txtIndirizzoVar.Text = ElencoOperandi(Indice).Indirizzo.Substring(ElencoOperandi(Indice).Indirizzo.IndexOf(Separatore) + 1)
                    txtSimbolico.Text = ElencoOperandi(Indice).Simbolico
                    txtCommento.Text = ElencoOperandi(Indice).Commento
                End If
            End If
        End If
        FlgChangeSim = False
    End Sub

    Private Sub btnScriviNomeInSimbolico_Click(sender As System.Object, e As System.EventArgs) Handles btnScriviNomeInSimbolico.Click

        Dim TestoIDOP As String = String.Empty
        ' DATA, TIMER and COUNTER keys pad the index to two digits ("7" becomes "07"). Other areas
        ' are looked up by area name alone.
        If cmbIndirizzoVar.Text = "DATA" Then
            TestoIDOP = cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text.PadLeft(2, "0"c)
        Else
            If cmbIndirizzoVar.Text = "TIMER" Or cmbIndirizzoVar.Text = "COUNTER" Then
                TestoIDOP = cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text.PadLeft(2, "0"c)
            Else
                TestoIDOP = cmbIndirizzoVar.Text
            End If
        End If
        ' Refuses if the operand does not exist or the address box is hidden.
        If Not IdOperandi.ContainsKey(TestoIDOP) OrElse txtIndirizzoVar.Visible = False Then
            MessageBox.Show(ResourcesLang(769), ResourcesLang(983), MessageBoxButtons.OK, MessageBoxIcon.Warning) 'messaggio utente
            Exit Sub
        End If

        Dim Risp As DialogResult
        Risp = MessageBox.Show(ResourcesLang(984) + " : [" & txtNomeVar.Text & "] " + ResourcesLang(985) + " : [" & TestoIDOP & "] ?", ResourcesLang(983), MessageBoxButtons.YesNo, MessageBoxIcon.Question) 'messaggio utente
        If Risp = DialogResult.Yes Then
            ' Symbols are capped at 12 characters, so a 15-character name keeps its first 12.
            If txtNomeVar.Text.Length > 12 Then
                ElencoOperandi(IdOperandi(TestoIDOP)).Simbolico = txtNomeVar.Text.Substring(0, 12)
            Else
                ElencoOperandi(IdOperandi(TestoIDOP)).Simbolico = txtNomeVar.Text
            End If
            ' The upper-case mirror in IdSimbolico is updated so that the lookup in
            ' txtSimbolico_TextChanged finds the new symbol.
            IdSimbolico(IdOperandi(TestoIDOP)) = ElencoOperandi(IdOperandi(TestoIDOP)).Simbolico.ToUpper
            FlgChangeSimb = True
            If IdOperandi.ContainsKey(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text.PadLeft(2, "0"c)) Then _
                txtSimbolico.Text = ElencoOperandi(IdOperandi(cmbIndirizzoVar.Text + Separatore + txtIndirizzoVar.Text.PadLeft(2, "0"c))).Simbolico
            MessageBox.Show(ResourcesLang(353), "OK", MessageBoxButtons.OK, MessageBoxIcon.Information) 'messaggio utente
        End If
    End Sub

    ''' <summary>
    ''' ReDim Preserve keeps existing texts while setting the count of strings per language, where
    ''' an upper bound of n - 1 gives n items and 0 - 1 gives an empty array. TACHI gets one V
    ''' string and no F strings. BIT_STR gets 16 of each. STR gets txtMassimo V strings and no F
    ''' strings, e.g. Massimo "3" gives V(0..2).
    ''' </summary>
    Private Sub RidimensionaArrayStringhe()
        Dim N As Integer
        Select Case cmbTipoVar.Text
            Case "TACHI" 'stringhe in versione multi lingue
                For N = 0 To ElencoVariabili(SelectVar).LingueStr.Count - 1
                    ReDim Preserve ElencoVariabili(SelectVar).LingueStr(N).ElencoStringheV(1 - 1)
                    ReDim Preserve ElencoVariabili(SelectVar).LingueStr(N).ElencoStringheF(0 - 1)
                Next
            Case "STR", "BIT_STR"
                For N = 0 To ElencoVariabili(SelectVar).LingueStr.Count - 1
                    ReDim Preserve ElencoVariabili(SelectVar).LingueStr(N).ElencoStringheV(If(cmbTipoVar.Text = "BIT_STR", 16, Convert.ToInt32(txtMassimo.Text)) - 1)
                    ReDim Preserve ElencoVariabili(SelectVar).LingueStr(N).ElencoStringheF(If(cmbTipoVar.Text = "BIT_STR", 16, 0) - 1)
                Next
        End Select
    End Sub

    Private Sub btnMassimo_Click(sender As Object, e As System.EventArgs) Handles btnMassimo.Click

        ' Only string types have a string count to edit.
        If cmbTipoVar.Text <> "STR" And cmbTipoVar.Text <> "BIT_STR" Then Exit Sub

        If txtMassimo.Text = String.Empty Then txtMassimo.Text = "0"

        ' STR always keeps at least one string.
        If cmbTipoVar.Text = "STR" And CLng(txtMassimo.Text) = 0 Then txtMassimo.Text = "1"

        Try
            ' FlgOnLoad prevents a second dialog from opening while one is already running.
            If FlgOnLoad Then Exit Sub
            FlgOnLoad = True

            ImgBackRichiesta = 26
            FlgOK = False
            frmRichiesta.lblRichiesta.Text = ResourcesLang(400) & " : "
            frmRichiesta.Text = ResourcesLang(911)
            frmRichiesta.txtRisposta.Text = txtMassimo.Text
            ' The count is entered as at most five characters in the shared frmRichiesta dialog,
            ' whose answer comes back in Risposta.
            frmRichiesta.txtRisposta.MaxLength = 5
            frmRichiesta.ShowDialog()
            ' An empty Risposta leaves the count and the arrays unchanged.
            If Risposta <> String.Empty Then
                txtMassimo.Text = Risposta
                RidimensionaArrayStringhe()
            End If
            cmbTipoVar.Focus()
            FlgOnLoad = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub cmbDimensione_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbDimensione.SelectedIndexChanged
        Dim maxVal As Int64
        Dim minVal As Int64
        ' Object and string types carry no numeric limits to clamp.
        If cmbTipoVar.Text = "STR" Or cmbTipoVar.Text = "OBJ" Or cmbTipoVar.Text = "ANI_OBJ" Or cmbTipoVar.Text = "MOVING_OBJ" Or cmbTipoVar.Text = "ROTATING_OBJ" Then Exit Sub

        Select Case cmbDimensione.Text
            Case "WORD_WIDE"
                ' Limits are read in the base chosen by the radio buttons, e.g. hex "1FFFF" is
                ' 131071.
                If rbHEX.Checked Then
                    minVal = Convert.ToInt64(txtMinimo.Text, 16)
                    maxVal = Convert.ToInt64(txtMassimo.Text, 16)
                Else
                    minVal = Convert.ToInt64(txtMinimo.Text)
                    maxVal = Convert.ToInt64(txtMassimo.Text)
                End If
                ' A minimum above 65535 does not fit a word and falls back to 0.
                If minVal > 65535 Then
                    txtMinimo.Text = "0"
                End If
                ' A maximum that does not fit falls back to the same type default used when the
                ' type changes. Other dimensions leave both limits as they are.
                If maxVal > 65535 Then
                    Select Case cmbTipoVar.Text
                        Case "BIT_STR" ' stringa di default 
                            txtMassimo.Text = 16.ToString
                        Case "BIT_OBJ"
                            txtMassimo.Text = "1"
                        Case Else
                            txtMassimo.Text = "0"
                    End Select

                End If
        End Select

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on rbDEC both when it is checked and when it is unchecked, so this one
    ''' handler covers both directions. Switching to decimal reads the text as hex ("FF" becomes
    ''' "255"). Switching to hex turns the decimal text into hex with Hex ("255" becomes "FF").
    ''' </summary>
    Private Sub rbDEC_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbDEC.CheckedChanged
        If FlgLoad Then Exit Sub
        If txtMinimo.Text <> String.Empty Then
            If rbDEC.Checked Then
                txtMinimo.Text = Convert.ToInt64(txtMinimo.Text, 16).ToString
            Else
                txtMinimo.Text = Hex(txtMinimo.Text)
            End If
        End If
        If txtMassimo.Text <> String.Empty Then
            If rbDEC.Checked Then
                txtMassimo.Text = Convert.ToInt64(txtMassimo.Text, 16).ToString
            Else
                txtMassimo.Text = Hex(txtMassimo.Text)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both digit combos from the ElencoTipiVar entry whose text before "=" equals the
    ''' type. In that entry, "DIG:" and "DOT:" each hold a "from..to" range ended by a comma, e.g.
    ''' "INT=DIG:1..5,DOT:0..3," gives integer digits 1–5 and decimals 0–3. If no entry matches,
    ''' Valore stays empty and the Substring calls throw.
    ''' </summary>
    Private Sub AggiornaCifre()

        cmbCifreIntere.Items.Clear()
        cmbCifreDecimali.Items.Clear()

        Dim IndVirg, N1, N2 As Integer
        Dim Valore As String = String.Empty
        For Each testo As String In ElencoTipiVar
            IndVirg = testo.IndexOf("=")
            If testo.Substring(0, IndVirg) = cmbTipoVar.Text Then
                Valore = testo
                Exit For
            End If
        Next
        IndVirg = Valore.IndexOf("DIG:")
        Dim Campo As String = Valore.Substring(IndVirg + 4, Valore.IndexOf(",", IndVirg) - (IndVirg + 4))
        Dim da As Integer = Convert.ToInt32(Campo.Substring(0, Campo.IndexOf("..")))
        Dim a As Integer = Convert.ToInt32(Campo.Substring(Campo.IndexOf("..") + 2))

        For N1 = da To a
            ' ASCII allows only even lengths, so a range of 1..5 offers 2 and 4.
            If cmbTipoVar.Text = "ASCII" And N1 Mod 2 > 0 Then Continue For
            cmbCifreIntere.Items.Add(N1)
        Next


        lblCifreIntere.Text = If(cmbTipoVar.Text = "TACHI", "Len. Text :", ResourcesLang(279) & " :") 'Cifre intere
        ' TACHI on a 65536-colour terminal hides the length combo.
        lblCifreIntere.Visible = If(cmbTipoVar.Text = "TACHI" AndAlso NumColors = 65536, 0, 1)
        cmbCifreIntere.Visible = If(cmbTipoVar.Text = "TACHI" AndAlso NumColors = 65536, 0, 1)
        ' A range that is only 0 means the type has no integer digits, so the combo is hidden.
        If cmbCifreIntere.Items.Count = 1 And CInt(cmbCifreIntere.Items(0)) = 0 Then
            lblCifreIntere.Visible = False
            cmbCifreIntere.Visible = False
        End If

        IndVirg = Valore.IndexOf("DOT:")
        Dim Campo2 As String = Valore.Substring(IndVirg + 4, Valore.IndexOf(",", IndVirg) - (IndVirg + 4))
        Dim da2 As Integer = Convert.ToInt32(Campo2.Substring(0, Campo2.IndexOf("..")))
        Dim a2 As Integer = Convert.ToInt32(Campo2.Substring(Campo2.IndexOf("..") + 2))

        For N2 = da2 To a2
            cmbCifreDecimali.Items.Add(N2)
        Next
        ' These types never show decimal digits; the other types hide them only when the range is
        ' just 0.
        If cmbTipoVar.Text = "TIMER" Or cmbTipoVar.Text = "DATE" Or cmbTipoVar.Text = "TIME" _
        Or cmbTipoVar.Text = "DOW" Or cmbTipoVar.Text = "H_ISTO" Or cmbTipoVar.Text = "V_ISTO" _
        Or cmbTipoVar.Text = "GRAPH" Or cmbTipoVar.Text = "GRAPH_XY" Or cmbTipoVar.Text = "GRAPH_GAUSS" Then
            cmbCifreDecimali.Visible = False
            lblCifreDecimali.Visible = False
        Else
            cmbCifreDecimali.Visible = True
            lblCifreDecimali.Visible = True
            If cmbCifreDecimali.Items.Count = 1 And CInt(cmbCifreDecimali.Items(0)) = 0 Then
                lblCifreDecimali.Visible = False
                cmbCifreDecimali.Visible = False
            End If
        End If
    End Sub

End Class
