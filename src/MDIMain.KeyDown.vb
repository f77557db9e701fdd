' Routes keyboard input on the main MDI form to editor actions, choosing by modifier keys, by the
' current view in SelectView and by which control has focus. The checks run in a fixed order:
' Alt+F5..F9 for find and replace, then Ctrl combinations (three-digit character codes on text
' displays, then cut, copy and paste), then Ctrl+Shift commands and zoom, and finally plain keys,
' handled separately for network/ladder grids, text displays and graphic displays. Any stage can
' leave with Exit Sub, so a key served earlier never reaches the later stages. State kept between
' key events lives in form fields such as CarSpecialeCTRL, FlgShift, FlgEnter and the cursor
' structures.
Option Compare Text

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Nothing is returned; the handler's whole effect is the editor calls it makes, the form
    ''' fields it changes and the SuppressKeyPress flag it sets on e. Option Compare Text above
    ''' makes string equality in this file ignore case.
    ''' </summary>
    Private Sub MDIMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' While a dgvCommLinea cell is being edited in programming mode on the network view, every
        ' key is left to the grid's editor, before even FlgShift is updated. Plain And does not
        ' short-circuit, so all three conditions are evaluated each time.
        If dgvCommLinea.IsCurrentCellInEditMode And Terminale.Programmazione And SelectView = ProgView.NETWORK Then Exit Sub

        ' Record Shift on each key that passes the guard, including keys that end the handler
        ' later, so FlgShift always reflects the latest event.
        FlgShift = e.Shift

        'Verifico il tasto premuto con ALT
        If e.Alt Then

            ' Only F5..F9 are handled with Alt, and each forwards the original sender and e. Any
            ' other Alt key falls through to the Ctrl and plain-key stages below.
            Select Case e.KeyCode

                Case Keys.F5
                    'Trova testo
                    btnTrova_Click(sender, e)

                    Exit Sub

                Case Keys.F6

                    'Trova precedente
                    btnPrecedente_Click(sender, e)

                    Exit Sub

                Case Keys.F7

                    'Trova successivo
                    btnSuccessivo_Click(sender, e)

                    Exit Sub

                Case Keys.F8

                    'Sostituisci
                    btnSostituisci_Click(sender, e)

                    Exit Sub

                Case Keys.F9

                    'Sostituisci Tutto
                    btnSostTutto_Click(sender, e)

                    Exit Sub

            End Select

        End If

        'Veridico il tasto premuto con CTRL
        If e.Control Then

            'Se stò visualizzando le network, non eseguo le combinazioni
            If SelectView <> ProgView.NETWORK Then

                'Controllo se ho premuto un tasto numerico e che o stò visuallzzando i caratteri, 
                'allora prendo in contro che ho pigiato combinazioni di codice ASCII
                If Terminale.Display.ToUpper = "TEXT" And e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then

                    ' Keys.D0..Keys.D9 have the key codes 48..57, which are the codes of the
                    ' characters "0".."9", so Chr gives the typed digit. For example Ctrl+0,
                    ' Ctrl+6, Ctrl+5 builds "0", then "06", then "065", and only the third digit
                    ' triggers the insertion. The buffer survives between events and is cleared
                    ' only here or when a key arrives without Ctrl.
                    CarSpecialeCTRL &= Chr(e.KeyCode)

                    'Se ho inserito tre cifre numeriche, ritorno
                    If CarSpecialeCTRL.Length >= 3 Then

                        'Inserisco carattere nella pagina
                        InserimentoCarattereDisplay(CarSpecialeCTRL)

                        'Aggiorno la posizione del cursore
                        AggiornaPosizioneCursore()

                        'Pulisco il buffer di caratteri
                        CarSpecialeCTRL = String.Empty

                    End If

                    ' Exit even when fewer than three digits are buffered, so digit keys never
                    ' fall through to the clipboard or Ctrl+Shift handling below.
                    Exit Sub

                End If

            End If


            'Se il CTRL è premuto sulle network viste come testo, nell'elenco delle variabili FB
            'o nel testo da trovare, lascio le combinazioni al controllo
            If dgvCommLinea.Focused OrElse dgvVarFB.Focused OrElse txtTrova.Focused Then Exit Sub

            ' Reached only outside the grids and the find box checked just above. The clipboard
            ' handlers receive new dummy sender and arguments, so they cannot rely on those
            ' parameters.
            Select Case e.KeyCode

                Case Keys.X

                    'Taglia
                    Taglia_Click(New Object(), New System.EventArgs)

                    ' Suppressing KeyPress keeps the focused control from also handling the
                    ' character after the form has run the command.
                    e.SuppressKeyPress = True

                    Exit Sub

                Case Keys.C

                    'Copia
                    Copia_Click(New Object(), New System.EventArgs)

                    e.SuppressKeyPress = True

                    Exit Sub

                Case Keys.V

                    'Incolla/incolla inserisci
                    If e.Shift Then
                        ' Ctrl+Shift+V is consumed here and exits, so it never reaches the
                        ' Ctrl+Shift block below.
                        IncollaInserisci_Click(New Object(), New System.EventArgs)
                    Else
                        Incolla_Click(New Object(), New System.EventArgs)
                    End If

                    e.SuppressKeyPress = True

                    Exit Sub

            End Select

        Else

            'Annullo eventuale combinazione di tasti in sospeso
            CarSpecialeCTRL = String.Empty

        End If


        'Verifico il tasto premuto con SHIFT + CTRL
        If e.Control And e.Shift Then

            ' This block is reached only when the Ctrl stage above did not exit, so not when
            ' dgvCommLinea, dgvVarFB or txtTrova has focus, and not for digit keys on a text
            ' display outside the network view.
            Select Case e.KeyCode

                Case Keys.E
                    ' E, F, G and H do not exit, so after the command the key goes on to the
                    ' view-specific handling below. On a text display, for example, the cursor
                    ' size is still reset to 1x1 there.
                    btnAggiungiDebug_Click(New Object(), New System.EventArgs)

                Case Keys.F
                    btnCancellaDebug_Click(New Object(), New System.EventArgs)

                Case Keys.G
                    btnAggiungiVarFB_Click(New Object(), New System.EventArgs)

                Case Keys.H
                    btnCancellaVarFB_Click(New Object(), New System.EventArgs)

                Case Keys.I

                    ' Step one entry down the tscZoom list, stopping at the last item; the key is
                    ' suppressed so the focused control does not see it.
                    If tscZoom.SelectedIndex < tscZoom.Items.Count - 1 Then tscZoom.SelectedIndex += 1
                    e.SuppressKeyPress = True
                    Exit Sub

                Case Keys.O

                    ' Step one entry back up the list, stopping at index 0.
                    If tscZoom.SelectedIndex > 0 Then tscZoom.SelectedIndex -= 1
                    e.SuppressKeyPress = True
                    Exit Sub

            End Select

        End If


        '****************************************************************************
        'Qui verifico l'utilizzo delle shortcut in abbinamento con alcuni tasti
        '****************************************************************************
        'Procedura solo per l'editor dei variabili
        If Terminale.Programmazione = False And SelectView = ProgView.NETWORK Then Exit Sub

        ' Network and ladder views share this handler. The preceding check has already returned
        ' for the network view unless programming mode is on.
        If SelectView = ProgView.NETWORK Or SelectView = ProgView.LADDER Then

            'Con ENTER nel testo da trovare passo al successivo
            If txtTrova.Focused = True AndAlso e.KeyCode = Keys.Enter Then

                ' Enter in the find box runs find-next, and focus is put back on the box so the
                ' user can press Enter again for the next match.
                btnSuccessivo_Click(sender, e)
                txtTrova.Focus()

                Exit Sub

            End If

            ' The remaining keys act on the ladder grid only when dgvNetwork itself has focus.
            If dgvNetwork.Focused = False Then Exit Sub

            Select Case e.KeyCode

                ' Modifier keys pressed alone do nothing here.
                Case Keys.ShiftKey, Keys.ControlKey, Keys.Alt


                Case Keys.Back, Keys.Cancel, Keys.Delete

                    ' Back, Cancel and Delete all clear the current network selection with the
                    ' same arguments.
                    CancellaSelezioneNetwork(True, False)

                Case Keys.Enter

                    ' The starting position is taken from the ladder cursor before the
                    ' ModificheAttive check, so it is updated even when editing is then refused.
                    PosStartX = CursoreLadder.Col
                    PosStartY = CursoreLadder.Row

                    'Proprieta variabile
                    If ModificheAttive(True) = False Then Exit Sub

                    ' Editing is opened as if the cell had been clicked with the left button.
                    ' FlgEnter then records that this edit came from the keyboard.
                    EditCasella(MouseButtons.Left)
                    AggiornaPosizioneCursore()

                    FlgEnter = True


                ' Every other key leaves the network handler without further action.
                Case Else
                    Exit Sub

            End Select


        ElseIf Terminale.Display.ToUpper = "TEXT" Then

            ' On a text display the keys act only while txtFocus has focus; when it does, the
            ' cursor-size reset after the Select runs for every key that does not exit earlier.
            If txtFocus.Focused = False Then Exit Sub

            Select Case e.KeyCode

                Case Keys.Home
                    ' Home, PageUp, PageDown and End go to the first, previous, next and last item
                    ' through the same handlers as their buttons, with dummy arguments.
                    Primo(New Object(), New System.EventArgs)

                Case Keys.PageUp
                    Precedente(New Object(), New System.EventArgs)

                Case Keys.PageDown
                    Successivo(New Object(), New System.EventArgs)

                Case Keys.End
                    Ultimo(New Object(), New System.EventArgs)

                Case Keys.ShiftKey, Keys.ControlKey, Keys.Alt

                    ' Modifier keys alone exit here, so the cursor is not reset or redrawn.
                    Exit Sub

                Case Keys.Back, Keys.Cancel, Keys.Delete

                    ' With a variable selected on a page, deletion removes that variable.
                    ' Otherwise the character under the cursor is blanked.
                    If SelectView = ProgView.PAGINA AndAlso SelVarInPage >= 0 Then
                        CancellaVariabilePagina(False, True)
                    Else

                        'Cancello un carattere e sposto in dietro il cursore
                        Dim CursorePos As Integer = (CursoreDisplay.Row * Terminale.NumCols) + CursoreDisplay.Col

                        'Cancellazione carattere
                        Select Case SelectView

                            ' The text is indexed as rows of NumCols characters laid end to end:
                            ' with NumCols = 20, row 2 column 5 gives 2*20+5 = 45. The character
                            ' at that index is replaced by a space, so the text keeps its length
                            ' and nothing after it shifts.
                            Case ProgView.PAGINA
                                PaginaText(IdPag).Testo(SelLang) = PaginaText(IdPag).Testo(SelLang).Substring(0, CursorePos) & " " & PaginaText(IdPag).Testo(SelLang).Substring(CursorePos + 1)
                                CaricaPagina()

                            Case ProgView.ALLARME
                                ' A True result from ControllaAllarmiFissi ends the handler before
                                ' the text is changed, the cursor moves or the cursor is redrawn.
                                If ControllaAllarmiFissi(True) Then Exit Sub
                                AllarmeText(IdAlr).Testo(SelLang) = AllarmeText(IdAlr).Testo(SelLang).Substring(0, CursorePos) & " " & AllarmeText(IdAlr).Testo(SelLang).Substring(CursorePos + 1)
                                CaricaAllarme()

                        End Select

                        ' Back and Delete blank the same character, the one under the cursor; they
                        ' differ only in moving the cursor back or forward afterwards.
                        If e.KeyCode = Keys.Back Then
                            CursoreIndietro()
                        Else
                            CursoreAvanti()
                        End If

                    End If


                Case Keys.Enter


                    ' Enter acts only on a page, passing the index of the selected variable; on an
                    ' alarm it only resets the cursor below.
                    If SelectView = ProgView.PAGINA Then
                        'Se Pagina attuale
                        InserisciVariabile(SelVarInPage)
                    End If


                ' Shift+Right with a variable selected moves the variable's column choice in
                ' cmbColonna, stopping at the last entry. Without Shift it moves the text cursor.
                Case Keys.Right

                    'Eseguo il parser delle variabili con i tasti freccia direzionali dx/sx e shift
                    If e.Shift And SelVarInPage >= 0 Then
                        If cmbColonna.SelectedIndex < cmbColonna.Items.Count - 1 Then cmbColonna.SelectedIndex += 1
                    Else
                        CursoreAvanti()
                    End If

                Case Keys.Left

                    'Eseguo il parser delle variabili con i tasti freccia direzionali dx/sx e shift
                    If e.Shift And SelVarInPage >= 0 Then
                        ' Stop at the first entry of cmbColonna.
                        If cmbColonna.SelectedIndex > 0 Then cmbColonna.SelectedIndex -= 1
                    Else
                        CursoreIndietro()
                    End If

                Case Keys.Up

                    'Eseguo il parser delle variabili con i tasti freccia direzionali dx/sx e shift
                    If e.Shift And SelVarInPage >= 0 Then
                        ' Shift+Up with a variable selected moves the row choice in cmbRiga. Plain
                        ' Up lowers CursoreDisplay.Row directly, stopping at row 0.
                        If cmbRiga.SelectedIndex > 0 Then cmbRiga.SelectedIndex -= 1
                    Else
                        If CursoreDisplay.Row > 0 Then CursoreDisplay.Row -= 1
                    End If


                Case Keys.Down
                    'Eseguo il parser delle variabili con i tasti freccia direzionali dx/sx e shift
                    If e.Shift And SelVarInPage >= 0 Then
                        If cmbRiga.SelectedIndex < cmbRiga.Items.Count - 1 Then cmbRiga.SelectedIndex += 1
                    Else
                        ' The row stays below NumRows, so the cursor cannot leave the last line of
                        ' the display.
                        If CursoreDisplay.Row < Terminale.NumRows - 1 Then CursoreDisplay.Row += 1
                    End If

                Case Else

                    'Non posso battere caratteri al display

            End Select

            ' Every key that reaches this point shrinks the cursor back to a single cell before it
            ' is redrawn.
            CursoreDisplay.DimCol = 1
            CursoreDisplay.DimRow = 1
            AggiornaPosizioneCursore()


        Else

            ' The graphic editor also requires txtFocus to have focus. Correz, set next, holds the
            ' selection's extreme edge: for Left and Up it starts at 9999 so that a minimum can be
            ' found, and for all other keys at 0 so that a maximum can be found.
            If txtFocus.Focused = False Then Exit Sub

            'Spostamenti preimpostati
            Dim Correz As Integer = If(e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up, 9999, 0)
            ' The movement step defaults to one coordinate unit and is replaced by the display
            ' grid step below when the selection calls for it.
            Dim PassoSpost As Integer = 1
            Dim J As Integer

            ' With several objects selected, the grid step is always used: Griglia_X for Left and
            ' Right, Griglia_Y for every other key.
            If OggettiSelezionati.Count > 0 Then

                'Se ho un solo ogetto verifico che sia di tipo Facepalate e utilizzo i passi della griglia del dispositivo
                If OggettiSelezionati.Count = 1 Then

                    ' The single selected object is looked up in the page graphics or the alarm
                    ' graphics, whichever view is active, through its index in OggettiSelezionati.
                    Dim StrutturaOggetto As StrutturaOggetto =
                        If(SelectView = ProgView.PAGINA,
                        PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(0)),
                        Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))

                    ' The grid step is used for a monochrome display whose object type is flagged
                    ' in GrigliaTools, for a colour display when chkInGriglia is unchecked, and
                    ' for a colour display whose object is a command/function, DISTANCE or
                    ' rectangle; every other case keeps a step of 1.
                    If (Terminale.DisplayColori = False And GrigliaTools(StrutturaOggetto.Tipo) = True) Or
                        (Terminale.DisplayColori = True And chkInGriglia.Checked = False) Or
                        (Terminale.DisplayColori = True And (StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.COMANDO_FUNZIONE Or
                                                             StrutturaOggetto.Tipo = DISTANCE Or
                                                             StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.RETTANGOLO)) Then

                        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
                            PassoSpost = Terminale.Griglia_X
                        Else
                            PassoSpost = Terminale.Griglia_Y
                        End If

                    End If


                Else
                    If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
                        PassoSpost = Terminale.Griglia_X
                    Else
                        PassoSpost = Terminale.Griglia_Y
                    End If

                End If


            End If

            Select Case e.KeyCode


                Case Keys.Home
                    Primo(New Object(), New System.EventArgs)

                Case Keys.PageUp
                    Precedente(New Object(), New System.EventArgs)

                Case Keys.PageDown
                    Successivo(New Object(), New System.EventArgs)

                Case Keys.End
                    Ultimo(New Object(), New System.EventArgs)

                Case Keys.Enter

                    ' Enter opens the object the same way a double click would, and only when
                    ' exactly one object is selected.
                    If OggettiSelezionati.Count = 1 Then

                        Dim StrutturaOggetto As StrutturaOggetto =
                        If(SelectView = ProgView.PAGINA,
                        PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(0)),
                        Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))

                        ApriSelObjDoppioClick(StrutturaOggetto.IdObj)

                    End If


                ' Modifier keys alone do nothing in the graphic editor.
                Case Keys.ShiftKey, Keys.ControlKey, Keys.Alt

                Case Keys.Back, Keys.Cancel, Keys.Delete

                    If OggettiSelezionati.Count > 0 Then

                        ' Deletion asks for confirmation first. The removal is bracketed by
                        ' SalvaUndo with True before and False after, the same bracketing every
                        ' move below uses.
                        If MessageBox.Show(ResourcesLang(649), ResourcesLang(23), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, True)
                            CancellaOggettiSelezionati()
                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, False)
                        End If

                    End If

                ' Right moves the whole selection only when its rightmost edge stays within the
                ' limit. For example, with X = 100 and Width = 30 the edge is 130; with a step of
                ' 8 and XMax = 240, 138 <= 240, so every selected object moves.
                Case Keys.Right

                    If OggettiSelezionati.Count > 0 Then

                        'Contollo che gli oggetti da muovere non esca più avanti dal limite del display
                        For J = 0 To OggettiSelezionati.Count - 1

                            Dim StrutturaOggetto =
                            If(SelectView = ProgView.PAGINA,
                            PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(J)),
                            Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(J)))

                            If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.TESTO Then
                                ' For text objects the larger of X and Width is taken as the edge,
                                ' and a move shifts Width together with X.
                                If Correz < Math.Max(StrutturaOggetto.X, StrutturaOggetto.Width) Then Correz = Math.Max(StrutturaOggetto.X, StrutturaOggetto.Width)
                            Else
                                ' State objects on a 65536-colour display are positioned through
                                ' their per-language X_Lang instead of X.
                                If Correz < If(StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536, StrutturaOggetto.Testo(SelLang).X_Lang, StrutturaOggetto.X) + StrutturaOggetto.Width Then Correz = If(StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536, StrutturaOggetto.Testo(SelLang).X_Lang, StrutturaOggetto.X) + StrutturaOggetto.Width
                            End If
                        Next

                        ' On a page the limit is XMax; on an alarm it is column AreaDisponibile(2)
                        ' of the available area, converted with Griglia_X.
                        If Correz + PassoSpost <= If(SelectView = ProgView.PAGINA, Terminale.XMax, Terminale.AreaDisponibile(2) * Terminale.Griglia_X) Then

                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, True)

                            For J = 0 To OggettiSelezionati.Count - 1

                                Dim StrutturaOggetto =
                                If(SelectView = ProgView.PAGINA,
                                PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(J)),
                                Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(J)))

                                If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536 Then
                                    ' The same choice between X_Lang and X made during the check
                                    ' decides which coordinate is moved, so the check and the move
                                    ' agree.
                                    StrutturaOggetto.Testo(SelLang).X_Lang += PassoSpost
                                Else
                                    StrutturaOggetto.X += PassoSpost
                                End If

                                If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.TESTO Then StrutturaOggetto.Width += PassoSpost

                            Next

                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, False)
                            AggiornaGrafica()

                        End If

                    End If

                ' Left uses the smallest left edge. For example, if the leftmost object has X = 4
                ' and the step is 8, then 4 - 8 = -4 is below the page minimum of 0 and nothing
                ' moves.
                Case Keys.Left

                    If OggettiSelezionati.Count > 0 Then

                        'Contollo che gli oggetti da muovere non esca più indietro al limite del display
                        For J = 0 To OggettiSelezionati.Count - 1

                            Dim StrutturaOggetto =
                            If(SelectView = ProgView.PAGINA,
                            PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(J)),
                            Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(J)))

                            If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.TESTO Then
                                ' For text objects the smaller of X and Width is taken as the left
                                ' edge.
                                If Correz > Math.Min(StrutturaOggetto.X, StrutturaOggetto.Width) Then Correz = Math.Min(StrutturaOggetto.X, StrutturaOggetto.Width)
                            Else
                                If Correz > If(StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536, StrutturaOggetto.Testo(SelLang).X_Lang, StrutturaOggetto.X) Then Correz = If(StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536, StrutturaOggetto.Testo(SelLang).X_Lang, StrutturaOggetto.X)
                            End If
                        Next

                        ' On a page the lower bound is 0; on an alarm it is AreaDisponibile(0)
                        ' multiplied by Griglia_X.
                        If Correz - PassoSpost >= If(SelectView = ProgView.PAGINA, 0, Terminale.AreaDisponibile(0) * Terminale.Griglia_X) Then

                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, True)

                            For J = 0 To OggettiSelezionati.Count - 1

                                Dim StrutturaOggetto =
                                If(SelectView = ProgView.PAGINA,
                                PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(J)),
                                Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(J)))

                                If (StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536) Then
                                    StrutturaOggetto.Testo(SelLang).X_Lang -= PassoSpost
                                Else
                                    StrutturaOggetto.X -= PassoSpost
                                End If

                                ' Width is shifted with X for text objects, keeping their two
                                ' horizontal values the same distance apart.
                                If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.TESTO Then StrutturaOggetto.Width -= PassoSpost

                            Next

                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, False)
                            AggiornaGrafica()

                        End If

                    End If


                ' Down works like Right on the vertical axis, using Y, Height and Y_Lang. The
                ' limit is YMax on a page and AreaDisponibile(3) times Griglia_Y on an alarm.
                Case Keys.Down

                    If OggettiSelezionati.Count > 0 Then

                        'Contollo che gli oggetti da muovere non esca più avanti dal limite del display
                        For J = 0 To OggettiSelezionati.Count - 1

                            Dim StrutturaOggetto =
                            If(SelectView = ProgView.PAGINA,
                            PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(J)),
                            Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(J)))

                            If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.TESTO Then
                                If Correz < Math.Max(StrutturaOggetto.Y, StrutturaOggetto.Height) Then Correz = Math.Max(StrutturaOggetto.Y, StrutturaOggetto.Height)
                            Else
                                If Correz < If(StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536, StrutturaOggetto.Testo(SelLang).Y_Lang, StrutturaOggetto.Y) + StrutturaOggetto.Height Then Correz = If(StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536, StrutturaOggetto.Testo(SelLang).Y_Lang, StrutturaOggetto.Y) + StrutturaOggetto.Height
                            End If
                        Next

                        If Correz + PassoSpost <= If(SelectView = ProgView.PAGINA, Terminale.YMax, Terminale.AreaDisponibile(3) * Terminale.Griglia_Y) Then

                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, True)

                            For J = 0 To OggettiSelezionati.Count - 1

                                Dim StrutturaOggetto =
                                If(SelectView = ProgView.PAGINA,
                                PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(J)),
                                Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(J)))

                                If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536 Then
                                    StrutturaOggetto.Testo(SelLang).Y_Lang += PassoSpost
                                Else
                                    StrutturaOggetto.Y += PassoSpost
                                End If

                                ' For text objects Height moves together with Y, as Width does
                                ' with X.
                                If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.TESTO Then StrutturaOggetto.Height += PassoSpost

                            Next

                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, False)
                            AggiornaGrafica()

                        End If

                    End If

                ' Up works like Left on the vertical axis, with Correz starting at 9999. The bound
                ' is 0 on a page and AreaDisponibile(1) times Griglia_Y on an alarm.
                Case Keys.Up

                    If OggettiSelezionati.Count > 0 Then

                        'Contollo che gli oggetti da muovere non esca più indietro al limite del display
                        For J = 0 To OggettiSelezionati.Count - 1

                            Dim StrutturaOggetto =
                            If(SelectView = ProgView.PAGINA,
                            PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(J)),
                            Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(J)))

                            If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.TESTO Then
                                If Correz > Math.Min(StrutturaOggetto.Y, StrutturaOggetto.Height) Then Correz = Math.Min(StrutturaOggetto.Y, StrutturaOggetto.Height)
                            Else
                                If Correz > If(StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536, StrutturaOggetto.Testo(SelLang).Y_Lang, StrutturaOggetto.Y) Then Correz = If(StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536, StrutturaOggetto.Testo(SelLang).Y_Lang, StrutturaOggetto.Y)
                            End If
                        Next

                        If Correz - PassoSpost >= If(SelectView = ProgView.PAGINA, 0, Terminale.AreaDisponibile(1) * Terminale.Griglia_Y) Then

                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, True)

                            For J = 0 To OggettiSelezionati.Count - 1

                                Dim StrutturaOggetto =
                                If(SelectView = ProgView.PAGINA,
                                PaginaGraph(Variabili_Costanti.IdPag).Oggetto(OggettiSelezionati(J)),
                                Variabili_Costanti.AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(J)))

                                If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.STATO AndAlso NumColors = 65536 Then
                                    StrutturaOggetto.Testo(SelLang).Y_Lang -= PassoSpost
                                Else
                                    StrutturaOggetto.Y -= PassoSpost
                                End If

                                ' Height is lowered by the same step as Y for text objects.
                                If StrutturaOggetto.Tipo = STRUTTURA_OGGETTO.TESTO Then StrutturaOggetto.Height -= PassoSpost

                            Next

                            SalvaUndo(CLS_PROGETTO.UNDO_GROUP, False)
                            AggiornaGrafica()

                        End If

                    End If

                ' Any other key has no effect in the graphic editor.
                Case Else

                    'ALtre combinazioni con la modalità select

            End Select

        End If

    End Sub

End Class
