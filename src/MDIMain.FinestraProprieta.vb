' Shows and edits the properties of the selected item, either a variable on a text page or an
' object on a graphic page or alarm view. For text pages, AggiornaFinestraProprietaText fills the
' labels and the row/column combos, and CambioPosizioneVariabile moves the variable when those
' combos change. For graphics, AggiornaElencoOggettiGrafici renumbers the objects and rebuilds two
' selection combos, then calls AggiornaFinestraProprietaGrafica to fill the panel for
' OggettiSelezionati(0). The selection handlers and the color-label clicks work on the same
' object: SelectView 0 picks PaginaGraph(IdPag), and any other value picks AllarmeGraph(IdAlr).
' FlgOnLoad and FlgChangeValue make handlers ignore changes the code makes itself, and every edit
' sits between SalvaUndo(2, True) and SalvaUndo(2, False).
Option Compare Text

Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Toolkit


Partial Public Class MDIMain
    Inherits KryptonForm

#Region "Funzioni Generali"

    ''' <summary>
    ''' Fills the text-page panel from ElencoVariabili(Var.IdVar), with Var giving the position. The
    ''' row and column combos get items "0", "1" and so on, so an item's index equals its row or
    ''' column number.
    ''' </summary>
    Private Sub AggiornaFinestraProprietaText(ByVal Var As StrutturaVariabilePagina)


        Dim Riga As Integer
        Dim Colonna As Integer
        Dim FlgOperando As Boolean
        Dim MaxRow As Integer
        Dim MaxCol As Integer
        PanelText.BringToFront()
        ' Option Compare Text already makes these string comparisons case-insensitive, so "text"
        ' and "Text" both count as the text display.
        PanelText.Visible = (Terminale.Display.ToUpper = "TEXT")
        PanelGraph.Visible = Terminale.Display.ToUpper <> "TEXT"
        lblVarSelezionata.Text = ResourcesLang(242) & " : " & ElencoVariabili(Var.IdVar).Nome


        ' Comando

        FlgOperando = ElencoVariabili(Var.IdVar).TipoVar = "DATE" Or ElencoVariabili(Var.IdVar).TipoVar = "TIME" Or ElencoVariabili(Var.IdVar).TipoVar = "DOW"
        ' DATE, TIME and DOW variables show "Internal" in place of an address.
        If FlgOperando Then
            lblIndirizzo.Text = ResourcesLang(272) + " : " + "Internal"
        Else
            lblIndirizzo.Text = ResourcesLang(272) + " : " + ElencoVariabili(Var.IdVar).IndirizzoVar
        End If

        ' Simbolico

        lblTipo.Text = ResourcesLang(270) & " : " & ElencoVariabili(Var.IdVar).TipoVar
        ' The symbolic name is left blank when Terminale.Plc is False or the type is DATE, TIME or
        ' DOW. Otherwise the address is looked up in IdOperandi, and the result indexes
        ' ElencoOperandi.
        FlgOperando = Terminale.Plc = False Or ElencoVariabili(Var.IdVar).TipoVar = "DATE" Or ElencoVariabili(Var.IdVar).TipoVar = "TIME" Or ElencoVariabili(Var.IdVar).TipoVar = "DOW"
        If FlgOperando Then
            lblSimbolico.Text = String.Empty
        Else
            ' An address that is not a key in IdOperandi gives a blank label, so Item never sees a
            ' missing key.
            FlgOperando = IdOperandi.ContainsKey(ElencoVariabili(Var.IdVar).IndirizzoVar)
            If FlgOperando Then

                lblSimbolico.Text = ResourcesLang(273) & " : " & ElencoOperandi(IdOperandi.Item(ElencoVariabili(Var.IdVar).IndirizzoVar)).Simbolico
            Else
                lblSimbolico.Text = String.Empty
            End If
        End If


        cmbRiga.Items.Clear()
        ' With NumRows = 4, MaxRow is 3 and the items are "0" to "3". With NumRows = 0, MaxRow is
        ' -1, the loop does not run and the combo stays empty.
        MaxRow = Terminale.NumRows - 1
        For Riga = 0 To MaxRow
            cmbRiga.Items.Add(Riga.ToString)
        Next


        cmbColonna.Items.Clear()
        MaxCol = Terminale.NumCols - 1
        For Colonna = 0 To MaxCol
            cmbColonna.Items.Add(Colonna.ToString)
        Next

        FlgOperando = (Terminale.Display.ToUpper = "TEXT")
        If FlgOperando Then
            ' Because item index equals row number, Var.Riga and Var.Colonna must lie within
            ' 0..NumRows-1 and 0..NumCols-1, or setting SelectedIndex throws
            ' ArgumentOutOfRangeException.
            cmbRiga.SelectedIndex = Var.Riga
            cmbColonna.SelectedIndex = Var.Colonna
        End If

        ' Dimensione

        lblDimensione.Text = ResourcesLang(228) & " : " & ElencoVariabili(Var.IdVar).Dimensione
    End Sub

#End Region

#Region "Funzioni Pagine Grafiche"

    ''' <summary>
    ''' Handles both combos. It finds the page variable at the cursor, moves it to the chosen row
    ''' and column and stops after that first match.
    ''' </summary>
    Private Sub CambioPosizioneVariabile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRiga.SelectedIndexChanged, cmbColonna.SelectedIndexChanged

        ' While FlgChangeValue is True, the SelectedIndex assignments below raise this event
        ' again, and those nested calls return here at once.
        If FlgChangeValue Then Exit Sub
        For Each Var As StrutturaVariabilePagina In PaginaText(IdPag).Variabili
            If CursoreDisplay.Row = Var.Riga And CursoreDisplay.Col = Var.Colonna Then
                ' These early exits come before FlgChangeValue is set, so they leave it False as
                ' found.
                If cmbRiga.Text = String.Empty Or cmbColonna.Text = String.Empty Then Exit Sub
                ' Text comparison: a variable at row 3 with "3" still selected means nothing
                ' moved.
                If cmbRiga.Text = Var.Riga.ToString And cmbColonna.Text = Var.Colonna.ToString Then Exit Sub
                FlgChangeValue = True
                ' The old position is saved so that the combos and the cursor can be put back if
                ' the move is refused.
                Dim OldRiga As Integer = CursoreDisplay.Row
                Dim OldCol As Integer = CursoreDisplay.Col


                ' The cursor takes the new position before the checks, so ModificheAttive and
                ' ControllaSpazioNecessarioVariabile run with it already moved.
                CursoreDisplay.Row = cmbRiga.SelectedIndex
                CursoreDisplay.Col = cmbColonna.SelectedIndex

                ' If edits are not allowed, the combos and cursor are restored. FlgChangeValue is
                ' still True, so restoring SelectedIndex does not re-enter the move.
                If Not ModificheAttive(True) Then
                    cmbRiga.SelectedIndex = OldRiga
                    cmbColonna.SelectedIndex = OldCol
                    CursoreDisplay.Row = OldRiga
                    CursoreDisplay.Col = OldCol
                    Exit For
                End If


                ' The space check gets the old position as well. The move runs only if both calls
                ' return True, and it is recorded between the two SalvaUndo(2, ...) calls.
                If ModificheAttive(True) AndAlso ControllaSpazioNecessarioVariabile(Var.IdVar, OldRiga, OldCol) Then
                    SalvaUndo(2, True)
                    ' Sposto Variabile
                    Var.Riga = CursoreDisplay.Row
                    Var.Colonna = CursoreDisplay.Col

                    ' The display is redrawn before the cursor is updated, after the variable has
                    ' taken its new coordinates.
                    AggiornaDisplay()

                    AggiornaPosizioneCursore()
                    SalvaUndo(2, False)

                Else
                    ' If there is no room, everything returns to the old position and an error box
                    ' is shown.
                    cmbRiga.SelectedIndex = OldRiga
                    cmbColonna.SelectedIndex = OldCol
                    CursoreDisplay.Row = OldRiga
                    CursoreDisplay.Col = OldCol
                    MessageBox.Show(ResourcesLang(572) & "!", ResourcesLang(264), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Exit For

            End If
        Next
        ' Clears the guard on every path that reached the loop, whether or not a variable matched.
        FlgChangeValue = False
    End Sub

    ''' <summary>
    ''' The index of this combo is the object's position, because AggiornaElencoOggettiGrafici makes
    ''' IdObj equal to position. Index -1 (no selection) and changes made during FlgOnLoad are
    ''' ignored.
    ''' </summary>
    Private Sub cmbOggettoSelezionato_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOggettoSelezionato.SelectedIndexChanged
        If FlgOnLoad Or cmbOggettoSelezionato.SelectedIndex < 0 Then Exit Sub
        ' ReDim Preserve to upper bound 0 keeps one element, which drops any multiple selection
        ' and leaves only the picked object.
        ReDim Preserve OggettiSelezionati(0)
        OggettiSelezionati(0) = cmbOggettoSelezionato.SelectedIndex
        If SelectView = 0 Then
            SelObj = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
        Else
            SelObj = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))
        End If

        AggiornaGrafica()
        FlgFocus = True
    End Sub

    ''' <summary>
    ''' Item 0 of this list is the extra entry added first, so the object index is SelectedIndex -
    ''' 1. For example, index 3 picks object 2, and index 0 is ignored.
    ''' </summary>
    Private Sub cmbListaOggettiGraph_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbListaOggettiGraph.SelectedIndexChanged

        If FlgOnLoad Or cmbListaOggettiGraph.SelectedIndex <= 0 Then Exit Sub
        ReDim Preserve OggettiSelezionati(0)
        OggettiSelezionati(0) = cmbListaOggettiGraph.SelectedIndex - 1


        If SelectView = 0 Then
            SelObj = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
        Else
            SelObj = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))
        End If

        AggiornaGrafica()
        FlgFocus = True

    End Sub

    ''' <summary>
    ''' FlgOnLoad stays True while both combos are refilled and selected, so their
    ''' SelectedIndexChanged handlers exit without acting.
    ''' </summary>
    Public Sub AggiornaElencoOggettiGrafici()
        Dim Cont As Integer = 0
        FlgOnLoad = True
        cmbListaOggettiGraph.Items.Clear()
        cmbListaOggettiGraph.Items.Add(ResourcesLang(83)) ' Tutti

        cmbOggettoSelezionato.Items.Clear()
        If SelectView = 0 Then
            For IdGrafico = 0 To PaginaGraph.Item(IdPag).Oggetto.Count - 1
                ' Renumbers IdObj to the list position, because the combos map item index to
                ' object position. For example, an object at position 2 with IdObj 3 becomes 2.
                If IdGrafico <> PaginaGraph(IdPag).Oggetto(IdGrafico).IdObj Then
                    PaginaGraph(IdPag).Oggetto(IdGrafico).IdObj = IdGrafico
                End If
                ' Tipo 17 entries get a suffix. With NOMI_KEY_TOUCH_FISSI it is the name of
                ' KeyTouch(0); otherwise it is "KEY", Separatore and a two-digit count of Tipo 17
                ' objects so far, so the third one ends in "03".
                If PaginaGraph(IdPag).Oggetto.Item(IdGrafico).Tipo = 17 Then
                    Cont += 1
                    If NOMI_KEY_TOUCH_FISSI Then
                        cmbOggettoSelezionato.Items.Add(PaginaGraph(IdPag).Oggetto(IdGrafico).IdObj & " : " & NomiTools(PaginaGraph(IdPag).Oggetto(IdGrafico).Tipo) & " = " & PaginaGraph(IdPag).Oggetto(IdGrafico).KeyTouch(0).Nome)
                        cmbListaOggettiGraph.Items.Add(PaginaGraph(IdPag).Oggetto(IdGrafico).IdObj & " : " & NomiTools(PaginaGraph(IdPag).Oggetto(IdGrafico).Tipo) & " = " & PaginaGraph(IdPag).Oggetto(IdGrafico).KeyTouch(0).Nome)
                    Else
                        cmbOggettoSelezionato.Items.Add(PaginaGraph(IdPag).Oggetto(IdGrafico).IdObj & " : " & NomiTools(PaginaGraph(IdPag).Oggetto(IdGrafico).Tipo) & " = " & "KEY" & Separatore & Cont.ToString.PadLeft(2, "0"c))
                        cmbListaOggettiGraph.Items.Add(PaginaGraph(IdPag).Oggetto(IdGrafico).IdObj & " : " & NomiTools(PaginaGraph(IdPag).Oggetto(IdGrafico).Tipo) & " = " & "KEY" & Separatore & Cont.ToString.PadLeft(2, "0"c))
                    End If
                Else
                    cmbOggettoSelezionato.Items.Add(PaginaGraph(IdPag).Oggetto(IdGrafico).IdObj & " : " & NomiTools(PaginaGraph(IdPag).Oggetto(IdGrafico).Tipo))
                    cmbListaOggettiGraph.Items.Add(PaginaGraph(IdPag).Oggetto(IdGrafico).IdObj & " : " & NomiTools(PaginaGraph(IdPag).Oggetto(IdGrafico).Tipo))
                End If


            Next
        Else
            ' The alarm view uses the same renumbering but has no Tipo 17 suffix.
            For IdGrafico = 0 To AllarmeGraph.Item(IdAlr).Oggetto.Count - 1
                If IdGrafico <> AllarmeGraph(IdAlr).Oggetto(IdGrafico).IdObj Then
                    AllarmeGraph(IdAlr).Oggetto(IdGrafico).IdObj = IdGrafico
                End If
                cmbOggettoSelezionato.Items.Add(AllarmeGraph(IdAlr).Oggetto(IdGrafico).IdObj & " : " & NomiTools(AllarmeGraph(IdAlr).Oggetto(IdGrafico).Tipo))
                cmbListaOggettiGraph.Items.Add(AllarmeGraph(IdAlr).Oggetto(IdGrafico).IdObj & " : " & NomiTools(AllarmeGraph(IdAlr).Oggetto(IdGrafico).Tipo))
            Next
        End If

        ' With no selection, or SelectView 2, the list panel is shown with entry 0 chosen.
        ' Otherwise the graph panel comes forward with the first selected object.
        If OggettiSelezionati.Count = 0 Or SelectView = 2 Then
            lblSelect.Text = ResourcesLang(903) & " :"
            cmbListaOggettiGraph.Visible = True
            cmbListaOggettiGraph.SelectedIndex = 0
            PanelSelect.BringToFront()
        Else
            PanelGraph.BringToFront()
            ' OggettiSelezionati(0) must be a valid object index here, because it is used directly
            ' as the combo index.
            cmbOggettoSelezionato.SelectedIndex = OggettiSelezionati(0)
        End If
        AggiornaFinestraProprietaGrafica()
        FlgOnLoad = False

    End Sub

    ''' <summary>
    ''' With an empty selection, only the page variable list is refreshed, with -1. Otherwise the
    ''' panel is filled from object OggettiSelezionati(0) of the page or alarm chosen by SelectView.
    ''' </summary>
    Public Sub AggiornaFinestraProprietaGrafica()

        Dim Str As String
        If OggettiSelezionati.Count <= 0 Then
            AggiornaElencoVariabiliPagina(-1)
        Else
            '' Oggetto Singolo
            Dim SelectObj As StrutturaOggetto
            If SelectView = 0 Then
                SelectObj = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
            Else
                SelectObj = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))

            End If
            With SelectObj
                ' Raised while controls are filled so handlers that test FlgOnLoad ignore these
                ' changes; cleared after AggiornaElencoVariabiliPagina.
                FlgOnLoad = True

                PanelGraph.BringToFront()
                PanelText.Visible = Terminale.Display.ToUpper = "TEXT"
                PanelGraph.Visible = Terminale.Display.ToUpper <> "TEXT"
                ' For Tipo 3 the four fields are the two end points, so the labels read
                ' X1/Y1/X2/Y2 in place of left/top/width/height.
                If .Tipo = 3 Then
                    ' Linea
                    lblSinistraG.Text = "X1"
                    lblAltoG.Text = "Y1"
                    lblLarghezzaG.Text = "X2"
                    lblAltezzaG.Text = "Y2"
                Else
                    lblSinistraG.Text = ResourcesLang(557) ' Sinistra
                    lblAltoG.Text = ResourcesLang(558) ' Alto
                    lblLarghezzaG.Text = ResourcesLang(559) ' Larghezza
                    lblAltezzaG.Text = ResourcesLang(560) ' Altezza
                End If


                ' With 65536 colors a Tipo 2 object shows the per-language position Testo(SelLang)
                ' in place of its own X and Y.
                If NumColors = 65536 AndAlso .Tipo = 2 Then
                    btnSinistraG.Text = .Testo(SelLang).X_Lang.ToString
                    btnAltoG.Text = .Testo(SelLang).Y_Lang.ToString
                Else
                    btnSinistraG.Text = .X.ToString
                    btnAltoG.Text = .Y.ToString
                End If


                btnLarghezzaG.Text = .Width.ToString
                btnAltezzaG.Text = .Height.ToString
                ' The size buttons still show Width and Height for these types but are disabled.
                If .Tipo = 2 Or .Tipo = 11 Or .Tipo = ALTEZZA_BAR Or .Tipo = 22 Or .Tipo = 12 Or .Tipo = 13 Then
                    ' Testo - Variabile Numerica - Variabile Testo -  I/O - Registro - Regolo Analogico
                    btnLarghezzaG.Enabled = False
                    btnAltezzaG.Enabled = False
                Else
                    btnLarghezzaG.Enabled = True
                    btnAltezzaG.Enabled = True
                End If

                btnSpessore.Text = .Spessore.ToString
                ' The thickness field is shown only with 65536 colors and for these four types.
                If NumColors = 65536 AndAlso (.Tipo = 4 OrElse .Tipo = SMALL_DISTANCE OrElse .Tipo = 6 OrElse .Tipo = 8) Then
                    lblSpessore.Visible = True
                    btnSpessore.Visible = True
                Else
                    lblSpessore.Visible = False
                    btnSpessore.Visible = False
                End If


                ' For variable-bound types, the lwVariabili item at index .IdVar is selected and
                ' scrolled into view, so .IdVar must be a valid item index.
                If .Tipo = DISTANCE Or .Tipo = 15 Or .Tipo = 16 Or .Tipo = 11 Or .Tipo = 18 Or .Tipo = 21 Or .Tipo = 19 Or .Tipo = 13 Then
                    lwVariabili.Items(.IdVar).Selected = True
                    lwVariabili.EnsureVisible(.IdVar)
                End If


                ' A monochrome display, or Tipo 12 or 13, hides all three color rows. The
                ' remaining types show foreground, background and box, or foreground and
                ' background, or foreground only.
                If Terminale.DisplayColori = False Or .Tipo = 12 Or .Tipo = 13 Then
                    lblColore.Visible = False
                    lblColoreColor.Visible = False

                    lblSfondo.Visible = False
                    lblSfondoColor.Visible = False

                    lblBox.Visible = False
                    lblBoxColor.Visible = False

                Else
                    If .Tipo = DISTANCE Or .Tipo = 15 Or .Tipo = 16 Or .Tipo = 11 Or .Tipo = 18 Or .Tipo = 21 Or .Tipo = 19 Then
                        ' Variabile Numerica, Registro 
                        lblColore.Visible = True
                        lblColoreColor.Visible = True
                        lblColoreColor.BackColor = SelectObj.ForeColor

                        lblSfondo.Visible = True
                        lblSfondoColor.Visible = True
                        lblSfondoColor.BackColor = SelectObj.BackColor

                        lblBox.Visible = True
                        lblBoxColor.Visible = True
                        lblBoxColor.BackColor = SelectObj.BoxColor


                    ElseIf .Tipo = 2 Or .Tipo = 17 Or .Tipo = ALTEZZA_BAR Or .Tipo = 22 Then
                        ' Testo (2), Key (17), Motore, Regolo (22)
                        lblColore.Visible = True
                        lblColoreColor.Visible = True

                        lblSfondo.Visible = True
                        lblSfondoColor.Visible = True
                        ' Tipo 2 colors are read from Testo(SelLang), the same place the click
                        ' handlers below write them.
                        If .Tipo = 2 Then
                            lblColoreColor.BackColor = SelectObj.Testo(SelLang).ForeColor
                            lblSfondoColor.BackColor = SelectObj.Testo(SelLang).BackColor
                        Else
                            lblColoreColor.BackColor = SelectObj.ForeColor
                            lblSfondoColor.BackColor = SelectObj.BackColor
                        End If

                        lblBox.Visible = False
                        lblBoxColor.Visible = False


                    Else
                        lblColore.Visible = True
                        lblColoreColor.Visible = True
                        lblColoreColor.BackColor = SelectObj.ForeColor

                        lblSfondo.Visible = False
                        lblSfondoColor.Visible = False

                        lblBox.Visible = False
                        lblBoxColor.Visible = False
                    End If
                End If


                ' The slice picture is shown only for Tipo 4 and 5, and Refresh repaints it with
                ' the current object.
                If .Tipo = 4 Or .Tipo = 5 Then
                    ' Spicchi % - Goniometro Analogico
                    picBoxSpicchi.Visible = True
                    picBoxSpicchi.Refresh()
                Else
                    picBoxSpicchi.Visible = False
                End If

                ' On monochrome displays the invert box mirrors Modo: "DRAW"/"DRAW_FILL"
                ' unchecked, "DEL"/"DEL_FILL" checked. Any other Modo leaves the box as it was.
                If Terminale.DisplayColori = False And (.Tipo = 2 Or .Tipo = 4 Or .Tipo = 5 Or .Tipo = 6 Or .Tipo = 7 Or .Tipo = 3 Or .Tipo = 8 Or .Tipo = 9 Or .Tipo = SMALL_DISTANCE) Then
                    chkInvertiColori.Visible = True
                    Str = .Modo
                    If Str = "DRAW" OrElse Str = "DRAW_FILL" Then
                        chkInvertiColori.Checked = False
                    ElseIf Str = "DEL" OrElse Str = "DEL_FILL" Then
                        chkInvertiColori.Checked = True
                    End If
                Else
                    chkInvertiColori.Visible = False
                End If
            End With

            ' The variable list is refreshed for the object's IdObj, which equals its position
            ' after AggiornaElencoOggettiGrafici.
            AggiornaElencoVariabiliPagina(SelectObj.IdObj)
            FlgOnLoad = False

        End If
    End Sub

    ''' <summary>
    ''' Foreground color click. It does nothing without a selection, if ModificheAttive(True)
    ''' refuses, or for any button but the left one. The new color is applied only when FlgOK is
    ''' True after the picker returns.
    ''' </summary>
    Private Sub lblColoreColor_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblColoreColor.MouseClick
        If OggettiSelezionati.Count <= 0 Then

        Else
            If Not ModificheAttive(True) Then Exit Sub
            '' Oggetto Singolo
            Dim SelectObj As StrutturaOggetto
            If SelectView = 0 Then
                SelectObj = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
            Else
                SelectObj = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))
            End If



            With SelectObj
                If e.Button = MouseButtons.Left Then
                    ' FlgOK is reset first, so a closed or cancelled picker leaves the object
                    ' unchanged.
                    FlgOK = False
                    If NumColors = 65536 Then
                        ColorSelect = Scelta65536Colori(lblColoreColor.BackColor)
                    Else
                        ' The dialog path starts from the label's current color in ColorSelect,
                        ' while the 65536 path takes the color returned by Scelta65536Colori.
                        ColorSelect = lblColoreColor.BackColor
                        frmSceltaColore.ShowDialog()
                    End If

                    If FlgOK Then
                        ' The label, the object and the redraw all change between the two
                        ' SalvaUndo calls, so one undo step covers the whole color change.
                        SalvaUndo(2, True)
                        lblColoreColor.BackColor = ColorSelect
                        ' Tipo 2 keeps its colors per language, so only the current language
                        ' SelLang changes.
                        If .Tipo = 2 Then
                            .Testo(SelLang).ForeColor = ColorSelect
                        Else
                            .ForeColor = ColorSelect
                        End If
                        AggiornaGrafica()
                        SalvaUndo(2, False)
                    End If
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the foreground handler, but it sets the background, in Testo(SelLang) for Tipo
    ''' 2.
    ''' </summary>
    Private Sub lblSfondoColor_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSfondoColor.MouseClick
        If OggettiSelezionati.Count <= 0 Then

        Else
            If Not ModificheAttive(True) Then Exit Sub
            '' Oggetto Singolo
            Dim SelectObj As StrutturaOggetto
            If SelectView = 0 Then
                SelectObj = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
            Else
                SelectObj = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))
            End If

            With SelectObj
                If e.Button = MouseButtons.Left Then
                    FlgOK = False
                    If NumColors = 65536 Then
                        ColorSelect = Scelta65536Colori(lblSfondoColor.BackColor)
                    Else
                        ColorSelect = lblSfondoColor.BackColor
                        frmSceltaColore.ShowDialog()
                    End If

                    If FlgOK Then
                        SalvaUndo(2, True)
                        lblSfondoColor.BackColor = ColorSelect
                        If .Tipo = 2 Then
                            .Testo(SelLang).BackColor = ColorSelect
                        Else
                            .BackColor = ColorSelect
                        End If
                        AggiornaGrafica()
                        SalvaUndo(2, False)
                    End If
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same flow for the box color, with no Tipo 2 case, because AggiornaFinestraProprietaGrafica
    ''' shows this label only for the variable-bound types.
    ''' </summary>
    Private Sub lblBoxColor_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBoxColor.MouseClick
        If OggettiSelezionati.Count <= 0 Then

        Else
            If Not ModificheAttive(True) Then Exit Sub
            '' Oggetto Singolo
            Dim SelectObj As StrutturaOggetto
            If SelectView = 0 Then
                SelectObj = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
            Else
                SelectObj = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))
            End If

            With SelectObj
                If e.Button = MouseButtons.Left Then
                    FlgOK = False
                    If NumColors = 65536 Then
                        ColorSelect = Scelta65536Colori(lblBoxColor.BackColor)
                    Else
                        ColorSelect = lblBoxColor.BackColor
                        frmSceltaColore.ShowDialog()
                    End If

                    If FlgOK Then
                        SalvaUndo(2, True)
                        lblBoxColor.BackColor = ColorSelect
                        .BoxColor = ColorSelect
                        AggiornaGrafica()
                        SalvaUndo(2, False)
                    End If
                End If
            End With
        End If
    End Sub

#End Region
End Class
