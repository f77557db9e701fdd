' Edits one entry, either a debug variable from ElencoDebug or an HTML table entry from
' ElencoTabelleHTML(Id_TabHtml), chosen by IdWrite and by FlgVarHTML. Loading fills the combos and
' splits the stored address around Separatore into an area and a number, and OK joins them back
' and writes them to the entry. The address and symbol boxes update each other through their
' TextChanged handlers, and FlgChangeInd and FlgChangeSim stop each write from clearing the other
' box. Symbol renames (F4) and comment saves (F5) go straight into ElencoOperandi with undo
' snapshots and set FlgChangeSimb, so both OK and Cancel refresh the symbols. Option Compare Text
' makes every string "=" and "<>" here case-insensitive.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit
Public Class frmVarDebug
    ''' <summary>
    ''' Controls_TextChanged returns before any range clamping while this is True.
    ''' </summary>
    Private FlgLoad As Boolean
    ''' <summary>
    ''' True while the address side writes txtSimbolico, so txtSimbolico_TextChanged ignores that
    ''' write instead of clearing the address.
    ''' </summary>
    Private FlgChangeInd As Boolean
    ''' <summary>
    ''' True while txtSimbolico_TextChanged rewrites the address box, so txtIndirizzoVar_TextChanged
    ''' does not wipe the symbol and comment it is filling.
    ''' </summary>
    Private FlgChangeSim As Boolean

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only INP and OUT addresses must already exist as operands. The number is padded first,
        ' so "5" is looked up as INP + Separatore + "05". Other areas are saved unchecked.
        If (cmbIndirizzoVar.Text = "INP" OrElse cmbIndirizzoVar.Text = "OUT") Then
            If IdOperandi.ContainsKey(cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text.PadLeft(2, "0"c)) = False Then
                MessageBox.Show(ResourcesLang(769), ResourcesLang(678), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        SalvaVariabile()
        ' The entry is saved before the symbols are refreshed, and the refresh runs only when a
        ' rename happened in this session.
        If FlgChangeSimb = True Then AggiornaSimbolici()
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Cancel skips SalvaVariabile, but an F4 rename has already been written to the operand
        ' tables, so the refresh still has to run.
        If FlgChangeSimb Then AggiornaSimbolici()
        Me.Close()
    End Sub

    Private Sub frmVariabile_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Each shortcut works only while its button is enabled.
            Case Keys.F4 : If btnScriviSimb.Enabled Then btnScriviSimb_Click(sender, e)
            Case Keys.F5 : If btnSalvaComm.Enabled Then btnSalvaComm_Click(sender, e)
            Case Keys.F6 : If btnSfogliaData.Enabled Then btnSfogliaData_Click(sender, e)
        End Select
    End Sub

    Private Sub frmVarDebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset on every load, so only a rename made in this dialog triggers the refresh on close.
        FlgChangeSimb = False
        Me.Icon = SceltaIconaForm()
        ' Handlers are attached before CaricaVariabile, so the address text set during loading
        ' already goes through range clamping.
        AggiungiEventiTextBox(txtIndirizzoVar)
        SalvaSimboliciAttuali()
        AggiornaTestiVariabile()
        CaricaVariabile()
    End Sub

    ''' <summary>
    ''' Captions depend on FlgVarHTML, and the HTML text label and box are shown only in HTML mode.
    ''' </summary>
    Private Sub AggiornaTestiVariabile()
        If FlgVarHTML = False Then
            Me.Text = "DEBUG : " & ResourcesLang(264)
            lblTipoVar.Text = ResourcesLang(270) & " :"
        Else
            Me.Text = ResourcesLang(264) & " HTML"
            lblTipoVar.Text = ResourcesLang(1222) & " :"
        End If

        lblTestoHTML.Text = ResourcesLang(116) & " :"
        lblTestoHTML.Visible = FlgVarHTML
        txtTestoHTML.Visible = FlgVarHTML

        btnAnnulla.Text = ResourcesLang(10) & " [ESC]"
        lblIndirizzoVar.Text = ResourcesLang(272) & " :"
        lblSimbolico.Text = ResourcesLang(273) & " :"
        lblCommento.Text = ResourcesLang(387) & " :"
        btnSfogliaData.Text = ResourcesLang(442) & " [F6]"
        btnScriviSimb.Text = ResourcesLang(669) & " [F4]"
        btnSalvaComm.Text = ResourcesLang(670) & " [F5]"
        lblDimensione.Text = ResourcesLang(228) & " :"
        lblInfoVar.Text = ResourcesLang(1286)
    End Sub

    Private Sub CaricaVariabile()
        Dim Elemento As StrutturaVarDebug
        Dim ElemHTML As StrutturaTabelleHTML

        ' With VERSIONE_PROGRAMMA 0 the area list is full, and RTF is added only when
        ' Terminale.CanOpen. Any other version offers only DATA, FLAG, INP and SYS.
        If FlgVarHTML = False Then
            Elemento = ElencoDebug(IdWrite)
            cmbIndirizzoVar.Items.Clear()
            cmbIndirizzoVar.Items.Add("DATA")
            If VERSIONE_PROGRAMMA = 0 Then
                cmbIndirizzoVar.Items.Add("NVDATA")
                cmbIndirizzoVar.Items.Add("TIM")
                cmbIndirizzoVar.Items.Add("TIMER")
                cmbIndirizzoVar.Items.Add("CNT")
                cmbIndirizzoVar.Items.Add("COUNTER")
                cmbIndirizzoVar.Items.Add("FLAG")
                cmbIndirizzoVar.Items.Add("INP")
                cmbIndirizzoVar.Items.Add("OUT")
                cmbIndirizzoVar.Items.Add("SYS")
                If Terminale.CanOpen Then cmbIndirizzoVar.Items.Add("RTF")
            Else
                cmbIndirizzoVar.Items.Add("FLAG")
                cmbIndirizzoVar.Items.Add("INP")
                cmbIndirizzoVar.Items.Add("SYS")
            End If

            ' A result of -1 (no separator) or 0 (separator first) puts the whole string in the
            ' combo with number "00". The combo is set before the number because its
            ' SelectedIndexChanged resets the number to "00".
            If Elemento.Indirizzo.IndexOf(Separatore) <= 0 Then
                cmbIndirizzoVar.Text = Elemento.Indirizzo
                txtIndirizzoVar.Text = "00"
            Else
                cmbIndirizzoVar.Text = Elemento.Indirizzo.Substring(0, Elemento.Indirizzo.IndexOf(Separatore))
                txtIndirizzoVar.Text = Elemento.Indirizzo.Substring(Elemento.Indirizzo.IndexOf(Separatore) + 1)
            End If
            cmbTipoVar.Items.Clear()
            cmbTipoVar.Items.Add("WORD")
            cmbTipoVar.Items.Add("WORD_0")
            cmbTipoVar.Items.Add("INT")
            cmbTipoVar.Items.Add("INT_0")
            cmbTipoVar.Items.Add("HEXA")
            cmbTipoVar.Items.Add("BIN")
            cmbTipoVar.Items.Add("TIMER")
            cmbTipoVar.Items.Add("STRING")
            cmbTipoVar.Text = Elemento.Tipo
            cmbDimensione.Items.Clear()
            cmbDimensione.Items.Add("WORD_WIDE")
            cmbDimensione.Items.Add("LONG_WIDE")
            cmbDimensione.Text = Elemento.Dimensione
            Elemento = Nothing
        Else
            ' HTML entries only offer the DATA area. The two type items map ENA_Write False to
            ' index 0 and True to index 1.
            ElemHTML = ElencoTabelleHTML(Id_TabHtml)(IdWrite)
            cmbIndirizzoVar.Items.Clear()
            cmbIndirizzoVar.Items.Add("DATA")
            If ElemHTML.Indirizzo.IndexOf(Separatore) <= 0 Then
                cmbIndirizzoVar.Text = ElemHTML.Indirizzo
                txtIndirizzoVar.Text = "00"
            Else
                cmbIndirizzoVar.Text = ElemHTML.Indirizzo.Substring(0, ElemHTML.Indirizzo.IndexOf(Separatore))
                txtIndirizzoVar.Text = ElemHTML.Indirizzo.Substring(ElemHTML.Indirizzo.IndexOf(Separatore) + 1)
            End If

            cmbTipoVar.Items.Clear()
            cmbTipoVar.Items.Add(ResourcesLang(218))
            cmbTipoVar.Items.Add(ResourcesLang(217))
            cmbTipoVar.SelectedIndex = If(ElemHTML.ENA_Write = False, 0, 1)

            cmbDimensione.Items.Clear()
            cmbDimensione.Items.Add("WORD_WIDE")
            cmbDimensione.Items.Add("LONG_WIDE")
            cmbDimensione.Items.Add("  1 BIT  ")
            cmbDimensione.Items.Add("1 BIT ON ")
            cmbDimensione.Text = ElemHTML.Dimensione
            ' Must run after Dimensione is set, because LONG_WIDE overrides the index chosen just
            ' above.
            GestioneAbilScrittura()

            txtTestoHTML.Text = ElemHTML.Testo
            ElemHTML = Nothing
        End If

        lblInfoVar.Visible = FlgVarHTML
    End Sub

    ''' <summary>
    ''' Reverses CaricaVariabile. A one-digit number is padded, so area DATA with "7" is stored as
    ''' "DATA" + Separatore + "07".
    ''' </summary>
    Private Sub SalvaVariabile()
        Dim Elemento As StrutturaVarDebug
        Dim ElemHTML As StrutturaTabelleHTML

        If FlgVarHTML = False Then
            Elemento = ElencoDebug(IdWrite)
            If txtIndirizzoVar.Text.Length < 2 Then txtIndirizzoVar.Text = txtIndirizzoVar.Text.PadLeft(2, "0"c)
            Elemento.Indirizzo = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text
            Elemento.Tipo = cmbTipoVar.Text
            Elemento.Dimensione = cmbDimensione.Text
            Elemento = Nothing
        Else
            ElemHTML = ElencoTabelleHTML(Id_TabHtml)(IdWrite)
            If txtIndirizzoVar.Text.Length < 2 Then txtIndirizzoVar.Text = txtIndirizzoVar.Text.PadLeft(2, "0"c)
            ElemHTML.Indirizzo = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text
            ' Index 0 stores False and any other index stores True.
            ElemHTML.ENA_Write = (If(cmbTipoVar.SelectedIndex = 0, 0, 1)) <> 0
            ElemHTML.Dimensione = cmbDimensione.Text
            ElemHTML.Testo = txtTestoHTML.Text
            ElemHTML = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Changing the area resets the number to "00" and shows the symbol and comment of operand area
    ''' + Separatore + "00" when it exists.
    ''' </summary>
    Private Sub cmbIndirizzoVar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIndirizzoVar.SelectedIndexChanged
        FlgChangeInd = True
        txtIndirizzoVar.Text = "00"
        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text) Then
            txtSimbolico.Text = ElencoOperandi(IdOperandi.Item(cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text)).Simbolico
        End If
        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text) Then
            txtCommento.Text = ElencoOperandi(IdOperandi.Item(cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text)).Commento
        End If
        ShowLabelVarExt()
        FlgChangeInd = False
    End Sub

    ''' <summary>
    ''' Looks up the number exactly as typed, so "5" does not match a stored "05" until LostFocus
    ''' pads it. Symbol and comment are cleared first so a miss leaves them empty.
    ''' </summary>
    Private Sub txtIndirizzoVar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzoVar.TextChanged
        If FlgChangeSim = True Then Exit Sub
        FlgChangeInd = True
        txtSimbolico.Text = String.Empty
        txtCommento.Text = String.Empty
        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text) Then
            txtSimbolico.Text = ElencoOperandi(IdOperandi.Item(cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text)).Simbolico
            txtCommento.Text = ElencoOperandi(IdOperandi.Item(cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text)).Commento
        End If
        ShowLabelVarExt()
        FlgChangeInd = False
    End Sub

    ''' <summary>
    ''' The label shows only outside HTML mode, for an interpreted ladder and area DATA, with the
    ''' first VariabiliEsterne entry whose DataDest equals the typed number text.
    ''' </summary>
    Private Sub ShowLabelVarExt()
        lblVarExt.Visible = False
        If FlgVarHTML Then Exit Sub
        If Terminale.LadderInterpretato Then
            For i As Integer = 0 To VariabiliEsterne.Count - 1
                If cmbIndirizzoVar.Text = "DATA" And VariabiliEsterne(i).DataDest = txtIndirizzoVar.Text Then
                    lblVarExt.Visible = True
                    lblVarExt.Text = ResourcesLang(497) & " : " & VariabiliEsterne(i).Nome
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Typing a symbol clears the address and comment. The uppercased text is matched against
    ''' IdSimbolico values, and the match position in Values is used as the ElencoOperandi index, so
    ''' that order must line up with ElencoOperandi.
    ''' </summary>
    Private Sub txtSimbolico_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSimbolico.TextChanged
        If FlgChangeInd = True Then Exit Sub
        FlgChangeSim = True
        txtIndirizzoVar.Text = String.Empty
        txtCommento.Text = String.Empty
        If (txtSimbolico.Text <> String.Empty) Then
            If IdSimbolico.ContainsValue(txtSimbolico.Text.ToUpper) Then
                Dim riga As Integer = Array.IndexOf(IdSimbolico.Values.ToArray, txtSimbolico.Text.ToUpper)
                Dim TipoVar As String = ElencoOperandi(riga).Indirizzo.Substring(0, ElencoOperandi(riga).Indirizzo.IndexOf(Separatore))

                ' Only DATA, TIMER and COUNTER operands can be chosen by symbol. Any other area
                ' only warns and leaves the address empty.
                If (TipoVar <> "DATA" And TipoVar <> "TIMER" And TipoVar <> "COUNTER") Then
                    MessageBox.Show(ResourcesLang(769) & vbCrLf & "DATA, TIMER, COUNTER!", ResourcesLang(273), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    cmbIndirizzoVar.Text = TipoVar
                    txtIndirizzoVar.Text = ElencoOperandi(riga).Indirizzo.Substring(ElencoOperandi(riga).Indirizzo.IndexOf(Separatore) + 1)
                    txtSimbolico.Text = ElencoOperandi(riga).Simbolico
                    txtCommento.Text = ElencoOperandi(riga).Commento
                End If
            End If
        End If
        FlgChangeSim = False
    End Sub

    Private Sub btnSfogliaData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfogliaData.Click
        ' The dialog gets its input through the globals ObjElenco, IdElenco and Sel_Elenco, and
        ' returns FlgOK, Sel_Elenco and Simb_Elenco.
        ObjElenco = -1
        IdElenco = cmbIndirizzoVar.Text
        frmElenco.SelezionaTipoDati(False)
        Sel_Elenco = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text.ToUpper
        frmElenco.Text = ResourcesLang(674)
        frmElenco.ShowDialog()
        ' A pick is applied only on OK and only if it is a known operand. Just the part after the
        ' separator is taken, and the area combo is left as it was.
        If FlgOK = True And IdOperandi.ContainsKey(Sel_Elenco) Then
            txtIndirizzoVar.Text = Sel_Elenco.Substring(Sel_Elenco.IndexOf(Separatore) + 1)
            txtSimbolico.Text = Simb_Elenco
            txtCommento.Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Commento
        End If
    End Sub

    ''' <summary>
    ''' F4 rename. It is refused for unknown operands or when Terminale.Flg_Block_Simb is set. The
    ''' answer comes back through the global Risposta and is cut to 12 characters even if longer
    ''' text arrives.
    ''' </summary>
    Private Sub btnScriviSimb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScriviSimb.Click
        Dim IndirizzoElem As String = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text
        Dim NuovoTesto As String

        If IdOperandi.ContainsKey(IndirizzoElem.ToUpper) = False Or IndirizzoElem = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Terminale.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ImgBackRichiesta = 8
        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & IndirizzoElem & " ] "
        frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi(IndirizzoElem.ToUpper)).Simbolico
        frmRichiesta.txtRisposta.MaxLength = 12
        frmRichiesta.ShowDialog()
        NuovoTesto = Risposta
        If NuovoTesto.Length > 12 Then NuovoTesto = NuovoTesto.Substring(0, 12)

        ' A name rejected by CheckSimbolico only warns and changes nothing.
        If CheckSimbolico(NuovoTesto, IndirizzoElem.ToUpper) = False Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            NuovoTesto = String.Empty
        Else
            ' Undo snapshots around the change. IdSimbolico stores the uppercase form that
            ' txtSimbolico_TextChanged matches against.
            SalvaUndo(3, True)
            ElencoOperandi(IdOperandi(IndirizzoElem.ToUpper)).Simbolico = NuovoTesto
            IdSimbolico(IdOperandi(IndirizzoElem.ToUpper)) = NuovoTesto.ToUpper
            SalvaUndo(3, False)
            txtSimbolico.Text = NuovoTesto
            ' Makes both OK and Cancel call AggiornaSimbolici.
            FlgChangeSimb = True
        End If
    End Sub

    ''' <summary>
    ''' F5 writes the comment to the operand table as soon as Yes is chosen, with undo snapshots,
    ''' whether the dialog later closes with OK or Cancel.
    ''' </summary>
    Private Sub btnSalvaComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaComm.Click
        Dim IndirizzoElem As String = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text

        If IdOperandi.ContainsKey(IndirizzoElem.ToUpper) = False Or IndirizzoElem = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(ResourcesLang(757) & " " & IndirizzoElem.ToUpper & " ?" & vbCrLf & "[" & txtCommento.Text & "]", ResourcesLang(670) _
                          , MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            SalvaUndo(3, True)
            ElencoOperandi(IdOperandi(IndirizzoElem.ToUpper)).Commento = txtCommento.Text
            SalvaUndo(3, False)
        End If
    End Sub

    ''' <summary>
    ''' On leaving the address box one digit is padded, so "7" becomes "07". Empty or longer text is
    ''' left as it is.
    ''' </summary>
    Private Sub CheckDataWrEnable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzoVar.LostFocus
        Dim txtEndBox As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        If txtEndBox.Text.Length = 1 Then
            txtEndBox.Text = "0" & txtEndBox.Text
        End If
    End Sub

#Region " Aggiunge Eventi ai TextBox "

    ''' <summary>
    ''' DirectCast throws InvalidCastException if Ctrl is not a KryptonTextBox.
    ''' </summary>
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        Dim TxtBox As KryptonTextBox = DirectCast(Ctrl, KryptonTextBox)
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ktxt As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        ' Selecting everything on focus or click lets a new number replace the old one.
        If ktxt IsNot Nothing Then ktxt.SelectAll()
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim TxtBox As KryptonTextBox = DirectCast(sender, KryptonTextBox)
        ' Ctrl+C and Ctrl+V pass, and every other Ctrl or Alt combination is swallowed.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub
        If e.Alt Or e.Control Then
            e.SuppressKeyPress = True
            Exit Sub
        End If
        ' Ctrl non premuto, verifica il tasto premuto
        ' Tasto premuto numerico ?
        If (((e.KeyCode >= Keys.D0) AndAlso (e.KeyCode <= Keys.D9)) OrElse ((e.KeyCode >= Keys.NumPad0) AndAlso (e.KeyCode <= Keys.NumPad9))) OrElse (e.KeyCode = Keys.Back) OrElse (e.KeyCode = Keys.Delete) OrElse (e.KeyCode = Keys.Home) OrElse (e.KeyCode = Keys.End) OrElse (e.KeyCode = Keys.Insert) OrElse (e.KeyCode = Keys.Left) OrElse (e.KeyCode = Keys.Right) Then
            Exit Sub
        Else
            ' Altrimenti impedisci pressione tasto
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Clamps the typed number to the highest index of the selected area. OLD_Text is captured
    ''' before any rewrite, and the clamp lives in Finally so it also runs after an early Exit Sub
    ''' or an error.
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TxtBox As KryptonTextBox, OLD_Text As String = String.Empty
        Dim ContMassimo As Long, ContMinimo As Long, Valore As Long

        TxtBox = DirectCast(sender, KryptonTextBox)
        OLD_Text = TxtBox.Text
        If FlgLoad = True Then Exit Sub

        Try
            ' Boxes other than the address box never stay empty and become "0".
            If TxtBox.Name <> "txtIndirizzoVar" And TxtBox.Text = String.Empty Then TxtBox.Text = "0"

            ContMinimo = 0
            Select Case TxtBox.Name
                Case "txtIndirizzoVar"
                    ' Without a PLC the limit is 65535. Exit Sub inside Try still runs Finally, so
                    ' that limit is applied.
                    If Terminale.Plc = False Then ContMassimo = 65535 : Exit Sub
                    Select Case cmbIndirizzoVar.Text
                        ' With Opzioni(11) set and text "10003", the limit becomes 99999 and the
                        ' value is kept. With "10007", the limit is NumDATA - 1.
                        Case "DATA" : ContMassimo = If(Terminale.Opzioni(11) AndAlso OLD_Text <> String.Empty AndAlso Convert.ToInt64(OLD_Text) >= 10000 AndAlso Convert.ToInt64(OLD_Text) <= 10006, 99999, NumDATA - 1)
                        Case "NVDATA" : ContMassimo = NumNVDATA - 1
                        Case "TIMER", "TIM" : ContMassimo = NumTIM - 1
                        Case "COUNTER", "CNT" : ContMassimo = NumCNT - 1
                        Case "FLAG" : ContMassimo = NumFLAG - 1
                        ' With any expansion present, INP and OUT allow up to 1024 regardless of
                        ' NumINP and NumOUT.
                        Case "INP" : ContMassimo = If(Espansioni.Count = 0, NumINP - 1, 1024)
                        Case "OUT" : ContMassimo = If(Espansioni.Count = 0, NumOUT - 1, 1024)
                        Case "SYS" : ContMassimo = NumSYS - 1
                        Case "RTF" : ContMassimo = NumRTF - 1
                        Case Else : ContMassimo = 256
                    End Select
                Case Else
                    ContMassimo = 65535
            End Select

        Catch ex As Exception
            ' If working out a limit throws, the limit becomes 0, so any parsed positive value is
            ' cut to "0" in Finally.
            ContMassimo = 0 : MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Text that does not parse as a Long is left alone. A clamp rewrites the box and
            ' raises this handler again, which then stops because the value equals the limit. For
            ' example, with NumFLAG 64, "70" becomes "63".
            If Long.TryParse(OLD_Text, Valore) Then
                If Valore < ContMinimo Then TxtBox.Text = ContMinimo.ToString.PadLeft(2, "0"c)
                If Valore > ContMassimo Then TxtBox.Text = ContMassimo.ToString
            End If
        End Try
    End Sub

#End Region

    Private Sub cmbDimensione_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDimensione.SelectedIndexChanged
        ' Only HTML entries tie the write setting to the size.
        If FlgVarHTML Then GestioneAbilScrittura()
    End Sub

    ''' <summary>
    ''' LONG_WIDE forces index 0, so ENA_Write is saved as False, and locks the combo. Any other
    ''' size reloads ENA_Write from the stored entry, which drops an unsaved choice.
    ''' </summary>
    Private Sub GestioneAbilScrittura()
        If cmbDimensione.Text = "LONG_WIDE" Then
            cmbTipoVar.SelectedIndex = 0
            cmbTipoVar.Enabled = False
        Else
            cmbTipoVar.SelectedIndex = If(ElencoTabelleHTML(Id_TabHtml)(IdWrite).ENA_Write = False, 0, 1)
            cmbTipoVar.Enabled = True
        End If
    End Sub

End Class
