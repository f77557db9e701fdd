Option Compare Text

' Loading and saving of the drop-down menu object (type 22, one per page): up to 6 titles, each
' with up to 8 entries kept in KeyTouch (title n, row r at (n-1)*8 + r-1), as in frmMenuGraph.
Partial Public Class frmMenuTendina

    ' The object being edited (Nothing when placing a new one); SelObj is the working copy.
    Private Oggetto As StrutturaOggetto

    Private Sub frmMenuTendina_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        ' FlgOnLoad stays True while every control is filled. It is cleared just before
        ' CaricaMacro, which is the last step.
        FlgOnLoad = True
        ' The keyboard group appears only when SetCaratteri is 1, and the Cyrillic choice can be
        ' checked only in that case.
        GroupBoxTastiera.Visible = (Terminale.SetCaratteri = 1)
        rbTastieraCirillico.Checked = (Terminale.SetCaratteri = 1 AndAlso My.Settings.Tastiera = 1)
        rbTastieraStandard.Checked = Not rbTastieraCirillico.Checked
        GroupBoxGrafica.Visible = Terminale.DisplayColori

        ' The lists are cleared first, so loading the same form instance again does not add
        ' duplicate items.
        cmbMacroP.Items.Clear() : cmbIndPLCP.Items.Clear() : cmbPortaCOMP.Items.Clear() : cmbComMacPrintP.Items.Clear() : cmbDimCarattere.Items.Clear()
        For Each M As String In ElencoMacro
            If M.Contains("=") Then cmbMacroP.Items.Add(M.Substring(0, M.IndexOf("=")))
        Next
        For n As Integer = 0 To 31
            cmbIndPLCP.Items.Add(n.ToString)
        Next
        ' A PLC terminal offers only "INTERNAL" as the port. The print-port list is always filled
        ' from the serial ports.
        cmbPortaCOMP.Items.AddRange(If(Terminale.Plc, {"INTERNAL"}, RiempiCombo(Terminale.Seriali)))
        cmbComMacPrintP.Items.AddRange(RiempiCombo(Terminale.Seriali))
        ' Var_Dim lists the character sizes of the terminal, comma-terminated ("D11,D12,D22,").
        For Each D As String In Terminale.Var_Dim.Split(","c)
            ' The trailing comma leaves an empty last piece after Split, and the length filter
            ' drops it together with any fragment shorter than 3 characters.
            If D.Length >= 3 Then cmbDimCarattere.Items.Add(D)
        Next
        ' The fallback item makes the later SelectedIndex = 0 valid even when Var_Dim lists
        ' nothing.
        If cmbDimCarattere.Items.Count = 0 Then cmbDimCarattere.Items.Add("D11")

        Oggetto = Nothing
        ' An existing menu is edited only when exactly one object is selected in view 0 and that
        ' object has Tipo 22.
        If OggettiSelezionati IsNot Nothing AndAlso OggettiSelezionati.Length = 1 AndAlso SelectView = 0 Then
            Oggetto = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
            If Oggetto.Tipo <> 22 Then Oggetto = Nothing
        End If
        SelObj = New StrutturaOggetto
        ' The working copy always holds 48 entries, 6 titles times 8 rows. Positions past the
        ' object's own count, or every position for a new menu, get blank entries.
        For n As Integer = 0 To 47
            SelObj.KeyTouch.Add(CopiaVoce(If(Oggetto IsNot Nothing AndAlso n < Oggetto.KeyTouch.Count, Oggetto.KeyTouch(n), New StrutturaPulsanteTouch)))
        Next

        Dim Titoli() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtTitolo1, txtTitolo2, txtTitolo3, txtTitolo4, txtTitolo5, txtTitolo6}
        Dim NumSotto() As ComponentFactory.Krypton.Toolkit.KryptonComboBox = {cmbNumSotto1, cmbNumSotto2, cmbNumSotto3, cmbNumSotto4, cmbNumSotto5, cmbNumSotto6}
        For j As Integer = 0 To 5
            Dim Voce As StrutturaItemMenuTendina = If(Oggetto IsNot Nothing AndAlso j < Oggetto.ItemMenuTendina.Count, Oggetto.ItemMenuTendina(j), Nothing)
            ' A title beyond the stored items, or one with no text for SelLang, shows empty. The
            ' submenu count is clamped to 0..7, so a stored 9 selects index 7.
            Titoli(j).Text = If(Voce IsNot Nothing AndAlso Voce.TextMenu.ContainsKey(SelLang), Voce.TextMenu(SelLang), String.Empty)
            NumSotto(j).SelectedIndex = If(Voce IsNot Nothing, Math.Min(Math.Max(Voce.NumSottomenu, 0), 7), 0)
        Next
        If Oggetto IsNot Nothing Then
            ' An out-of-range font index falls back to the last font. An unknown DimCarattere
            ' gives IndexOf -1, which Math.Max turns into the first size.
            cmbFont.SelectedIndex = Math.Min(Oggetto.FontText, cmbFont.Items.Count - 1)
            cmbDimCarattere.SelectedIndex = Math.Max(cmbDimCarattere.Items.IndexOf(Oggetto.DimCarattere), 0)
            lblForeColor.BackColor = Oggetto.ForeColor : lblBackColor.BackColor = Oggetto.BackColor
            ' The combo index is the title count minus 1, with the count clamped to 1..6. An
            ' object with no titles therefore shows one.
            cmbNumElementi.SelectedIndex = Math.Min(Math.Max(Oggetto.ItemMenuTendina.Count, 1), 6) - 1
        Else
            cmbFont.SelectedIndex = 0 : cmbDimCarattere.SelectedIndex = 0
            lblForeColor.BackColor = If(Terminale.DisplayColori, My.Settings.ForeColor_COLOR, Color.Black)
            lblBackColor.BackColor = If(Terminale.DisplayColori, My.Settings.BackColor_COLOR, Color.White)
            cmbNumElementi.SelectedIndex = 0
        End If

        ' Title 1 and row 1 start selected, which matches SelRiga 0.
        rbTitolo1.Checked = True : rbRiga1.Checked = True
        SelRiga = 0
        AggiornaNumeroElementi()
        AggiornaNumeroSottomenu()
        FlgOnLoad = False
        CaricaMacro(SelRiga)
    End Sub

    ''' <summary>Copy of a menu entry, with a text for every language, so Annulla leaves the object untouched.</summary>
    Private Function CopiaVoce(ByVal T As StrutturaPulsanteTouch) As StrutturaPulsanteTouch
        ' Only these fields, slots 0 and 1 of each per-key array and the menu texts are copied.
        ' Any other field of the copy keeps its default.
        Dim C As New StrutturaPulsanteTouch With {.IdKey = T.IdKey, .Nome = T.Nome, .StatoLed = T.StatoLed, .Trasparente = T.Trasparente}
        For k As Integer = 0 To 1
            C.Macro(k) = T.Macro(k) : C.PaginaDATA(k) = T.PaginaDATA(k) : C.ValoreBit(k) = T.ValoreBit(k) : C.IndPLC(k) = T.IndPLC(k) : C.PortaCOM(k) = T.PortaCOM(k)
        Next
        For L As Integer = 0 To Lingue.Count - 1
            ' Every language index from 0 to Lingue.Count - 1 gets a key, with an empty text when
            ' the source has none, so later lookups by language index find a key.
            C.TextMenu.Add(L, If(T.TextMenu.ContainsKey(L), T.TextMenu(L), String.Empty))
        Next
        Return C
    End Function

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        FlgOK = False
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' The row on screen is stored with SalvaMacro before the undo snapshot and before anything
        ' is copied into Oggetto.
        SalvaMacro(SelRiga, False)
        SalvaUndo(enumUndoRedo.Scelta, True)
        If Oggetto Is Nothing Then
            Oggetto = MDIMain.AggiungiNuovoOggetto()
            Oggetto.Tipo = 22
            Oggetto.Modo = "DRAW"
            Oggetto.X = 0
            Oggetto.Y = StartPoint.Y
        End If
        ' Colours, font and size are written for both new and existing objects.
        Oggetto.ForeColor = lblForeColor.BackColor
        Oggetto.BackColor = lblBackColor.BackColor
        Oggetto.BoxColor = lblForeColor.BackColor
        Oggetto.FontText = Math.Max(cmbFont.SelectedIndex, 0)
        Oggetto.DimCarattere = cmbDimCarattere.Text
        Dim Vecchi As List(Of StrutturaItemMenuTendina) = Oggetto.ItemMenuTendina
        Oggetto.ItemMenuTendina = New List(Of StrutturaItemMenuTendina)
        ' The loop bound is inclusive, so SelectedIndex 2 writes three titles.
        For j As Integer = 0 To cmbNumElementi.SelectedIndex
            TrovaValoriSottomenu(j)
            ' NumRef and TxtTitolo are read right after TrovaValoriSottomenu(j) for the same j.
            Dim Voce As New StrutturaItemMenuTendina With {.NumSottomenu = NumRef}
            ' The other languages keep their titles; a new title starts with the same text in all.
            For L As Integer = 0 To Lingue.Count - 1
                ' With SelLang 1 and an old title 0 whose language 0 text is "File", language 0
                ' keeps "File" and language 1 takes TxtTitolo.
                Voce.TextMenu.Add(L, If(L <> SelLang AndAlso j < Vecchi.Count AndAlso Vecchi(j).TextMenu.ContainsKey(L), Vecchi(j).TextMenu(L), TxtTitolo))
            Next
            Oggetto.ItemMenuTendina.Add(Voce)
        Next
        ' All 48 working entries are stored, including those under unused titles or rows.
        Oggetto.KeyTouch = SelObj.KeyTouch
        ' Height and placement follow the same formula as the graphic menu bar, for example 8 * 2
        ' \ 2 + 4 = 12 for "D12".
        Oggetto.Height = CalcolaAltezzaTesto(Oggetto.FontText, Oggetto.DimCarattere, 2) * CInt(Val(Mid(Oggetto.DimCarattere, 3, 1))) \ 2 + 4
        Oggetto.Width = Terminale.XMax - Oggetto.X
        If Oggetto.Y + Oggetto.Height > Terminale.YMax Then Oggetto.Y = Math.Max(Terminale.YMax - Oggetto.Height, 0)
        SalvaUndo(enumUndoRedo.Scelta, False)
        FlgOK = True
        Me.Close()
    End Sub

    Private Sub lblColore_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblForeColor.MouseClick, lblBackColor.MouseClick
        Dim Lbl As Label = CType(sender, Label)
        ' FlgOK is reset first, so the label colour changes only if FlgOK is True after the
        ' chooser closes. ColorSelect carries the colour into the dialog and back.
        FlgOK = False
        If NumColors = 65536 Then
            ColorSelect = Scelta65536Colori(Lbl.BackColor)
        Else
            ColorSelect = Lbl.BackColor
            frmSceltaColore.ShowDialog()
        End If
        If FlgOK Then Lbl.BackColor = ColorSelect
        ' The preview is redrawn whether or not the colour changed.
        txtTesto_TextChanged(sender, e)
    End Sub

    Private Sub txtTesto_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTesto.TextChanged, cmbFont.SelectedIndexChanged, cmbDimCarattere.SelectedIndexChanged
        ' Only the background colour is passed to the preview. A font combo with no selection (-1)
        ' is treated as font 0.
        DisegnaAnteprima(txtTesto.Text, picAnteprima, lblBackColor.BackColor, Math.Max(cmbFont.SelectedIndex, 0), cmbDimCarattere.Text)
    End Sub

End Class
