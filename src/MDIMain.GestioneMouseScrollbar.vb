' Handles mouse, splitter, scroll-bar and context-menu events of the main form across its views:
' text or alarm page editing (SelectView 0 and 1), ladder networks (2) and function blocks (any
' other value). Key selections from the macro list or the link grid are resolved into SelectKey or
' OggettiSelezionati before frmMacroPulsante opens modally, and AggiornaMacroPagina refreshes
' afterwards. Page scrolling works by moving picPagine to the negated scroll-bar values, with
' AggiornaScrollBar recomputing ranges whenever the layout changes. Edits run between SalvaUndo(2,
' True) and SalvaUndo(2, False). Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits KryptonForm

#Region "Gestione mouse"

    ''' <summary>
    ''' The sender's Tag is read as an index into the current page's buttons. The first key in
    ''' Terminale.Key whose name matches that button drives a floating label showing the LED's
    ''' operand, placed next to the key's LED position scaled by nZoom.
    ''' </summary>
    Private Sub Led_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim Led As PictureBox = sender
        For Each Key As ParamKey In Terminale.Key
            Dim Pulsanti As List(Of StrutturaPulsante)

            If Terminale.Display.ToUpper = "TEXT" Then
                Pulsanti = PaginaText(IdPag).Pulsanti
            Else
                Pulsanti = PaginaGraph(IdPag).Pulsanti
            End If

            ' AndAlso stops evaluation when the index is out of range, so Pulsanti is never
            ' indexed past its end.
            If CInt(Led.Tag) < Pulsanti.Count AndAlso Key.Nome = Pulsanti(CInt(Led.Tag)).Nome Then
                Cursor.Current = Cursors.Hand
                lblMoveKey.Image = ImageListIcone16x16.Images(6) 'Icona della DefKey
                lblMoveKey.BackColor = Color.LemonChiffon

                Dim Ind As Integer = 0
                Dim LedPos As Integer = 0
                For i As Integer = 0 To NumLED - 1
                    LedPos = Terminale.Leds.IndexOf(",", Ind)
                    ' The label text is set only when some LED slot i maps through RealLedTag to
                    ' this tag; otherwise lblMoveKey keeps whatever text it already had.
                    If RealLedTag(i) = CInt(Led.Tag) Then 'il campo foto comprende solo le foto ed i led non le definz.
                        ' The address number is Tag + 1 padded to two digits, so Tag 4 gives "05"
                        ' and Tag 12 gives "13".
                        Dim Indirizzo As String = "LED" & Separatore & (CInt(Led.Tag) + 1).ToString.PadLeft(2, "0")
                        If IdOperandi.ContainsKey(Indirizzo) Then
                            ' Address and symbol appear on two lines only when the symbol is
                            ' non-empty and differs from the address; otherwise just the address
                            ' is shown.
                            If ElencoOperandi(IdOperandi(Indirizzo)).Simbolico <> String.Empty And ElencoOperandi(IdOperandi(Indirizzo)).Simbolico <> ElencoOperandi(IdOperandi(Indirizzo)).Indirizzo Then
                                lblMoveKey.Text = ElencoOperandi(IdOperandi(Indirizzo)).Indirizzo & ControlChars.NewLine & ElencoOperandi(IdOperandi(Indirizzo)).Simbolico
                            Else
                                lblMoveKey.Text = (ElencoOperandi(IdOperandi(Indirizzo)).Indirizzo)
                            End If
                        Else
                            ' Addresses missing from IdOperandi fall back to the key's name and
                            ' operand.
                            lblMoveKey.Text = (Key.Nome) & " " & (Key.Operando)
                        End If
                        Exit For
                    End If
                    Ind = LedPos + 1
                Next
                ' The label goes below the LED when it fits inside picPagine, otherwise above it.
                ' Example: Y_Led 100, nZoom 2, picLed0 height 10, label height 30, picPagine
                ' height 250 gives 200 + 20 + 30 = 250, not below 250, so Top = 200 - 30 = 170.
                If (CInt(Key.Y_Led * nZoom + (picLed0.Height * nZoom))) + lblMoveKey.Height < (Me.picPagine.Height) Then
                    lblMoveKey.Top = (CInt(Key.Y_Led * nZoom + (picLed0.Height)))
                Else
                    lblMoveKey.Top = (CInt(Key.Y_Led * nZoom) - (lblMoveKey.Height))
                End If
                ' The label normally ends at the LED's scaled X; if that would start left of 0 it
                ' begins at X instead. Example: X_Led 20, nZoom 2, width 60 gives 40 - 60 < 0, so
                ' Left = 40.
                If ((CInt(Key.X_Led * nZoom)) - (lblMoveKey.Width) < 0) Then
                    lblMoveKey.Left = (CInt(Key.X_Led * nZoom))
                Else
                    lblMoveKey.Left = ((CInt(Key.X_Led * nZoom)) - (lblMoveKey.Width))
                End If
                lblMoveKey.Visible = True
                lblMoveKey.BringToFront()
                ' Set here once a key is found; this method never clears it.
                FlgFindKey = True
                Exit For
            End If
        Next
    End Sub


    Private Sub lwMacro_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lwMacro.MouseDoubleClick
        Try
            ' With no key definitions, keys are the Tasto objects on the graphic page, named by
            ' their order of appearance: the third Tasto object gets the number "03".
            If Terminale.Display.ToUpper = "GRAPHIC" And Terminale.Key.Count = 0 Then 'Caso particolare, le DefKey non sono definite nel sistema

                For Each itmX As System.Windows.Forms.ListViewItem In lwMacro.SelectedItems

                    Dim ContKey As Integer = 0

                    For Each Ogg As StrutturaOggetto In PaginaGraph(IdPag).Oggetto
                        If Ogg.Tipo = TipoComponente.Tasto Then
                            ContKey += 1
                            Dim NomeKey As String = "KEY" & Separatore & (ContKey).ToString.PadLeft(2, "0")
                            If NomeKey = itmX.Text Then ' se le word sono uguali allora č la word che voglio
                                ' ReDim Preserve to a single slot leaves only this object
                                ' selected; with several selected list items the last match wins.
                                ReDim Preserve OggettiSelezionati(0)
                                OggettiSelezionati(0) = Ogg.IdObj
                                Exit For
                            End If
                        End If
                    Next
                Next

            Else

                For Each itmX As System.Windows.Forms.ListViewItem In lwMacro.SelectedItems

                    ' With several selected items the last one's index is kept.
                    SelectKey = itmX.Index

                Next
            End If

            ' Selection state is set before the modal dialog opens, and the page macros refresh
            ' only after it closes.
            frmMacroPulsante.ShowDialog()

            AggiornaMacroPagina()

            CheckButtonMacro.Checked = True

        Catch ex As Exception

            ' Any failure while resolving or editing is shown to the user rather than propagated.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub dgvLinkPagina_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLinkPagina.CellClick
        Dim CurrentRow As Integer = dgvLinkPagina.CurrentCellAddress.Y

        ' Only the Sel and LinkPageAction columns react; clicks elsewhere do nothing.
        Select Case dgvLinkPagina.CurrentCellAddress.X
            Case grp.Sel
                ApriPulsante() 'Procedura carica macro per ora
                ' The clicked row is reselected after the dialog and refresh finish.
                dgvLinkPagina.Rows(CurrentRow).Selected = True
            Case grp.LinkPageAction

                ' The page id comes from the fourth cell of the first selected row, then the
                ' display is rebuilt for that page.
                IdPag = dgvLinkPagina.SelectedRows(0).Cells(3).Value.ToString  'IdLink

                AggiornaDisplay()

            Case Else
        End Select

    End Sub

    Private Sub dgvLinkPagina_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvLinkPagina.MouseDoubleClick
        Dim CurrentRow As Integer = dgvLinkPagina.CurrentCellAddress.Y
        ApriPulsante()
        dgvLinkPagina.Rows(CurrentRow).Selected = True
    End Sub

    Private Sub ApriPulsante()
        Try
            ' -1 marks "no key found" and is tested after the search.
            SelectKey = -1
            For Each DgvRowX As DataGridViewRow In dgvLinkPagina.SelectedRows

                If Terminale.Display.ToUpper = "GRAPHIC" And Terminale.Key.Count = 0 Then 'Caso particolare, le DefKey non sono definite nel sistema

                    Dim ContKey As Integer = 0

                    For Each Ogg As StrutturaOggetto In PaginaGraph(IdPag).Oggetto
                        If Ogg.Tipo = TipoComponente.Tasto Then
                            ContKey += 1
                            Dim NomeKey As String = "KEY" & Separatore & (ContKey).ToString.PadLeft(2, "0")
                            If NomeKey = DgvRowX.Cells(grp.Nome).Value.ToString Then ' se le word sono uguali allora č la word che voglio
                                ReDim Preserve OggettiSelezionati(0)
                                OggettiSelezionati(0) = Ogg.IdObj

                                ' In this case SelectKey holds the object id rather than a button
                                ' id.
                                SelectKey = Ogg.IdObj

                                Exit For
                            End If
                        End If
                    Next
                Else

                    Dim Pulsanti As List(Of StrutturaPulsante)

                    If Terminale.Display.ToUpper = "TEXT" Then
                        Pulsanti = PaginaText(IdPag).Pulsanti
                    Else
                        Pulsanti = PaginaGraph(IdPag).Pulsanti
                    End If

                    For Each DefKeyX As StrutturaPulsante In Pulsanti
                        If DefKeyX.Nome = DgvRowX.Cells(grp.Nome).Value.ToString Then
                            ' Otherwise SelectKey holds the IdKey of the button whose name matches
                            ' the row's name cell.
                            SelectKey = DefKeyX.IdKey
                            Exit For
                        End If
                    Next

                End If
                ' Only the first selected row is processed.
                Exit For
            Next

            ' With no match the user gets an error and the dialog is not opened.
            If SelectKey < 0 Then
                MessageBox.Show(ResourcesLang(664), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            frmMacroPulsante.ShowDialog()

            AggiornaMacroPagina()

        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub MainSplitContainerVertical_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitContainerVertical.SplitterMoved
        ' Scroll ranges are recomputed both while and after each splitter drag so the page stays
        ' reachable at every panel size.
        AggiornaScrollBar()
    End Sub

    Private Sub MainSplitContainerVertical_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterCancelEventArgs) Handles MainSplitContainerVertical.SplitterMoving
        AggiornaScrollBar()
    End Sub

    Private Sub MainSplitContainerHorizontal_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitContainerHorizontal.SplitterMoved
        ' The horizontal splitter also changes the tools area, so its scroll bar is reconfigured
        ' before the page bars.
        ImpostaVisualizzazioneHScrollBarStrumenti()
        AggiornaScrollBar()
    End Sub

    Private Sub MainSplitContainerHorizontal_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterCancelEventArgs) Handles MainSplitContainerHorizontal.SplitterMoving
        AggiornaScrollBar()
    End Sub

    Private Sub SplitContainerDisplay_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainerDisplay.SplitterMoved
        AggiornaScrollBar()
    End Sub

    Private Sub SplitContainerDisplay_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterCancelEventArgs) Handles SplitContainerDisplay.SplitterMoving
        AggiornaScrollBar()
    End Sub

    Private Sub Gestione_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        ' Without a loaded terminal there is nothing to scroll.
        If Terminale Is Nothing Then
            Exit Sub
        End If

        ' One wheel notch on a page moves it by the zoomed bar height.
        Dim Scroll As Integer = Terminale.Zoom * ALTEZZA_BAR

        ' The ladder view scrolls one unit per notch instead.
        If SelectView = 2 Then 'LADDER
            If VScroll_Ladder.Visible = True Then
                ' Any negative delta scrolls down. Every other delta scrolls up.
                If e.Delta < 0 Then
                    ' The step is clamped at the ends: with Maximum 10 and Value 9, 9 < 9 fails,
                    ' so Value becomes 10.
                    If VScroll_Ladder.Value < (VScroll_Ladder.Maximum - 1) Then
                        VScroll_Ladder.Value += 1
                    Else
                        VScroll_Ladder.Value = VScroll_Ladder.Maximum
                    End If
                Else
                    If VScroll_Ladder.Value > (VScroll_Ladder.Minimum + 1) Then
                        VScroll_Ladder.Value -= 1
                    Else
                        VScroll_Ladder.Value = VScroll_Ladder.Minimum
                    End If
                End If
            End If
        Else
            If VScrollPagine.Visible = True Then
                If e.Delta < 0 Then
                    ' Example with Scroll 40 and Maximum 400: Value 370 is not below 360, so it
                    ' jumps to 400 instead of passing the limit.
                    If VScrollPagine.Value < (VScrollPagine.Maximum - Scroll) Then
                        VScrollPagine.Value += Scroll
                    Else
                        VScrollPagine.Value = VScrollPagine.Maximum
                    End If
                Else
                    If VScrollPagine.Value > (VScrollPagine.Minimum + Scroll) Then
                        VScrollPagine.Value -= Scroll
                    Else
                        VScrollPagine.Value = VScrollPagine.Minimum
                    End If
                End If

                ' Moving the picture up by the scroll value reveals its lower part.
                picPagine.Top = -(VScrollPagine.Value)

                AggiornaPosizioneDisplay()
            End If
        End If
    End Sub

#End Region

#Region "Gestione Scrollbar"

    Public Sub AggiornaScrollBar()

        ' Only page views use these bars; other views are redrawn through AggiornaDisplay.
        If (SelectView = 0 Or SelectView = 1) Then

            ' The vertical bar is needed only when the picture is taller than the panel minus the
            ' horizontal bar's height.
            If picPagine.Height <= (SplitContainerDisplay.Panel1.Height - HScrollPagine.Height) Then 'Possibile entri VScrollBar
                VScrollPagine.Visible = False
                ' Resetting Value and Top keeps a hidden bar from leaving the picture offset.
                VScrollPagine.Value = 0
                picPagine.Top = 0
            Else
                VScrollPagine.Visible = True
                VScrollPagine.Minimum = 0
                ' The range is the overflow plus the status strip and 8 pixels. Example: picture
                ' 600, panel 500, horizontal bar 17, strip 22 gives 600 - 483 + 22 + 8 = 147.
                VScrollPagine.Maximum = (picPagine.Height - (SplitContainerDisplay.Panel1.Height - HScrollPagine.Height)) + StatusStripPagine.Height + 8
                ' The existing Value is kept and reapplied, so the view stays where it was.
                picPagine.Top = -(VScrollPagine.Value)
            End If

            If picPagine.Width <= (SplitContainerDisplay.Panel1.Width - VScrollPagine.Width) Then 'Possibile entri HScrollBar
                HScrollPagine.Visible = False
                HScrollPagine.Value = 0
                picPagine.Left = 0
            Else
                HScrollPagine.Visible = True
                HScrollPagine.Minimum = 0
                ' The horizontal range adds ALTEZZA_BAR to the width overflow.
                HScrollPagine.Maximum = (picPagine.Width - (SplitContainerDisplay.Panel1.Width - VScrollPagine.Width)) + ALTEZZA_BAR
                picPagine.Left = -(HScrollPagine.Value)
            End If

        Else
            AggiornaDisplay()
        End If

    End Sub

    Private Sub VScrollPagine_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollPagine.Scroll
        ' When the picture is already at the bar's position it is not moved again.
        If picPagine.Top = -(VScrollPagine.Value) Then
            Exit Sub
        End If
        picPagine.Top = -(VScrollPagine.Value)
    End Sub

    Private Sub HScrollPagine_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollPagine.Scroll
        If picPagine.Left = -(HScrollPagine.Value) Then
            Exit Sub
        End If
        picPagine.Left = -(HScrollPagine.Value)
    End Sub

#End Region

    Private Sub tsmiOpzioniPagina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiOpzioniPagina.Click
        If SelectView = 0 Or SelectView = 1 Then

            ' Tells the options dialog which page kind is being edited: 0 for SelectView 0, 1
            ' otherwise.
            ImgBackRichiesta = If(SelectView = 0, 0, 1)
            frmOpzioniPagina.ShowDialog()

        Else

            If Terminale.Programmazione = True Then

                Try
                    ' The settings dialog runs between the two undo calls so its changes can be
                    ' undone as one step.
                    SalvaUndo(2, True)

                    If SelectView = 2 Then
                        ' The Tag text after its first three characters is parsed as the network
                        ' id; a Tag whose remainder is "12" gives 12.
                        IdNet = CInt(dgvNetwork.Tag.ToString.Substring(3))

                        frmImpostazioniNetwork.ShowDialog()
                    Else
                        IdFB = CInt(dgvNetwork.Tag.ToString.Substring(3))

                        frmImpostazioniNetwork.ShowDialog()
                    End If

                    SalvaUndo(2, False)

                Catch ex As Exception

                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Else
                ' Outside programming mode the instruction list is regenerated to a temporary file
                ' and loaded into both text boxes, only when generation reports success.
                If ApriFileListaIstruzioni() Then
                    rtbListaIstruzioni.LoadFile(WorkDirectory & "\Resources\TmpIstructionList.txt", RichTextBoxStreamType.PlainText)
                    rtbListaIstruzioniSmall.LoadFile(WorkDirectory & "\Resources\TmpIstructionList.txt", RichTextBoxStreamType.PlainText)
                End If

            End If
        End If
    End Sub

    Private Sub Elimina_ContextMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmiElimina.Click

        If SelectView = 2 Then
            CancellaSelezioneNetwork(True, False)
        Else

            If Terminale.Display = "GRAPHIC" Then

                If OggettiSelezionati.Count > 0 Then
                    ' Only a Yes answer deletes; No and Cancel leave the objects untouched.
                    If (MessageBox.Show(ResourcesLang(649), ResourcesLang(23), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        SalvaUndo(2, True)
                        CancellaOggettiSelezionati()
                        SalvaUndo(2, False)
                    End If
                End If

            Else
                SalvaUndo(2, True)
                ' In a page with a variable selected, the variable is removed; otherwise the
                ' character under the cursor is blanked.
                If SelectView = 0 AndAlso SelVarInPage >= 0 Then
                    CancellaVariabilePagina(False, False)
                Else
                    ' Linear position in the row-major text: Row 2, Col 5 with 20 columns gives
                    ' 45.
                    Dim TxtPos As Integer = CursoreDisplay.Row * Terminale.NumCols + CursoreDisplay.Col
                    If SelectView = 0 Then
                        ' The character is replaced by a space rather than removed, so the text
                        ' keeps its length and later characters keep their screen positions.
                        PaginaText(IdPag).Testo(SelLang) = PaginaText(IdPag).Testo(SelLang).Substring(0, TxtPos) & " " & PaginaText(IdPag).Testo(SelLang).Substring((TxtPos + 1))
                        CaricaPagina()
                    ElseIf SelectView = 1 Then
                        AllarmeText(IdAlr).Testo(SelLang) = AllarmeText(IdAlr).Testo(SelLang).Substring(0, TxtPos) & " " & AllarmeText(IdAlr).Testo(SelLang).Substring((TxtPos + 1))
                        CaricaAllarme()
                    End If
                End If
                SalvaUndo(2, False)
            End If
        End If

    End Sub

    Private Sub dgvNetwork_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvNetwork.Scroll

        ' The grid reports -1 when no row is displayed, which cannot be assigned to the other
        ' grid.
        If dgvNetwork.FirstDisplayedScrollingRowIndex >= 0 Then
            dgvCommLinea.FirstDisplayedScrollingRowIndex = dgvNetwork.FirstDisplayedScrollingRowIndex
        End If

        ' dgvCommLinea is kept scrolled in step with the network grid.
        RefreshNetVisibile()

    End Sub

    Sub Network_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvNetwork.SelectionChanged

        Try
            ' Selection changes raised while loading are ignored.
            If FlgOnLoad = True Then
                Exit Sub
            End If

            ' A pending FlgEnter forces the selection back to the cursor cell once, then clears
            ' the flag.
            If FlgEnter Then
                dgvNetwork.Item(CursoreLadder.Col, CursoreLadder.Row).Selected = True
                dgvNetwork.CurrentCell = dgvNetwork.Item(CursoreLadder.Col, CursoreLadder.Row)
                FlgEnter = False
            End If

            If CursoreLadder Is Nothing Then
                Exit Sub
            End If

            If dgvNetwork.SelectedCells.Count = 0 Then
                Exit Sub
            End If

            ' The cursor becomes the bounding rectangle of all selected cells. Example: cells at
            ' (row 2, col 3) and (row 4, col 1) give Col 1, Row 2, DimCol 3, DimRow 3.
            Dim MinSelezRow As Integer = 999999
            Dim MaxSelezRow As Integer = 0
            Dim MinSelezCol As Integer = 999999
            Dim MaxSelezCol As Integer = 0
            For Each SelezX As DataGridViewCell In dgvNetwork.SelectedCells
                If MinSelezRow > SelezX.RowIndex Then
                    MinSelezRow = SelezX.RowIndex
                End If
                If MaxSelezRow < SelezX.RowIndex Then
                    MaxSelezRow = SelezX.RowIndex
                End If
                If MinSelezCol > SelezX.ColumnIndex Then
                    MinSelezCol = SelezX.ColumnIndex
                End If
                If MaxSelezCol < SelezX.ColumnIndex Then
                    MaxSelezCol = SelezX.ColumnIndex
                End If
            Next

            CursoreLadder.Col = MinSelezCol
            CursoreLadder.Row = MinSelezRow
            CursoreLadder.DimCol = (MaxSelezCol - MinSelezCol) + 1
            CursoreLadder.DimRow = (MaxSelezRow - MinSelezRow) + 1

            Dim FBSave As StrutturaComponente
            ' -1 means no function block is under the cursor.
            FBSaveR = -1
            If SelectView = 2 Then
                FBSave = Network(IdNet).Componenti(CursoreLadder.Row)(CursoreLadder.Col)
                ' In network view a function block at the top-left cell is remembered and shown;
                ' any other component closes the function block window.
                If FBSave.Strumento = TipoComponente.FunctionBlock Then
                    FBSaveR = CursoreLadder.Row
                    FBSaveC = CursoreLadder.Col

                    AggiornaVisualizzaFunctionBlock(FBSave)
                Else
                    frmFunctionBlock.Close()
                End If
            Else
                FBSave = FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(CursoreLadder.Col)
                frmFunctionBlock.Close()
            End If

            ' A rectangle reaching past the network or function block size resets the cursor to a
            ' 1x1 cell at the origin and skips the redraw.
            If CursoreLadder.Col + CursoreLadder.DimCol > (If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X)) Or CursoreLadder.Row + CursoreLadder.DimRow > (If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)) Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1

                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
                Exit Sub
            End If

            AggiornaCursoreLadder(False, FBSave)
            AggiornaPosizioneCursore()

        Catch ex As Exception
            ' Any error also resets the cursor to the origin, when one exists.
            If CursoreLadder IsNot Nothing Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1

                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        End Try

    End Sub

End Class
