' The partial MDIMain form lets the user edit and place variables on the current display page,
' remove them again, and attach or inspect key macros from the page preview. EditVariabile and
' InserisciVariabile each record a SalvaUndo snapshot before their dialog and a second one after
' it. Both rely on shared fields (SelectVar, FiltroVar, FlgOK, IdPag, CursoreDisplay) that the
' dialogs also read or set. Page variables are found by matching CursoreDisplay's row and column.
' Key hits are tested against Terminale.Key rectangles scaled by nZoom. AggiornaMacroPagina
' rebuilds the macro list, the page-link grid and the LED boxes, and both the macro dialog and
' Led_Click call it afterwards. Option Compare Text makes the = , <> and Select Case string tests
' here ignore case.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_Programma
Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    '*******************************************************************
    ' Modifica della variabile selezionata
    '*******************************************************************
    Sub EditVariabile()
        Try
            Dim Item As ListViewItem

            ' With nothing selected the method leaves before any undo snapshot is taken, so the
            ' undo counter is untouched.
            If lwVariabili.SelectedItems.Count = 0 Then Exit Sub

            ' This snapshot is paired either with SalvaUndo(12, False) after a confirmed dialog or
            ' with the NumOpUndo decrement on cancel.
            SalvaUndo(12, True)
            ' When several rows are selected, SelectVar keeps the index of the last item
            ' enumerated.
            For Each Item In lwVariabili.SelectedItems
                SelectVar = Item.Index
            Next
            ' FiltroVar is only set for GRAPHIC displays and otherwise keeps its previous value;
            ' for example GRAPH_XY maps to "GRAPH", SLIDE stays "SLIDE" and MOVING_OBJ maps to
            ' "OBJ".
            If Terminale.Display = "GRAPHIC" Then
                Select Case ElencoVariabili(SelectVar).TipoVar
                    Case "GRAPH", "GRAPH_XY", "GRAPH_GAUSS"
                        FiltroVar = "GRAPH"
                    Case "TACHI", "SLIDE", "H_ISTO", "V_ISTO", "QUADRANT"
                        FiltroVar = ElencoVariabili(SelectVar).TipoVar
                    Case "OBJ", "BIT_OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"
                        FiltroVar = "OBJ"
                    Case Else
                        FiltroVar = String.Empty
                End Select
            End If
            SelVarInPage = -1
            frmVariabile.ShowDialog()
            ' FlgOK is read after the dialog closes; when it is false the snapshot from the start
            ' is discarded by stepping NumOpUndo back, and the undo/redo controls are refreshed.
            If Not FlgOK Then
                NumOpUndo -= 1
                AggiornaUndoRedo()
            Else
                SalvaUndo(12, False)
            End If

            ' The top item is captured before AggiornaElencoVariabili rebuilds the list, so it
            ' reflects where the user was scrolled.
            SaveTopItem = lwVariabili.TopItem
            AggiornaElencoVariabili()
            ' The page itself is only redrawn when SelectView is 0.
            If SelectView = 0 Then CaricaPagina()
            ' The delete button and menu item follow whether any selection survives the list
            ' refresh.
            btnCancellaVar.Enabled = If(lwVariabili.SelectedItems.Count >= 1, ButtonEnabled.True, ButtonEnabled.False)
            tsmCancellaVar.Enabled = lwVariabili.SelectedItems.Count >= 1
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '***********************************************************************
    ' Selezione della variabile dall'elenco
    '***********************************************************************
    Private Sub lwVariabili_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lwVariabili.SelectedIndexChanged
        Try
            Dim Item As ListViewItem

            ' The tooltip shows Descrizione when it is non-empty and Nome otherwise; with several
            ' rows selected the last enumerated one wins.
            For Each Item In lwVariabili.SelectedItems
                SelectVar = Item.Index
                If ElencoVariabili(SelectVar).Descrizione = String.Empty Then
                    ToolTipHelp.SetToolTip(lwVariabili, ElencoVariabili(SelectVar).Nome)
                Else
                    ToolTipHelp.SetToolTip(lwVariabili, ElencoVariabili(SelectVar).Descrizione)
                End If
            Next
            ' This also runs when the selection is cleared, so a count of 0 disables both delete
            ' controls.
            btnCancellaVar.Enabled = If(lwVariabili.SelectedItems.Count >= 1, ButtonEnabled.True, ButtonEnabled.False)
            tsmCancellaVar.Enabled = lwVariabili.SelectedItems.Count >= 1

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '*******************************************************************
    ' Inserisce la variabile sulla pagina corrente
    '*******************************************************************
    Sub InserisciVariabile(ParIdVar As Integer)
        Dim Int As Integer
        Dim VarPag As StrutturaVariabilePagina

        ' FiltroVar is reset so a filter left by EditVariabile is not still set when the choice
        ' dialog opens.
        FiltroVar = String.Empty
        ' A negative ParIdVar means a new placement at the cursor. Otherwise the variable already
        ' at the cursor is replaced, and SelectVar is preset to ParIdVar before the double-click
        ' dialog opens.
        If ParIdVar < 0 Then
            frmSceltaVariabile.ShowDialog()
        Else
            FlgScelta = True
            SelectVar = ParIdVar
            frmSceltaDoppioClick.ShowDialog()
        End If
        ' A negative SelectVar after the dialog skips every change and both undo snapshots.
        If SelectVar >= 0 Then
            SalvaUndo(2, True)
            If ParIdVar < 0 Then
                ' If the space check fails only the error is shown, yet the undo pair and the page
                ' reload below still run.
                If ControllaSpazioNecessarioVariabile(SelectVar, -1, -1) Then
                    ' The new entry is appended, then filled through index Count - 1 with the
                    ' chosen variable and the cursor's row and column.
                    PaginaText(IdPag).Variabili.Add(New StrutturaVariabilePagina)
                    Int = PaginaText(IdPag).Variabili.Count - 1
                    PaginaText(IdPag).Variabili(Int).IdVar = SelectVar
                    PaginaText(IdPag).Variabili(Int).Riga = CursoreDisplay.Row
                    PaginaText(IdPag).Variabili(Int).Colonna = CursoreDisplay.Col
                Else
                    MessageBox.Show(ResourcesLang(572) & " !", ResourcesLang(264), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' Only the first entry at the cursor position is retargeted; if none matches,
                ' nothing changes but the undo pair is still recorded.
                For Each VarPag In PaginaText(IdPag).Variabili
                    If CursoreDisplay.Row = VarPag.Riga And CursoreDisplay.Col = VarPag.Colonna Then
                        VarPag.IdVar = SelectVar
                        Exit For
                    End If
                Next
            End If
            CheckButtonVar.Checked = True
            CaricaPagina()
            SalvaUndo(2, False)
        End If

    End Sub

    '******************************************************************
    ' Cancella la variabile sulla pagina corrente
    '******************************************************************
    Sub CancellaVariabilePagina(FlgForceDel As Boolean, FlgSaveUndo As Boolean)
        Dim KK As Integer, StrCan As String, LenText As Integer
        ' Without FlgForceDel the prompt names ElencoVariabili(SelVarInPage), so SelVarInPage must
        ' be a valid index before the call.
        If FlgForceDel OrElse MessageBox.Show(ResourcesLang(333) & " Var : " & ElencoVariabili(SelVarInPage).Nome, ResourcesLang(221), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
            For Each VarPag In PaginaText(IdPag).Variabili
                If CursoreDisplay.Row = VarPag.Riga And CursoreDisplay.Col = VarPag.Colonna Then
                    ' The length is computed from the variable's IdVar before the entry is
                    ' removed, because it decides how many characters are blanked.
                    LenText = CalcolaLunghezzaVariabile(VarPag.IdVar)
                    ' Undo is only recorded when FlgSaveUndo is set, so a caller deleting several
                    ' items can manage undo itself.
                    If FlgSaveUndo Then SalvaUndo(2, True)
                    ' Removing from the list being enumerated is followed by Exit For, so the
                    ' enumeration never advances over the changed list.
                    PaginaText(IdPag).Variabili.Remove(VarPag)
                    For KK = 0 To Lingue.Count - 1
                        ' The start offset is Riga * NumCols + Colonna, so with 20 columns, row 1
                        ' and column 5 the blanking starts at offset 25, and a length of 4
                        ' overwrites offsets 25 to 28 with spaces. Each language keeps the rest of
                        ' its own text.
                        StrCan = PaginaText(IdPag).Testo(KK).Substring(0, (VarPag.Riga * Terminale.NumCols) + VarPag.Colonna) & StrDup(LenText, " ")
                        PaginaText(IdPag).Testo(KK) = StrCan & PaginaText(IdPag).Testo(KK).Substring(StrCan.Length)
                    Next
                    CaricaPagina()
                    If FlgSaveUndo Then SalvaUndo(2, False)
                    Exit For
                End If
            Next
        End If
    End Sub
    '*****************************************************************************************
    ' Verifica se è stata premuta una key con una macro assegnata
    '*****************************************************************************************
    Private Sub picDisplay_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles picPagine.MouseDoubleClick
        Dim Key As ParamKey

        Try
            ' When the first ButtonSpec of GroupDisplay is checked, double-clicking keys does
            ' nothing.
            If GroupDisplay.ButtonSpecs(0).Checked = ButtonCheckState.Checked Then
                Exit Sub
            End If
            For Each Key In Terminale.Key
                ' Key rectangles are stored unscaled and multiplied by nZoom, and the tests are
                ' strict. With X1 10, X2 50 and nZoom 1.5 the bounds are 15 and 75, so X 15 misses
                ' and X 16 hits.
                If CInt(Key.X1 * nZoom) < e.X And CInt(Key.X2 * nZoom) > e.X And CInt(Key.Y1 * nZoom) < e.Y And CInt(Key.Y2 * nZoom) > e.Y Then
                    ' Only keys whose Nome appears in Terminale.Key_Macro open the macro dialog;
                    ' in every case Exit For stops after the first key hit.
                    If Terminale.Key_Macro.Contains(Key.Nome) Then
                        ' IndexOf returns the first element equal to Key, and the macro dialog
                        ' works on that index through SelectKey.
                        SelectKey = Terminale.Key.IndexOf(Key)
                        frmMacroPulsante.ShowDialog()
                        ' After the dialog the macro list and LEDs are rebuilt to show the new
                        ' assignment.
                        AggiornaMacroPagina()
                        CheckButtonMacro.Checked = True
                    Else
                        MessageBox.Show(ResourcesLang(546), ResourcesLang(295), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    Exit For
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '*****************************************************************************************
    ' Verifica se il cursore è posizionato sopra una key 
    '*****************************************************************************************
    Private Sub picDisplay_MouseMove(sender As Object, e As MouseEventArgs) Handles picPagine.MouseMove
        Dim Key As ParamKey

        If GroupDisplay.ButtonSpecs(0).Checked = ButtonCheckState.Checked Then
        Else
            ' FlgFindKey starts false on every move; if no key is hit the hand cursor and the
            ' label are cleared.
            FlgFindKey = False
            For Each Key In Terminale.Key
                If CInt(Key.X1 * nZoom) < e.X And CInt(Key.X2 * nZoom) > e.X And CInt(Key.Y1 * nZoom) < e.Y And CInt(Key.Y2 * nZoom) > e.Y Then
                    Cursor.Current = Cursors.Hand
                    lblMoveKey.Image = ImageListIcone16x16.Images(7)
                    lblMoveKey.BackColor = Color.GreenYellow
                    lblMoveKey.Text = Key.Nome & vbCrLf & Key.Operando
                    ' The label goes below the key if it fits inside picPagine; otherwise it goes
                    ' above. With a scaled Y2 of 300, a label height of 40 and a picture height of
                    ' 320, 340 is not below 320, so Top becomes the scaled Y1 minus 40.
                    If CInt(Key.Y2 * nZoom) + lblMoveKey.Height < picPagine.Height Then
                        lblMoveKey.Top = CInt(Key.Y2 * nZoom)
                    Else
                        lblMoveKey.Top = CInt(Key.Y1 * nZoom) - lblMoveKey.Height
                    End If
                    ' The label sits to the left of the key unless that would cross the left edge,
                    ' in which case it starts at the key's left edge.
                    If CInt(Key.X1 * nZoom) - lblMoveKey.Width < 0 Then
                        lblMoveKey.Left = CInt(Key.X1 * nZoom)
                    Else
                        lblMoveKey.Left = CInt(Key.X1 * nZoom) - lblMoveKey.Width
                    End If
                    lblMoveKey.Visible = True
                    lblMoveKey.BringToFront()
                    FlgFindKey = True
                    Exit For
                End If
            Next
            If Not FlgFindKey Then
                Cursor.Current = Cursors.Default
                lblMoveKey.Visible = False
            End If
        End If
    End Sub
    '****************************************************************************
    ' Aggiorna la visualizzazione della pagina col link ad altre pagine
    '****************************************************************************
    Sub AggiornaMacroPagina()
        Try
            Dim Int As Integer
            Dim Str As String
            Dim x As ListViewItem
            Dim Ctrl As Control

            Int = 0
            ' Both lists are cleared and every picLed box hidden before the SelectView check, so
            ' with SelectView 1 the view is left empty.
            lwMacro.Items.Clear()
            dgvLinkPagina.Rows.Clear()
            'Pulisce i led sulla pagina
            For Each Ctrl In picPagine.Controls
                If TypeOf Ctrl Is PictureBox Then
                    If Ctrl.Name.Contains("picLed") Then Ctrl.Visible = False
                End If
            Next

            If SelectView = 1 Then Exit Sub

            If Terminale.Display.ToUpper <> "NONE" Then
                ' For a graphic display with no physical keys, type 17 page objects are listed in
                ' order as KEY, Separatore and a two-digit count from 01. Only KeyTouch(0) is
                ' read, and the last column is always "x".
                If Terminale.Display.ToUpper = "GRAPHIC" And Terminale.Key.Count = 0 Then
                    Int = 0
                    For Each Obj In PaginaGraph(IdPag).Oggetto
                        If Obj.Tipo = 17 Then
                            Int += 1
                            Str = "KEY" & Separatore & Int.ToString.PadLeft(2, "0")
                            x = New ListViewItem({Str, Obj.KeyTouch(0).Macro(0), Obj.KeyTouch(0).PaginaDATA(0), Obj.KeyTouch(0).ValoreBit(0),
                                                      Obj.KeyTouch(0).Macro(1), Obj.KeyTouch(0).PaginaDATA(1), Obj.KeyTouch(0).ValoreBit(1), "x"})
                            lwMacro.Items.Add(x)
                            ' Macro(0) set to MAC_PAGE yields a grid row tagged "P" and Macro(1)
                            ' one tagged "R", so a key with both gets two rows.
                            If Obj.KeyTouch(0).Macro(0) = "MAC_PAGE" Then
                                dgvLinkPagina.Rows.Add(New Object() {ImageListIcone16x16.Images(7), Str, "P", Obj.KeyTouch(0).PaginaDATA(0), ResourcesLang(295), ResourcesLang(389)})
                            End If
                            If Obj.KeyTouch(0).Macro(1) = "MAC_PAGE" Then
                                dgvLinkPagina.Rows.Add(New Object() {ImageListIcone16x16.Images(7), Str, "R", Obj.KeyTouch(0).PaginaDATA(1), ResourcesLang(295), ResourcesLang(389)})
                            End If
                        End If
                    Next
                Else
                    Dim Pulsanti As List(Of StrutturaPulsante)

                    ' TEXT displays use the text page's buttons and every other display uses the
                    ' graphic page's.
                    Pulsanti = If(Terminale.Display.ToUpper = "TEXT", PaginaText(IdPag).Pulsanti, PaginaGraph(IdPag).Pulsanti)
                    For Each Pulsante In Pulsanti
                        ' The LED column reads StatoLed from Pulsanti at the index RealLedTag
                        ' returns, which need not be the current button.
                        Dim NumKey As Integer = RealLedTag(Pulsante.IdKey)
                        x = New ListViewItem({Pulsante.Nome, Pulsante.Macro(0), Pulsante.PaginaDATA(0), Pulsante.ValoreBit(0),
                                                      Pulsante.Macro(1), Pulsante.PaginaDATA(1), Pulsante.ValoreBit(1), If(Pulsanti(NumKey).StatoLed, "ON", "OFF")})
                        lwMacro.Items.Add(x)
                        If Pulsante.Macro(0) = "MAC_PAGE" Then
                            dgvLinkPagina.Rows.Add(New Object() {ImageListIcone16x16.Images(7), Pulsante.Nome, "P", Pulsante.PaginaDATA(0), ResourcesLang(295), ResourcesLang(389)})
                        End If
                        If Pulsante.Macro(1) = "MAC_PAGE" Then
                            dgvLinkPagina.Rows.Add(New Object() {ImageListIcone16x16.Images(7), Pulsante.Nome, "R", Pulsante.PaginaDATA(1), ResourcesLang(295), ResourcesLang(389)})
                        End If
                        ' The row is highlighted when either macro is anything other than
                        ' MAC_NULL.
                        If Pulsante.Macro(0) <> "MAC_NULL" Or Pulsante.Macro(1) <> "MAC_NULL" Then
                            'Imposta lo sfondo per le key con una macro assegnata
                            lwMacro.Items(lwMacro.Items.Count - 1).ForeColor = Color.Black
                            lwMacro.Items(lwMacro.Items.Count - 1).BackColor = Color.GreenYellow
                        End If
                        ' Int is the button's position in the list and serves both as the
                        ' Terminale.Key index and as the picLed name suffix. The fourth button
                        ' drives Terminale.Key(3) and the box named picLed3, shown only if that
                        ' key has Led set.
                        For Each Ctrl In picPagine.Controls
                            If TypeOf Ctrl Is PictureBox Then
                                Dim picBox As PictureBox
                                picBox = Ctrl
                                If Terminale.Key(Int).Led AndAlso picBox.Name = "picLed" & Int.ToString Then
                                    picBox.Visible = True
                                    picBox.Location = New Point(CInt(Terminale.Key(Int).X_Led * nZoom), CInt(Terminale.Key(Int).Y_Led * nZoom))
                                    picBox.Size = New Size(CInt(CInt(Terminale.Dim_Led) * nZoom), CInt(CInt(Terminale.Dim_Led) * nZoom))
                                    ' An LED that is off keeps its box visible but with no image.
                                    picBox.Image = If(Pulsante.StatoLed, My.Resources.Led_On, Nothing)
                                    picBox.SizeMode = PictureBoxSizeMode.StretchImage
                                    picBox.BringToFront()
                                    Exit For
                                End If
                            End If
                        Next
                        Int += 1
                    Next
                End If
                ' The scroll bars and status strip are brought forward again because the LED boxes
                ' were just brought to the front.
                Cursor.Current = Cursors.Default
                lblMoveKey.Visible = False
                picPagine.Refresh()
                VScrollPagine.BringToFront()
                HScrollPagine.BringToFront()
                StatusStripPagine.BringToFront()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' FlgOK is cleared on error so code reading it afterwards sees a failure.
            FlgOK = False
        End Try
    End Sub
    '***************************************************************************************
    ' Attiva/Disattiva il led in preview
    '***************************************************************************************
    Private Sub Led_Click(sender As Object, e As EventArgs)
        Dim PicLed As PictureBox

        ' The clicked box's Tag is compared with each button's IdKey. The first match has its LED
        ' state toggled and the whole macro view rebuilt, which redraws the box.
        PicLed = sender
        For Each Pulsante In If(Terminale.Display.ToUpper = "TEXT", PaginaText(IdPag).Pulsanti, PaginaGraph(IdPag).Pulsanti)
            If Pulsante.IdKey = CInt(PicLed.Tag) Then
                Pulsante.StatoLed = Not Pulsante.StatoLed
                AggiornaMacroPagina()
                Exit For
            End If
        Next

    End Sub
End Class
