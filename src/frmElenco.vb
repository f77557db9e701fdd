' Shows a dialog list of operand addresses, each optionally followed by its symbolic name, from
' which the user picks one. The choice goes to the shared Sel_Elenco and Simb_Elenco, and FlgOK
' records whether it was confirmed. SelezionaTipoDati turns the shared ObjElenco and IdElenco
' codes into a "+"-joined category string and an Id. Aggiorna_Elenco then uses that string, the
' current Terminale and the shared operand counts to show the matching filter buttons and fill the
' list. Changing the checked filter button or the search text rebuilds the list, and FlgOnLoad
' holds off the button handler during load. Option Compare Text makes every = and Select Case
' string comparison here case-insensitive, though String.Contains stays case-sensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Public Class frmElenco

    ''' <summary>
    ''' Double-clicking confirms the selected entry the same way btnOK does; a double-click with
    ''' nothing selected does nothing and leaves the dialog open.
    ''' </summary>
    Private Sub lstElenco_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstElenco.DoubleClick

        If lstElenco.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        SceltaOperando()

        ' FlgOK = True marks the dialog as confirmed; btnAnnulla sets it False, and closing the
        ' form any other way leaves it as it was.
        FlgOK = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' Without a selection the button is ignored and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If lstElenco.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        SceltaOperando()

        FlgOK = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancelling leaves Sel_Elenco and Simb_Elenco untouched and only clears FlgOK.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        FlgOK = False

        Me.Close()

    End Sub

    Private Sub frmElenco_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = SceltaIconaForm()

        ' AggiornaTesti empties txtCerca; if it held text, the TextChanged handler rebuilds the
        ' list with the search filter on.
        AggiornaTesti()

        ' chkALL is checked before FlgOnLoad is raised, so any CheckedButtonChanged this causes
        ' still runs the handler and rebuilds the list.
        chkALL.Checked = True

        ' FlgOnLoad stays True while the previous choice is reselected, so the CheckSetElenco
        ' handler cannot rebuild the list in the meantime.
        FlgOnLoad = True

        For i As Integer = 0 To lstElenco.Items.Count - 1

            ' Entries read "address - symbol" while Sel_Elenco holds only the address, so the
            ' first entry that starts with Sel_Elenco is selected; Option Compare Text makes this
            ' prefix test case-insensitive, and the length check keeps Substring from throwing on
            ' shorter entries.
            If lstElenco.Items.Item(i).ToString.Length >= Sel_Elenco.Length AndAlso lstElenco.Items.Item(i).ToString.Substring(0, Sel_Elenco.Length) = Sel_Elenco Then
                lstElenco.SelectedIndex = i
                Exit For
            End If
        Next

        FlgOnLoad = False

    End Sub

    ''' <summary>
    ''' Sets the captions from ResourcesLang by index and empties the search box.
    ''' </summary>
    Private Sub AggiornaTesti()

        btnAnnulla.Text = ResourcesLang(10)

        txtCerca.Text = String.Empty

        chkALL.Text = ResourcesLang(752)

        GroupBoxCerca.Text = ResourcesLang(388)

    End Sub

    Private Sub SceltaOperando()

        Dim Pos As Integer

        ' With no selection it ends here, leaving Sel_Elenco and Simb_Elenco as they
        ' were.
        If lstElenco.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If lstElenco.SelectedItem.ToString <> String.Empty Then

            ' An entry built by FindString is split at its first hyphen. For "ABC - Pump" the
            ' hyphen is at index 4, so Substring(0, 3) gives "ABC" without the space and
            ' Substring(6) gives "Pump". Entries with no hyphen, or one at index 0, are taken
            ' whole with an empty Simb_Elenco, which covers the plain numbers added for the bit
            ' and NUM lists.
            Pos = lstElenco.SelectedItem.ToString.IndexOf("-")

            If Pos > 0 Then

                Sel_Elenco = lstElenco.SelectedItem.ToString.Substring(0, Pos - 1)
                Simb_Elenco = lstElenco.SelectedItem.ToString.Substring(Pos + 2)

            Else

                Sel_Elenco = lstElenco.SelectedItem.ToString
                Simb_Elenco = String.Empty

            End If

        End If

    End Sub

    ''' <summary>
    ''' Picks the category string and Id for Aggiorna_Elenco from the shared ObjElenco and IdElenco;
    ''' the list is cleared first, so a combination that reaches no Aggiorna_Elenco call leaves it
    ''' empty. FlgCerca is passed through to switch the search filter on or off.
    ''' </summary>
    Public Sub SelezionaTipoDati(ByVal FlgCerca As Boolean)

        Dim i As Integer
        Dim MyId As String

        lstElenco.Items.Clear()

        Select Case ObjElenco

            Case 3, 4

                ' IdElenco "1" or "2" asks for the BIT list and is forwarded as the Id; otherwise
                ' VERSIONE_PROGRAMMA = 0 gets the wider category set.
                If IdElenco = "1" Or IdElenco = "2" Then
                    Aggiorna_Elenco("BIT", IdElenco, FlgCerca)
                ElseIf VERSIONE_PROGRAMMA = 0 Then
                    Aggiorna_Elenco("OUT+FLAG+RTF+SYS+FRZ+LED+BLINK", IdElenco, FlgCerca)
                Else
                    Aggiorna_Elenco("OUT+FLAG+SYS", IdElenco, FlgCerca)
                End If

            Case 7, 8

                MyId = IdElenco

                Select Case MyId

                    Case "0"
                        ' FlgTimCnt chooses the TMR list over the CNT list.
                        If FlgTimCnt Then
                            Aggiorna_Elenco("TMR", "0", FlgCerca)
                        Else
                            Aggiorna_Elenco("CNT", "0", FlgCerca)
                        End If
                    Case "1"
                        Aggiorna_Elenco("DATA", "1", FlgCerca)
                    Case "2"
                        Aggiorna_Elenco("INP+FLAG+KEY+SYS", "2", FlgCerca)
                    ' Any other MyId loads nothing, so the list stays empty.
                    Case Else
                End Select

            Case 6

                If IdElenco = "BIT" Then
                    Aggiorna_Elenco("BIT", "2", FlgCerca)
                ElseIf IdElenco = "0" Then
                    Aggiorna_Elenco("DATA", "1", FlgCerca)
                ElseIf IdElenco = "1" Then
                    Aggiorna_Elenco("DATA+TIMER+COUNTER", "1", FlgCerca)
                ElseIf IdElenco = "2" Then
                    Aggiorna_Elenco("DATA+TIMER+COUNTER+NVDATA", "1", FlgCerca)
                ElseIf IdElenco = "3" Then
                    Aggiorna_Elenco("DATA+NVDATA", "1", FlgCerca)
                Else
                    ' Any other IdElenco is used as a key into FunzioniLadder. The text of its
                    ' first operand from index 8 on becomes the category string itself, so it must
                    ' use the same category words that Aggiorna_Elenco tests for.
                    Aggiorna_Elenco(FunzioniLadder(IdElenco).Operandi(0).Substring(8), "2", FlgCerca)
                End If

            Case 13

                If IdElenco = "0" Then
                    Aggiorna_Elenco("DATA", "1", FlgCerca)
                Else
                    Aggiorna_Elenco("FLAG", "2", FlgCerca)
                End If

            ' IdElenco names a single category directly, matched case-insensitively under Option
            ' Compare Text.
            Case -1 'Check Data Inp Out Tmr Cnt Flag Rtf Sys

                Select Case IdElenco

                    Case "DATA"
                        Aggiorna_Elenco("DATA", "1", FlgCerca)
                    Case "TIMER"
                        Aggiorna_Elenco("TIMER", "0", FlgCerca)
                    Case "COUNTER"
                        Aggiorna_Elenco("COUNTER", "0", FlgCerca)
                    Case "FLAG"
                        Aggiorna_Elenco("FLAG", "1", FlgCerca)
                    Case "INP"
                        Aggiorna_Elenco("INP", "1", FlgCerca)
                    Case "OUT"
                        Aggiorna_Elenco("OUT", "1", FlgCerca)
                    Case "SYS"
                        Aggiorna_Elenco("SYS", "1", FlgCerca)
                    Case "RTF"
                        Aggiorna_Elenco("RTF", "1", FlgCerca)
                    Case Else
                        ' Unrecognized names fall back to DATA plus NVDATA.
                        Aggiorna_Elenco("DATA+NVDATA", "1", FlgCerca)
                End Select

            ' Same rule as for ObjElenco 3 and 4, with INP added and, when VERSIONE_PROGRAMMA = 0,
            ' also TMR, CNT and KEY.
            Case Else

                If IdElenco = "1" Or IdElenco = "2" Then
                    Aggiorna_Elenco("BIT", IdElenco, FlgCerca)
                ElseIf VERSIONE_PROGRAMMA = 0 Then
                    Aggiorna_Elenco("INP+OUT+TMR+CNT+FLAG+RTF+SYS+FRZ+KEY+LED+BLINK", IdElenco, FlgCerca)
                Else
                    Aggiorna_Elenco("INP+OUT+FLAG+SYS", IdElenco, FlgCerca)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Tipo_Dati is tested by substring, so "NVDATA" also passes the DATA test, and String.Contains
    ''' is case-sensitive even under Option Compare Text. Categories are appended in a fixed order:
    ''' DATA, INP, OUT, TMR, TIMER, CNT, COUNTER, the grouped entries, FLAG, RTF, NVDATA, SYS, FRZ,
    ''' KEY, LED/BLINK and BIT. That is the order the user sees.
    ''' </summary>
    Public Sub Aggiorna_Elenco(ByVal Tipo_Dati As String, ByVal Id As String, ByVal FlgCerca As Boolean)

        Dim i As Integer
        Dim BitNumber As Integer
        Dim IndInizio As Integer
        Dim IndFine As Integer
        Dim Operando As String

        ' A check button in PanelElenco is shown only if its Tag occurs in Tipo_Dati; the terminal
        ' rules below can hide some of them again.
        For Each ctl As Windows.Forms.Control In PanelElenco.Controls
            If TypeOf ctl Is ComponentFactory.Krypton.Toolkit.KryptonCheckButton Then
                Dim chk As KryptonCheckButton = DirectCast(ctl, KryptonCheckButton)
                'Visualizzo/nascondo i check button in base al tipo di operando.
                'Es. (Tipo_Dati = "BIT+BYTE+INT+REAL+FLAG+NVDATA+RTF+") e (chk.Tag = "TIMER")
                chk.Visible = Tipo_Dati.Contains(chk.Tag.ToString)
            End If
        Next

        ' chkALL stays visible whatever Tipo_Dati holds.
        chkALL.Visible = True

        'Verifico quali operandi sono presenti sul file .tg5 del terminale corrente
        If Terminale Is Nothing Then
            ' Without a terminal only the buttons are updated, and the list is neither cleared nor
            ' filled here.
            Exit Sub
        End If

        'Visualizzo il tasto KEY solo per tastiera o display grafici
        If Terminale.Key.Count = 0 And Terminale.Display.ToUpper <> "GRAPHIC" Then
            ' KEY is hidden only when the terminal has no keys and its display is not graphic;
            ' either condition alone keeps it visible.
            chkKEY.Visible = False
        End If

        'Visualizzo il tasto LED
        If Terminale.Leds = "NO" Then
            chkLED.Visible = False
        End If

        'Visualizzo il tasto BLINK
        If Terminale.Leds = "NO" Then
            chkBLINK.Visible = False
        End If

        'Visualizzo il tasto INPUT
        If NumINP + NumExpINP <= 0 Then
            chkINPUT.Visible = False
        End If

        'Visualizzo il tasto OUTPUT
        If NumOUT + NumExpOUT <= 0 Then
            chkOUTPUT.Visible = False
        End If

        'Visualizzo il tasto RTF solo se gestito dai terminale in uso
        If Terminale.CanOpen = False Then
            chkRTF.Visible = False
        End If

        lstElenco.Items.Clear()

        ' A "NUM=n" string lists only the plain numbers 0 to n-1. For "NUM=8", IndexOf("=") = 3
        ' and CInt("8") = 8, giving items 0..7; without "=" the list stays empty.
        If Tipo_Dati.Length >= 3 AndAlso Tipo_Dati.Substring(0, 3) = "NUM" Then

            BitNumber = Tipo_Dati.IndexOf("=")

            If BitNumber > 0 Then

                BitNumber = CInt(Tipo_Dati.Substring(BitNumber + 1))

                For i = 0 To BitNumber - 1
                    lstElenco.Items.Add(i)
                Next

            End If

            Exit Sub

        End If

        ' A category is added only if Tipo_Dati contains it and the checked filter button's Tag is
        ' that category or ALL; the Tag test uses =, so it ignores case.
        If Tipo_Dati.Contains("DATA") And (CheckSetElenco.CheckedButton.Tag.ToString = "DATA" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To NumDATA - 1

                ' An address is prefix, Separatore and the index padded to at least two digits: 5
                ' gives "05", and 123 stays "123".
                Operando = "DATA" & Separatore & i.ToString.PadLeft(2, "0"c)

                ' The search filter applies only when FlgCerca is set and txtCerca is not empty.
                ' The search text is upper-cased to match the upper-case prefixes, and only the
                ' address is checked, not the symbolic name FindString appends.
                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        If Tipo_Dati.Contains("INP") And (CheckSetElenco.CheckedButton.Tag.ToString = "INP" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            ' Inputs are scanned over indexes 0 to 1023 rather than a count, and only addresses
            ' present in IdOperandi are listed.
            For i = 0 To 1023

                Operando = "INP" & Separatore & i.ToString.PadLeft(2, "0"c)

                If IdOperandi.ContainsKey(Operando) Then
                    If FlgCerca And txtCerca.Text <> String.Empty Then
                        If Operando.Contains(txtCerca.Text.ToUpper) Then
                            lstElenco.Items.Add(FindString(Operando))
                        End If
                    Else
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                End If

            Next

        End If

        If Tipo_Dati.Contains("OUT") And (CheckSetElenco.CheckedButton.Tag.ToString = "OUT" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To 1023

                Operando = "OUT" & Separatore & i.ToString.PadLeft(2, "0"c)

                If IdOperandi.ContainsKey(Operando) Then

                    If FlgCerca And txtCerca.Text <> String.Empty Then
                        If Operando.Contains(txtCerca.Text.ToUpper) Then
                            lstElenco.Items.Add(FindString(Operando))
                        End If
                    Else
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                End If

            Next

        End If

        If Tipo_Dati.Contains("TMR") And (CheckSetElenco.CheckedButton.Tag.ToString = "TMR" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To NumTIM - 1

                ' The TMR category produces addresses with prefix TIM, while TIMER below uses the
                ' full word; both take their count from NumTIM.
                Operando = "TIM" & Separatore & i.ToString.PadLeft(2, "0"c)

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        If Tipo_Dati.Contains("TIMER") And (CheckSetElenco.CheckedButton.Tag.ToString = "TIMER" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To NumTIM - 1

                Operando = "TIMER" & Separatore & i.ToString.PadLeft(2, "0"c)

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        If Tipo_Dati.Contains("CNT") And (CheckSetElenco.CheckedButton.Tag.ToString = "CNT" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To NumCNT - 1

                Operando = "CNT" & Separatore & i.ToString.PadLeft(2, "0"c)

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        If Tipo_Dati.Contains("COUNTER") And (CheckSetElenco.CheckedButton.Tag.ToString = "COUNTER" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To NumCNT - 1

                Operando = "COUNTER" & Separatore & i.ToString.PadLeft(2, "0"c)

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        'TUTTI GLI ELEMENTI IN/OUT
        If Tipo_Dati.Contains("ALL_IN") Then
            ' The ALL_IN, ALL_OU and FLG_16 entries ignore both the filter button and the search
            ' text.
            lstElenco.Items.Add("INPUT")
        End If
        If Tipo_Dati.Contains("ALL_OU") Then
            lstElenco.Items.Add("OUTPUT")
        End If
        'TUTTI I FLAG A GRUPPI DI 16 BIT
        If Tipo_Dati.Contains("FLG_16") Then
            ' The group count is the number after "..FLAG_" in Terminale.Flags, integer-divided by
            ' 16. For 63, 63 \ 16 = 3, giving FLAG<sep>00..15, 16..31 and 32..47; a remainder
            ' below 16 gets no group.
            For i = 0 To (Convert.ToInt32(Terminale.Flags.Substring(Terminale.Flags.IndexOf("..FLAG_") + 7)) \ 16) - 1
                lstElenco.Items.Add("FLAG" & Separatore & (16 * i).ToString.PadLeft(2, "0"c) & ".." & (16 * (i + 1) - 1))
            Next
        End If

        If Tipo_Dati.Contains("FLAG") And (CheckSetElenco.CheckedButton.Tag.ToString = "FLAG" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To NumFLAG - 1

                Operando = "FLAG" & Separatore & i.ToString.PadLeft(2, "0"c)

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        'rtf
        If Terminale.CanOpen Then
            ' RTF entries need Terminale.CanOpen as well as the category test, matching the rule
            ' that hides the RTF button.
            If Tipo_Dati.Contains("RTF") And (CheckSetElenco.CheckedButton.Tag.ToString = "RTF" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

                For i = 0 To NumRTF - 1

                    Operando = "RTF" & Separatore & i.ToString.PadLeft(2, "0"c)

                    If FlgCerca And txtCerca.Text <> String.Empty Then
                        If Operando.Contains(txtCerca.Text.ToUpper) Then
                            lstElenco.Items.Add(FindString(Operando))
                        End If
                    Else
                        lstElenco.Items.Add(FindString(Operando))
                    End If

                Next

            End If
        End If

        'NVDATA
        If Terminale.Microprocessore.Contains("ARM,SERIES") Then
            If Tipo_Dati.Contains("NVDATA") And (CheckSetElenco.CheckedButton.Tag.ToString = "NVDATA" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

                For i = 0 To NumNVDATA - 1

                    Operando = "NVDATA" & Separatore & i.ToString.PadLeft(2, "0"c)

                    If FlgCerca And txtCerca.Text <> String.Empty Then
                        If Operando.Contains(txtCerca.Text.ToUpper) Then
                            lstElenco.Items.Add(FindString(Operando))
                        End If
                    Else
                        lstElenco.Items.Add(FindString(Operando))
                    End If

                Next

            End If
        End If

        If Tipo_Dati.Contains("SYS") And (CheckSetElenco.CheckedButton.Tag.ToString = "SYS" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To NumSYS - 1

                Operando = "SYS" & Separatore & i.ToString.PadLeft(2, "0"c)

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        'FRZ
        If Tipo_Dati.Contains("FRZ") And (CheckSetElenco.CheckedButton.Tag.ToString = "FRZ" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            ' FRZ entries are counted with NumTIM, the timer count.
            For i = 0 To NumTIM - 1

                Operando = "FRZ" & Separatore & i.ToString.PadLeft(2, "0"c)

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        If Tipo_Dati.Contains("KEY") And (CheckSetElenco.CheckedButton.Tag.ToString = "KEY" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then

            For i = 0 To NumKEY - 1

                ' Without a key table, keys are numbered from 1 (KEY<sep>01 upward); otherwise
                ' each name is Terminale.Key(i).Operando, which relies on the table having at
                ' least NumKEY entries.
                If Terminale.Key.Count = 0 Then
                    Operando = "KEY" & Separatore & (i + 1).ToString.PadLeft(2, "0"c)
                Else
                    Operando = Terminale.Key(i).Operando
                End If

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Operando.Contains(txtCerca.Text.ToUpper) Then
                        lstElenco.Items.Add(FindString(Operando))
                    End If
                Else
                    lstElenco.Items.Add(FindString(Operando))
                End If

            Next

        End If

        ' Leds is read as comma-separated text. One LED and one BLINK index is produced per comma
        ' found, numbered from 1, and text after the last comma adds no entry.
        If Terminale.Leds <> "NO" Then

            IndInizio = 0
            i = 1

            Do

                IndFine = Terminale.Leds.IndexOf(",", IndInizio)

                If IndFine >= 0 Then

                    'OPZIONE DIVIDER ATTIVA ( GRUPPI DI 16 )
                    If (Terminale.Opzioni(3) OrElse Terminale.Nome.ToUpper = "KS_667") And i = 16 Then
                        ' With the divider option or on KS_667, numbering wraps to 0 each time it
                        ' reaches 16. Twenty commas give 1..15 then 0..4; without the option they
                        ' give 1..20.
                        i = 0
                    End If

                    If Tipo_Dati.Contains("LED") And (CheckSetElenco.CheckedButton.Tag.ToString = "LED" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
                        Operando = "LED" & Separatore & i.ToString.PadLeft(2, "0"c)
                        If FlgCerca And txtCerca.Text <> String.Empty Then
                            If Operando.Contains(txtCerca.Text.ToUpper) Then
                                lstElenco.Items.Add(FindString(Operando))
                            End If
                        Else
                            lstElenco.Items.Add(FindString(Operando))
                        End If
                    End If

                    If Tipo_Dati.Contains("BLINK") And (CheckSetElenco.CheckedButton.Tag.ToString = "BLINK" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
                        Operando = "BLINK" & Separatore & i.ToString.PadLeft(2, "0"c)
                        If FlgCerca And txtCerca.Text <> String.Empty Then
                            If Operando.Contains(txtCerca.Text.ToUpper) Then
                                lstElenco.Items.Add(FindString(Operando))
                            End If
                        Else
                            lstElenco.Items.Add(FindString(Operando))
                        End If
                    End If

                    ' The search resumes after the comma just found, and the loop ends when
                    ' IndexOf returns -1.
                    IndInizio = IndFine + 1
                    i += 1

                End If

            Loop While IndFine >= 0

        End If

        If Tipo_Dati.Contains("LABEL") Then
            ' LABEL adds no entries. It asks for a label in an InputBox while the list is being
            ' built and stores the answer straight into Sel_Elenco, clearing Simb_Elenco, so the
            ' prompt appears again on every rebuild that includes LABEL.
            Sel_Elenco = InputBox(ResourcesLang(676) & " : ", ResourcesLang(675), "")
            Simb_Elenco = String.Empty
        End If

        If Tipo_Dati.Contains("BIT") Then

            ' With Id "2" the BIT list is the bit positions 0 to 15 as plain numbers; any other Id
            ' lists DATA addresses.
            If Id = "2" Then

                For i = 0 To 15
                    lstElenco.Items.Add(i)
                Next

            Else

                ' The upper bound is inclusive and read from the number after "..DATA_" in
                ' Terminale.Data. For 99 the loop adds DATA<sep>00 through DATA<sep>99, 100
                ' entries, and like the grouped entries it ignores the filter button.
                For i = 0 To Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.IndexOf("..DATA_") + 7))

                    Operando = "DATA" & Separatore & i.ToString.PadLeft(2, "0"c)

                    If FlgCerca And txtCerca.Text <> String.Empty Then
                        If Operando.Contains(txtCerca.Text.ToUpper) Then
                            lstElenco.Items.Add(FindString(Operando))
                        End If
                    Else
                        lstElenco.Items.Add(FindString(Operando))
                    End If

                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns the address followed by " - " and its symbolic name when IdOperandi maps it to an
    ''' ElencoOperandi entry with a non-empty Simbolico, and the bare address otherwise;
    ''' SceltaOperando splits on that same joiner.
    ''' </summary>
    Function FindString(ByVal StrAddr As String) As String

        If IdOperandi.ContainsKey(StrAddr) = False Then
            Return StrAddr
        End If

        If ElencoOperandi(IdOperandi(StrAddr)).Simbolico <> String.Empty Then
            Return StrAddr & " - " & ElencoOperandi(IdOperandi(StrAddr)).Simbolico
        End If

        Return StrAddr

    End Function

    Private Sub CheckSetElenco_CheckedButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSetElenco.CheckedButtonChanged

        ' During the load-time reselection the rebuild is skipped, so the restored selection is
        ' not wiped by a cleared list.
        If FlgOnLoad Then
            Exit Sub
        End If

        ' Switching filter buttons rebuilds with the search filter off, even if txtCerca holds
        ' text.
        SelezionaTipoDati(False)

    End Sub

    Private Sub txtCerca_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCerca.TextChanged

        ' Every edit of the search box rebuilds the whole list with the filter on.
        SelezionaTipoDati(True)

    End Sub

End Class
