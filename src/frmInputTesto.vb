' Provides the dialog for entering or editing a text item, with its font, size, fore and back
' colours, special characters, an optional Cyrillic keyboard, and a live preview. On Load the font
' list is filled first, then the size list (which depends on the font), the captions and the
' special-character list, and then the fields are filled from the selected item or from the saved
' defaults. On OK the text is validated, its pixel size is computed, and the item is checked to
' fit inside the target area. It then either updates the existing item or creates a new one with
' an entry for each language, between two SalvaUndo calls. FlgTextTouch picks the target: a page
' or alarm graphic object, or a text inside the selected touch key. With Option Compare Text,
' string "=" comparisons such as Var_Dim = "NORM" ignore case.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit

Public Class frmInputTesto

    ''' <summary>
    ''' Every failed check exits before any undo state or data is touched and leaves the dialog
    ''' open; the dialog closes only after a successful save.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'INSERIMENTO / CAMBIO TESTO

        If txtTesto.Text = String.Empty Then
            MessageBox.Show(ResourcesLang(569), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The font index is passed because the set of allowed characters can depend on the chosen
        ' font.
        If Not ControllaCaratteriSpecialiStandard(txtTesto.Text, cmbFont.SelectedIndex) Then
            MessageBox.Show(ResourcesLang(1027), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'Imposta l'altezza del font in pixel
        If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
            ' In 65536-colour mode with a named font (combo index above 0), the size combo holds
            ' pixel sizes ("16".."64") and is passed whole. The width computation leaves its
            ' result in LarghezzaFont, which the fit check below reads.
            AltezzaFont = CalcolaAltezzaTesto(cmbFont.SelectedIndex, cmbDimCarattere.Text, 2)
            CalcolaLarghezzaTesto(txtTesto.Text, FontFromNameToCode(cmbFont.Text), cmbDimCarattere.Text, 2)
        Else
            ' For the other fonts, the third character of the size code scales the base height and
            ' the result is integer-halved; * binds before \, so a base of 8 with size "D13" gives
            ' 8*3=24, then 24\2=12.
            AltezzaFont = CalcolaAltezzaTesto(cmbFont.SelectedIndex, cmbDimCarattere.Text, 2) * cmbDimCarattere.Text.Substring(2, 1) \ 2
            ' Here only the second character of the size code is passed as the size.
            CalcolaLarghezzaTesto(txtTesto.Text, cmbFont.SelectedIndex, cmbDimCarattere.Text.Substring(1, 1), 2)
        End If

        Dim X, Y, MaxX, MaxY As Integer
        If Not FlgTextTouch Then

            X = Ricava_XY_Oggetto(True)
            Y = Ricava_XY_Oggetto(False)
            ' The page view (SelectView = 0) limits to the terminal's full resolution; any other
            ' view limits to the available area in grid cells times the grid pitch, e.g. 10 cells
            ' * 8 px = 80.
            MaxX = If(SelectView = 0, Terminale.XMax, Terminale.AreaDisponibile(2) * Terminale.Griglia_X)
            MaxY = If(SelectView = 0, Terminale.YMax, Terminale.AreaDisponibile(3) * Terminale.Griglia_Y)

            ' Both axes are checked, so a text at X=100 with width 60 against MaxX 128 (160 > 128)
            ' is rejected, and the message shows the numbers that failed.
            If LarghezzaFont + X > MaxX Or AltezzaFont + Y > MaxY Then
                MessageBox.Show(ResourcesLang(572) + ControlChars.CrLf + ControlChars.CrLf + "X : " + X.ToString +
                                " + Width  : " + LarghezzaFont.ToString + " >> Max X : " + MaxX.ToString + ControlChars.CrLf +
                                "Y : " + Y.ToString + " + Height : " + AltezzaFont.ToString +
                                " >> Max Y : " + MaxY.ToString, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'Salva oggetto per Undo
            SalvaUndo(enumUndoRedo.Scelta, True)

            Dim TmpOgg As StrutturaOggetto
            ' When objects are selected, only the first one is edited, and only its entry for the
            ' current language SelLang; the other languages and the position stay as they were.
            If OggettiSelezionati IsNot Nothing AndAlso OggettiSelezionati.Count > 0 Then
                'modifica testo a oggetto già creato... sovrascrive le proprietà grafiche

                TmpOgg = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))

                TmpOgg.Testo(SelLang).Testo = txtTesto.Text
                TmpOgg.Testo(SelLang).ForeColor = lblForeColor.BackColor
                TmpOgg.Testo(SelLang).BackColor = lblBackColor.BackColor
                If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                    ' Named fonts are stored as a font code from FontFromNameToCode; the fixed
                    ' fonts are stored as their combo index, which is how Load maps them back.
                    TmpOgg.Testo(SelLang).FontText = FontFromNameToCode(cmbFont.Text)
                Else
                    TmpOgg.Testo(SelLang).FontText = cmbFont.SelectedIndex
                End If
                TmpOgg.Testo(SelLang).Dim_Lang = cmbDimCarattere.Text

            Else
                'Creazione Oggetto Type Testo all'interno dell'array delle Pagine

                TmpOgg = MDIMain.AggiungiNuovoOggetto()
                ' A new object gets a fresh dictionary keyed 0 to Lingue.Count-1, so every
                ' language starts with the same text, colours, font, size and position.
                TmpOgg.Testo = New Dictionary(Of Integer, StrutturaTestoGraph)

                TmpOgg.X = X
                TmpOgg.Y = Y

                'Inserisce testo per ogni lingua previsto
                For IdL As Integer = 0 To Lingue.Count - 1

                    TmpOgg.Testo.Add(IdL, New StrutturaTestoGraph)
                    TmpOgg.Testo(IdL).Testo = txtTesto.Text
                    TmpOgg.Testo(IdL).ForeColor = lblForeColor.BackColor
                    TmpOgg.Testo(IdL).BackColor = lblBackColor.BackColor
                    If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                        TmpOgg.Testo(IdL).FontText = FontFromNameToCode(cmbFont.Text)
                    Else
                        TmpOgg.Testo(IdL).FontText = cmbFont.SelectedIndex
                    End If
                    'Imposta la posizione X e Y in funzione della lingua
                    TmpOgg.Testo(IdL).X_Lang = X
                    TmpOgg.Testo(IdL).Y_Lang = Y
                    TmpOgg.Testo(IdL).Dim_Lang = cmbDimCarattere.Text

                Next IdL

            End If

            ' Type, size and height are set in both cases; the width is then recomputed from the
            ' language-0 text, so on an edit of another language .Width still follows language 0.
            With TmpOgg
                .Tipo = enumTipoOggetto.TestoGraph
                .DimCarattere = cmbDimCarattere.Text
                .Height = AltezzaFont

                If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                    CalcolaLarghezzaTesto(.Testo(0).Testo, FontFromNameToCode(cmbFont.Text), cmbDimCarattere.Text, 2)
                Else
                    CalcolaLarghezzaTesto(.Testo(0).Testo, cmbFont.SelectedIndex, cmbDimCarattere.Text.Substring(1, 1), 2)
                End If
                .Width = LarghezzaFont
            End With

        Else
            'TESTO Mascherato

            X = Ricava_XY_TextKey(True)
            Y = Ricava_XY_TextKey(False)
            'Recupera Dimensione Area Disponibile x TextKey
            MaxX = frmMacroPulsante.PicTesto.Width / nZoom
            MaxY = frmMacroPulsante.PicTesto.Height / nZoom

            If LarghezzaFont + X > MaxX Or AltezzaFont + Y > MaxY Then
                MessageBox.Show(ResourcesLang(572) + ControlChars.CrLf + ControlChars.CrLf + "X : " + X.ToString +
                                " + Width  : " + LarghezzaFont.ToString + " >> Max X : " + MaxX.ToString + ControlChars.CrLf +
                                "Y : " + Y.ToString + " + Height : " + AltezzaFont.ToString +
                                " >> Max Y : " + MaxY.ToString, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'Salva oggetto per Undo
            SalvaUndo(enumUndoRedo.Scelta, True)

            Dim TmpOgg As StrutturaTestoKeyTouch

            ' A non-negative TextSelezionato means an existing text of the key is being edited;
            ' only its SelLang entry changes, and that entry's width takes the LarghezzaFont
            ' already computed for txtTesto.
            If TextSelezionato >= 0 Then
                TmpOgg = TastoTouchSelezionato.TextTouch(TextSelezionato)

                TmpOgg.Testo(SelLang).Testo = txtTesto.Text
                TmpOgg.Testo(SelLang).ForeColor = lblForeColor.BackColor
                TmpOgg.Testo(SelLang).BackColor = lblBackColor.BackColor
                If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                    TmpOgg.Testo(SelLang).FontText = FontFromNameToCode(cmbFont.Text)
                Else
                    TmpOgg.Testo(SelLang).FontText = cmbFont.SelectedIndex
                End If
                TmpOgg.Testo(SelLang).Dim_Lang = cmbDimCarattere.Text
                TmpOgg.Testo(SelLang).Width = LarghezzaFont

            Else
                'Creazione Testo da inserire all'interno di TastoTouch

                TastoTouchSelezionato.TextTouch.Add(New StrutturaTestoKeyTouch)

                ' The new text is appended, and both its IdText and TextSelezionato are set to its
                ' list position, so the new text becomes the selected one.
                TmpOgg = TastoTouchSelezionato.TextTouch(TastoTouchSelezionato.TextTouch.Count - 1)

                TmpOgg.IdText = TastoTouchSelezionato.TextTouch.Count - 1
                TextSelezionato = TastoTouchSelezionato.TextTouch.Count - 1

                TmpOgg.Testo = New Dictionary(Of Integer, StrutturaTestoGraph)

                TmpOgg.X = X
                TmpOgg.Y = Y

                'Inserisce testo per ogni lingua previsto
                For IdL As Integer = 0 To Lingue.Count - 1

                    TmpOgg.Testo.Add(IdL, New StrutturaTestoGraph)
                    TmpOgg.Testo(IdL).Testo = txtTesto.Text
                    TmpOgg.Testo(IdL).ForeColor = lblForeColor.BackColor
                    TmpOgg.Testo(IdL).BackColor = lblBackColor.BackColor
                    If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                        TmpOgg.Testo(IdL).FontText = FontFromNameToCode(cmbFont.Text)
                    Else
                        TmpOgg.Testo(IdL).FontText = cmbFont.SelectedIndex
                    End If
                    'Imposta la posizione X e Y in funzione della lingua
                    TmpOgg.Testo(IdL).X_Lang = X
                    TmpOgg.Testo(IdL).Y_Lang = Y
                    TmpOgg.Testo(IdL).Dim_Lang = cmbDimCarattere.Text

                    'Calcolo lunghezza Stringa per Multilingua
                    If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                        ' Each language gets its own width, computed from that language's text and
                        ' stored per entry, unlike the graphic object, which keeps a single width.
                        CalcolaLarghezzaTesto(TmpOgg.Testo(IdL).Testo, FontFromNameToCode(cmbFont.Text), cmbDimCarattere.Text, 2)
                    Else
                        CalcolaLarghezzaTesto(TmpOgg.Testo(IdL).Testo, cmbFont.SelectedIndex, cmbDimCarattere.Text.Substring(1, 1), 2)
                    End If
                    TmpOgg.Testo(IdL).Width = LarghezzaFont

                Next IdL

            End If

            ' Size code and height are kept on the touch text itself, shared by all its languages.
            With TmpOgg
                .DimCarattere = cmbDimCarattere.Text
                .Height = AltezzaFont

            End With

        End If

        'Salva oggetto per Undo
        SalvaUndo(enumUndoRedo.Scelta, False)

        Me.Close()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the special-character list. Item images follow a fixed layout: 8 button glyphs at
    ''' images 0-7, then 11 touch-panel glyphs at images 8-18 (only on CANopen colour terminals),
    ''' then codes 160-255 at images 19-114.
    ''' </summary>
    Public Sub AggiornaCaratteriSpeciali()

        lwCaratteriSpeciali.Items.Clear()
        ' The image list follows the terminal's character set, so the same image indices show
        ' standard or Cyrillic glyphs.
        lwCaratteriSpeciali.SmallImageList = If(Terminale.SetCaratteri = enumTipoTastiera.Standard, MDIMain.ImgCarStandard, MDIMain.ImgCarCirillico)
        lwCaratteriSpeciali.LargeImageList = If(Terminale.SetCaratteri = enumTipoTastiera.Standard, MDIMain.ImgCarStandard, MDIMain.ImgCarCirillico)

        'Aggiunge caratteri speciali Grafici Pulsanti
        For i As Integer = 0 To 7

            lwCaratteriSpeciali.Items.Add(i.ToString)
            lwCaratteriSpeciali.Items.Item(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = i

        Next i

        'Aggiunge caratteri speciali Grafici in Touch Panel 
        If Terminale.CanOpen And Terminale.DisplayColori Then
            For i As Integer = 0 To 10

                ' The texts of these 11 items come from IdChar_Arial_Norv entries 0-10, not from
                ' the loop counter.
                lwCaratteriSpeciali.Items.Add(IdChar_Arial_Norv(i).ToString)
                lwCaratteriSpeciali.Items.Item(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = i + 8

            Next i
        End If

        'Aggiunge caratteri standard
        For i As Integer = 0 To 95

            ' Item text is the character code itself, e.g. i = 0 adds "160" with image 19 and i =
            ' 95 adds "255" with image 114.
            lwCaratteriSpeciali.Items.Add((i + 160).ToString)
            lwCaratteriSpeciali.Items.Item(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = i + 19

        Next i

    End Sub

    Private Sub lwCaratteriSpeciali_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lwCaratteriSpeciali.MouseClick
        'Aggiunge Carattere Speciale all'interno della Casella Testo
        For Each OggSel As ListViewItem In lwCaratteriSpeciali.SelectedItems

            ' The code inserted is the item's list position plus the offset returned by
            ' TrovaIdCarattere for that position.
            AggiungiCarSpecialeTabella(TrovaIdCarattere(OggSel.Index) + OggSel.Index)
        Next
    End Sub

    Private Sub AggiungiCarSpecialeTabella(ByVal IdChar As Integer)

        'Inserisce Caratter Speciale nel Controllo Testo
        Dim Pos As Integer = txtTesto.SelectionStart
        ' Inserts at the caret rather than appending; CByte throws OverflowException for codes
        ' outside 0-255, and setting Text also raises TextChanged.
        txtTesto.Text = txtTesto.Text.Insert(txtTesto.SelectionStart, Chr(CByte(IdChar)).ToString)

        'Disegna Anteprima
        AggiornaAnteprima()

        'Ripristina Focus...
        txtTesto.SelectionStart = Pos + 1

    End Sub

    Private Sub TxtTesto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTesto.TextChanged
        AggiornaAnteprima()
    End Sub

    Private Sub frmInputTesto_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs on every activation, so coming back from the Cyrillic table or the colour picker
        ' selects the whole text again.
        txtTesto.Focus()
        txtTesto.SelectAll()

    End Sub

    Private Sub frmInputTesto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = SceltaIconaForm()
        GroupBoxGrafica.Visible = Terminale.DisplayColori
        ' The keyboard choice is shown only for terminals whose character set is not Standard.
        GroupBoxTastiera.Visible = If(Terminale.SetCaratteri = enumTipoTastiera.Standard, False, True)

        If Terminale.SetCaratteri = enumTipoTastiera.Cirillico Then
            ' Setting Checked here raises rbTastieraStandard_CheckedChanged, which saves the
            ' keyboard setting again during Load.
            rbTastieraStandard.Checked = If(My.Settings.Tastiera = False, True, False)
            rbTastieraCirillico.Checked = If(My.Settings.Tastiera = enumTipoTastiera.Cirillico, True, False)
        Else
            rbTastieraStandard.Checked = True
            rbTastieraCirillico.Checked = False
        End If

        cmbFont.Items.Clear()
        If NumColors = 65536 Then
            'Aggiunge Font in base al Tipo di Terminale e nella sequenza prevista
            For i As Integer = 0 To ElencoFont.Count - 1
                ' Entry 0 of ElencoFont is always listed, so combo index 0 is the default font and
                ' indices above 0 are named fonts present in the terminal's SetFonts.
                If i = 0 OrElse Terminale.SetFonts.Contains(ElencoFont(i)) Then cmbFont.Items.Add(ElencoFont(i))
            Next i

        Else
            'Nuova gestione tabelle con elenco Font. Gestistione MAX 4 Font x Terminali non a Colori 16 Caratteri

            cmbFont.Items.Add("Standard")
            cmbFont.Items.Add("Arial")
            cmbFont.Items.Add("Arial Bold")
            cmbFont.Items.Add("Comic Sans")
            cmbFont.Items.Add("Comic Sans Bold")
            cmbFont.Items.Add("Ocra")
            cmbFont.Items.Add("Ocra Bold")
            cmbFont.Items.Add("Wes")
            cmbFont.Items.Add("Impact")

        End If

        ' Sizes must be built after the font list, because the size list depends on the selected
        ' font.
        AggiornaDimensioniCaratteri()
        AggiornaTesti()
        AggiornaCaratteriSpeciali()

        If Not FlgTextTouch Then
            'NORMAL
            If OggettiSelezionati IsNot Nothing AndAlso OggettiSelezionati.Count > 0 Then
                'Inizializza dati grafici in caso di modifica

                Dim OggGraph As StrutturaOggetto = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
                With OggGraph
                    txtTesto.Text = .Testo(SelLang).Testo
                    If NumColors = 65536 AndAlso .Testo(SelLang).FontText > 0 Then
                        ' The font is set before the size; changing it raises
                        ' SelectedIndexChanged, which rebuilds the size list, so the size selected
                        ' next must exist in the new list.
                        cmbFont.Text = FontFromCodeToName(.Testo(SelLang).FontText)
                    Else
                        cmbFont.SelectedIndex = .Testo(SelLang).FontText
                    End If
                    ' A size code starting with "D" does not exist in the pixel-size list of a
                    ' named font, so "32" is selected in its place.
                    If NumColors = 65536 AndAlso .Testo(SelLang).FontText > 0 AndAlso .DimCarattere.StartsWith("D") Then
                        cmbDimCarattere.SelectedItem = "32"
                    Else
                        cmbDimCarattere.SelectedItem = .DimCarattere
                    End If
                    lblForeColor.BackColor = .Testo(SelLang).ForeColor
                    lblBackColor.BackColor = .Testo(SelLang).BackColor
                End With
            Else
                'Standard...
                txtTesto.Text = String.Empty
                cmbFont.SelectedIndex = 0
                cmbDimCarattere.SelectedIndex = 0

                If Not Terminale.DisplayColori Then
                    lblForeColor.BackColor = My.Settings.ForeColor_BW
                    lblBackColor.BackColor = My.Settings.BackColor_BW
                Else
                    lblForeColor.BackColor = My.Settings.ForeColor_COLOR
                    lblBackColor.BackColor = My.Settings.BackColor_COLOR
                End If

            End If

        Else
            'TextTouch
            If TextSelezionato >= 0 Then
                'Inizializza dati grafici in caso di modifica

                Dim TextTouchSel As StrutturaTestoKeyTouch = TastoTouchSelezionato.TextTouch(TextSelezionato)
                With TextTouchSel
                    txtTesto.Text = .Testo(SelLang).Testo
                    If NumColors = 65536 AndAlso .Testo(SelLang).FontText > 0 Then
                        cmbFont.Text = FontFromCodeToName(.Testo(SelLang).FontText)
                    Else
                        cmbFont.SelectedIndex = .Testo(SelLang).FontText
                    End If
                    If NumColors = 65536 AndAlso .Testo(SelLang).FontText > 0 AndAlso .DimCarattere.StartsWith("D") Then
                        cmbDimCarattere.SelectedItem = "32"
                    Else
                        cmbDimCarattere.SelectedItem = .DimCarattere
                    End If
                    lblForeColor.BackColor = .Testo(SelLang).ForeColor
                    lblBackColor.BackColor = .Testo(SelLang).BackColor
                End With
            Else
                'Standard...
                txtTesto.Text = String.Empty
                cmbFont.SelectedIndex = 0
                cmbDimCarattere.SelectedIndex = 0

                If Not Terminale.DisplayColori Then
                    lblForeColor.BackColor = My.Settings.ForeColor_BW
                    lblBackColor.BackColor = My.Settings.BackColor_BW
                Else
                    lblForeColor.BackColor = My.Settings.ForeColor_COLOR
                    lblBackColor.BackColor = My.Settings.BackColor_COLOR
                End If
            End If
        End If

        txtTesto.Focus()
        txtTesto.SelectAll()

        ' Drawn once at the end so that the preview matches all the values just loaded.
        AggiornaAnteprima()

    End Sub

    Private Sub AggiornaTesti()
        'Aggiorna testi risorse multilingua

        Me.Text = ResourcesLang(566)
        lblTitolo.Text = ResourcesLang(565)
        lblTesto.Text = ResourcesLang(116) + " : "
        lblAnteprima.Text = "<< " + ResourcesLang(449)
        lblDimCarattere.Text = ResourcesLang(567) + " : "
        lblColore.Text = ResourcesLang(563) + " : "
        lblSfondo.Text = ResourcesLang(564) + " : "
        GroupBoxCaratteriSpeciali.Text = ResourcesLang(478)
        btnAnnulla.Text = ResourcesLang(10)
        GroupBoxGrafica.Text = ResourcesLang(568)
        GroupBoxTastiera.Text = ResourcesLang(77)
        rbTastieraStandard.Text = ResourcesLang(77) + " : " + ResourcesLang(80) + " [F1]"
        rbTastieraCirillico.Text = ResourcesLang(77) + " : " + ResourcesLang(81) + " [F2]"
        ToolTipHelp.SetToolTip(btnTastCirillico, ResourcesLang(1101) + " [F7]")

    End Sub

    Private Sub AggiornaAnteprima()

        'Aggiorna Anteprima
        If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
            ' If() turns a Nothing text into an empty string. Named fonts preview with their code
            ' and pixel size.
            DisegnaAnteprima(If(txtTesto.Text, String.Empty), picAnteprima, picAnteprima.BackColor, FontFromNameToCode(cmbFont.Text), cmbDimCarattere.Text)
        Else
            ' All other fonts preview with font 0 and size "0", whatever is selected.
            DisegnaAnteprima(If(txtTesto.Text, String.Empty), picAnteprima, picAnteprima.BackColor, 0, "0")
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the size list for the current font and terminal, keeping the previous size when it
    ''' is still offered.
    ''' </summary>
    Private Sub AggiornaDimensioniCaratteri()

        Dim DimCar As String = cmbDimCarattere.Text

        cmbDimCarattere.Items.Clear()
        If Terminale.Var_Dim = "NORM" Then
            ' A terminal whose Var_Dim is "NORM" offers the single size "D11".
            cmbDimCarattere.Items.Add("D11")
        Else
            If NumColors = 65536 Then
                ' A named font in 65536-colour mode hides the size hint and disables special
                ' characters and the Cyrillic keyboard, and forces the standard keyboard.
                lblInfoDim.Visible = If(cmbFont.SelectedIndex > 0, False, True)
                btnTastCirillico.Enabled = If(cmbFont.SelectedIndex > 0, False, True)
                lwCaratteriSpeciali.Enabled = If(cmbFont.SelectedIndex > 0, False, True)
                rbTastieraCirillico.Enabled = If(cmbFont.SelectedIndex > 0, False, True)

                If cmbFont.SelectedIndex > 0 Then rbTastieraStandard.Checked = True
            End If

            If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                'Add Sconosciuto 
                cmbDimCarattere.Items.Add("16")
                cmbDimCarattere.Items.Add("24")
                cmbDimCarattere.Items.Add("32")
                cmbDimCarattere.Items.Add("48")
                cmbDimCarattere.Items.Add("64")

            Else
                'Aggiunge Font in base al Tipo di Terminale
                Dim Vir As Integer = 0
                Dim Pos As Integer = 0

                Do
                    ' Var_Dim is a comma-separated list, and only entries followed by a comma are
                    ' added: for "D11,D12," the loop adds "D11" (Pos 0 to 3), then "D12" (Pos 4 to
                    ' 7), and stops when IndexOf returns -1.
                    Vir = Terminale.Var_Dim.IndexOf(",", Pos)
                    If Vir > 0 Then
                        'Carica font solo se Terminali B/N o Caratteri < 16 colori,
                        'oppure sia a Colori >= 16 Caratteri che Font Standard
                        If Not (Terminale.DisplayColori And cmbFont.SelectedIndex > 0 And Terminale.Var_Dim.Substring(Pos, Vir - Pos).Contains("1")) Then
                            cmbDimCarattere.Items.Add(Terminale.Var_Dim.Substring(Pos, Vir - Pos))
                        End If
                        Pos = Vir + 1
                    End If
                Loop While Vir > 0

            End If

        End If

        ' Keeps the earlier size if it is still present; otherwise falls back to the first entry,
        ' e.g. "24" missing after a font change selects index 0.
        cmbDimCarattere.SelectedIndex = If(cmbDimCarattere.Items.IndexOf(DimCar) < 0, 0, cmbDimCarattere.Items.IndexOf(DimCar))

    End Sub

    Private Sub lblForeColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblForeColor.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' FlgOK is cleared first, so the colour is applied only if the picker sets it again
            ' during this click; an earlier confirmation cannot carry over.
            FlgOK = False

            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblForeColor.BackColor)

            Else
                ColorSelect = lblForeColor.BackColor
                ' The older picker reads its starting colour from ColorSelect and returns its
                ' choice through ColorSelect and FlgOK.
                frmSceltaColore.ShowDialog()

            End If

            If FlgOK Then lblForeColor.BackColor = ColorSelect

        End If

    End Sub

    Private Sub lblBackColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBackColor.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same flow as the foreground colour, applied to the background label.
            FlgOK = False

            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblBackColor.BackColor)

            Else
                ColorSelect = lblBackColor.BackColor
                frmSceltaColore.ShowDialog()

            End If

            If FlgOK Then lblBackColor.BackColor = ColorSelect

        End If

    End Sub

    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFont.SelectedIndexChanged

        AggiornaDimensioniCaratteri()

    End Sub

    Private Sub cmbDimCarattere_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDimCarattere.SelectedIndexChanged
        AggiornaAnteprima()

    End Sub

    Private Sub frmInputTesto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Alt combinations are left to the main window's menu shortcuts.
        If e.Alt Then
            'Gestione ShortKey provenienti da Menu MDI MAIN

        Else

            'Flag cirillico
            If Terminale.SetCaratteri = enumTipoTastiera.Cirillico Then

                ' F1 and F2 switch the keyboard and F7 opens the Cyrillic table, only when the
                ' terminal uses the Cyrillic set; KeyDown reaches the form while a child control
                ' has focus only if KeyPreview is enabled.
                Select Case e.KeyCode

                    Case Keys.F1
                        rbTastieraStandard.Checked = True
                    Case Keys.F2
                        rbTastieraCirillico.Checked = True
                    Case Keys.F7
                        btnTastCirillico_Click(sender, e)
                End Select

            End If

        End If

    End Sub

    Private Sub txtTesto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTesto.KeyPress

        If rbTastieraCirillico.Checked Then
            'Transcodifica carattere scritto in Tabella Standard in valori cirillici (il corrispettivo)
            Dim IdChar As Integer = Converti_Cirillico(Asc(e.KeyChar))
            e.KeyChar = Chr(IdChar)

        End If

    End Sub

    Private Sub rbTastieraStandard_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTastieraStandard.CheckedChanged

        'Imposta tastiera attiva in caso Cirillico
        If rbTastieraStandard.Checked Then My.Settings.Tastiera = enumTipoTastiera.Standard
        If rbTastieraCirillico.Checked Then My.Settings.Tastiera = enumTipoTastiera.Cirillico
        My.Settings.Save()

        'Aggiorna Display Status Strip Main (Tastiera ..)
        AggiornaStatusStripMain()

    End Sub

    Private Sub btnTastCirillico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTastCirillico.Click
        'Visualizza Tastiera Virtuale Cirillico
        frmTabellaCirillico.Show()

    End Sub
End Class
