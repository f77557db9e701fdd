' Option Compare Text makes string comparisons such as Modo = "IMAGE" case-insensitive. The code
' edits the objects of the button being designed, TastoTouchSelezionato.TextTouch, on the PicTesto
' canvas, with positions scaled by nZoom and optionally snapped to the Terminale grid. MouseDown
' hit-tests the objects or places a new one and sets TextSelezionato and StartPoint. MouseMove
' reads those values to drag the selection while clipping the cursor, and MouseUp releases the
' clip and snaps the final position. Cut, copy and paste go through the single
' CopiaTastoTouchSelezionato slot. The scrollbars, wheel, shape picker and button-type radios
' adjust the canvas, and nearly every handler ends by redrawing through DisegnaOggettiKey.
Option Compare Text

Imports System.Windows

Partial Public Class frmMacroPulsante
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


#Region "Procedure Key"
    ''' <summary>
    ''' Only the left button acts. ToolKey 0 selects, 1 deletes the object hit, 2 places text and 12
    ''' places an image. In select mode StartPoint becomes the grab offset in screen pixels: with an
    ''' object at X=10, nZoom=2 and a click at e.X=25, StartPoint.X = 25 - 20 = 5.
    ''' </summary>
    Private Sub PicImmagini_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicTesto.MouseDown
        Dim Index As Integer
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Dim pic As PictureBox = CType(sender, Windows.Forms.PictureBox)
        Dim TastoTouchNuovo As New StrutturaTestoKeyTouch

        Try
            ' Cleared first, so a click on empty canvas, or with any placement tool, leaves
            ' nothing selected unless a hit or a new object sets it again.
            TextSelezionato = -1
            Select Case ToolKey
                Case 0, 1
                    'Rilevazione Oggetto Selezionato
                    For Index = 0 To TastoTouchSelezionato.TextTouch.Count - 1 ' tutti gli oggetti presenti nella pagina
                        If e.X > CInt(TastoTouchSelezionato.TextTouch(Index).X * nZoom) And e.X < CInt((TastoTouchSelezionato.TextTouch(Index).X + TastoTouchSelezionato.TextTouch(Index).Testo(SelLang).Width) * nZoom) And _
                            e.Y > CInt(TastoTouchSelezionato.TextTouch(Index).Y * nZoom) And e.Y < CInt((TastoTouchSelezionato.TextTouch(Index).Y + TastoTouchSelezionato.TextTouch(Index).Height) * nZoom) Then
                            TextSelezionato = Index
                            StartPoint.X = e.X - CInt(TastoTouchSelezionato.TextTouch(Index).X * nZoom)
                            StartPoint.Y = e.Y - CInt(TastoTouchSelezionato.TextTouch(Index).Y * nZoom)
                            Exit For
                        End If
                    Next
                    ' Tool 1 passes the hit object to CancellaOggettoGraph through
                    ' TextSelezionato.
                    If ToolKey = 1 Then
                        If TextSelezionato >= 0 Then
                            CancellaOggettoGraph(False)
                        End If
                    End If
                    If TextSelezionato >= 0 Then
                        ' Shows logical, unzoomed coordinates padded to three digits, e.g. X=7
                        ' shows as "007".
                        lblPosition.Text = "Object : X = " & TastoTouchSelezionato.TextTouch(TextSelezionato).X.ToString.PadLeft(3, "0"c) & " ; Y =" & TastoTouchSelezionato.TextTouch(TextSelezionato).Y.ToString.PadLeft(3, "0"c)

                    End If

                Case 2, 12

                    ' Here StartPoint is a logical position, not an offset. CInt rounds half to
                    ' even, so e.X=45 with nZoom=2 gives 22.
                    StartPoint.X = CInt(e.X / nZoom)
                    StartPoint.Y = CInt(e.Y / nZoom)


                    ' Snapping applies when DisplayColori is off, or when it is on and
                    ' chkInGriglia is unchecked. Integer division floors to the grid, so 22 with
                    ' Griglia_X=8 becomes 16. A zero grid size throws and lands in the Catch.
                    If Terminale.DisplayColori = False Or (Terminale.DisplayColori = True And MDIMain.chkInGriglia.Checked = False) Then
                        StartPoint.X = (StartPoint.X \ Terminale.Griglia_X) * Terminale.Griglia_X
                        StartPoint.Y = (StartPoint.Y \ Terminale.Griglia_Y) * Terminale.Griglia_Y
                    End If

                    If ToolKey = 2 Then
                        ' FlgTextTouch is set before the modal frmInputTesto opens. This method
                        ' adds no object on this path, and the label updates only after the dialog
                        ' closes.
                        FlgTextTouch = True
                        frmInputTesto.ShowDialog()
                        Me.lblPosition.Text = "Object : X = " & StartPoint.X.ToString.PadLeft(3, "0"c) & " ; Y =" & StartPoint.Y.ToString.PadLeft(3, "0"c)
                    Else

                        Dim pathname As String = Funzioni_Grafiche.RichiestaNomeFileBmpArchivio()
                        ' An empty path or a failed space check aborts before any undo snapshot.
                        ' Exit Sub inside the Try skips the redraw at the end, so each abort
                        ' redraws first.
                        If pathname = String.Empty Then
                            DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
                            Exit Sub
                        End If
                        If ControllaSpazioNecessarioImmaginePulsante(pathname, StartPoint.X, StartPoint.Y, False) = False Then
                            DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
                            Exit Sub
                        End If

                        ' The SalvaUndo(2, True) and SalvaUndo(2, False) calls bracket the append
                        ' and fill of the new object.
                        SalvaUndo(2, True)

                        TastoTouchSelezionato.TextTouch.Add(New StrutturaTestoKeyTouch)
                        With TastoTouchSelezionato.TextTouch(TastoTouchSelezionato.TextTouch.Count - 1)
                            ' The new object is appended, so IdText equals its list index, and it
                            ' becomes the selection. Its position comes from Img_Dim_X/Img_Dim_Y
                            ' rather than StartPoint.
                            .IdText = TastoTouchSelezionato.TextTouch.Count - 1
                            TextSelezionato = TastoTouchSelezionato.TextTouch.Count - 1
                            .Testo = New Dictionary(Of Integer, StrutturaTestoGraph)
                            .X = Img_Dim_X
                            .Y = Img_Dim_Y
                            ' Every language index from 0 to Lingue.Count-1 gets an entry with
                            ' empty text, the current colors and the width of ImageLibKer. Other
                            ' code indexes Testo by these keys.
                            For n = 0 To Lingue.Count - 1
                                .Testo.Add(n, New StrutturaTestoGraph)
                                .Testo(n).Testo = String.Empty
                                .Testo(n).ForeColor = Me.lblForeColor.BackColor
                                .Testo(n).BackColor = Me.lblBackColor.BackColor
                                .Testo(n).FontText = 0
                                .Testo(n).Width = ImageLibKer.Width
                            Next
                            .Height = ImageLibKer.Height
                            ImageBmp = ImageLibKer
                            frmWait.Show()
                            frmWait.lblMessaggio.Text = ResourcesLang(627)
                            frmWait.Refresh()
                            ' The bitmap is converted to a pixel string, and the ID found for that
                            ' string is stored as text in DimCarattere. Modo "IMAGE" is the marker
                            ' that PulisciPulsante tests.
                            Dim StringaImg As String = Funzioni_Grafiche.ConvertiBmpPixel(ImageBmp)
                            Dim ID_Img As Integer = Funzioni_Grafiche.TrovaIdImmagine(StringaImg)
                            .DimCarattere = ID_Img.ToString
                            .Modo = "IMAGE"
                            frmWait.Close()
                            SalvaUndo(2, False)

                        End With
                        lblPosition.Text = "Object : X = " & TastoTouchSelezionato.TextTouch(TastoTouchSelezionato.TextTouch.Count - 1).X.ToString.PadLeft(3, _
                         "0"c) & " ; Y =" & TastoTouchSelezionato.TextTouch(TastoTouchSelezionato.TextTouch.Count - 1).Y.ToString.PadLeft(3, "0"c)
                    End If
            End Select
        Catch ex As Exception
            ' The redraw below sits outside the Try, so it runs after an error too.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
    End Sub

    Private Sub PicImmagini_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicTesto.MouseMove

        ' Dragging works only with the select tool, and every other tool returns here.
        If ToolKey <> 0 Then Exit Sub
        Try
            Dim AreaAttiva As Integer = 4
            Dim SelectionRectangle As Rectangle
            Select Case ToolKey
                Case 0
                    Dim pic As PictureBox = PicTesto
                    If TextSelezionato < 0 Then
                        ' With nothing selected, the label shows raw canvas pixels, which are
                        ' zoomed and not logical.
                        Me.lblPosition.Text = "X = " & e.X.ToString.PadLeft(3, "0"c) & " ; Y =" & e.Y.ToString.PadLeft(3, "0"c)
                        Exit Sub
                    End If
                    With TastoTouchSelezionato.TextTouch(TextSelezionato)

                        ' A drag in progress (left button held and mEdge set) continues even when
                        ' the pointer leaves the object. Otherwise the pointer must be inside the
                        ' scaled bounds, which are inclusive here, unlike the strict test in
                        ' MouseDown.
                        If (e.Button = Windows.Forms.MouseButtons.Left And mEdge <> EDGEENUM.None) Or _
                        ((e.X >= CInt(.X * nZoom)) And (e.X <= CInt((.X + .Testo(SelLang).Width) * nZoom)) And _
                        (e.Y >= CInt(.Y * nZoom)) And (e.Y <= CInt((.Y + .Height) * nZoom))) Then
                            If e.Button = Windows.Forms.MouseButtons.Left Then
                                FlgMoveObj = True
                                If mEdge = EDGEENUM.None Then
                                    pic.Cursor = Cursors.SizeAll
                                    mEdge = EDGEENUM.Inside
                                End If

                                If mEdge = EDGEENUM.Inside Then
                                    ' m is the width to keep on the canvas. In 65536-color mode it
                                    ' is the current language's width. Otherwise it is the widest
                                    ' across all languages, so the object fits in every language.
                                    Dim m As Integer = 0
                                    If NumColors = 65536 Then
                                        m = .Testo(SelLang).Width
                                    Else
                                        For i As Integer = 0 To Lingue.Count - 1
                                            If .Testo(i).Width > m Then m = .Testo(i).Width
                                        Next
                                    End If

                                    ' The clip keeps the object's top-left inside the canvas. With
                                    ' a canvas width of 200, m=40, nZoom=2 and StartPoint.X=5, the
                                    ' cursor ranges over 5..125, so X = (e.X-5)/2 ranges over
                                    ' 0..60, and 60+40 = 100 = 200/2.
                                    SelectionRectangle = New Rectangle(StartPoint.X, StartPoint.Y, _
                                    (pic.Width) - (CInt(m * nZoom)), pic.Height - CInt(.Height * nZoom))

                                    Cursor.Clip = pic.RectangleToScreen(SelectionRectangle)

                                    ' The new position is the cursor minus the grab offset,
                                    ' converted back to logical units.
                                    .X = CInt((e.X - StartPoint.X) / nZoom)
                                    .Y = CInt((e.Y - StartPoint.Y) / nZoom)
                                    If Terminale.DisplayColori = False Or (Terminale.DisplayColori = True And MDIMain.chkInGriglia.Checked = False) Then
                                        ' Rounds to the nearest grid line, with a remainder above
                                        ' half rounding up. With Griglia_X=8, X=13 becomes 16 and
                                        ' X=12 becomes 8.
                                        .X = (.X \ Terminale.Griglia_X) * Terminale.Griglia_X + If((.X Mod Terminale.Griglia_X) > Terminale.Griglia_X \ 2, Terminale.Griglia_X, 0)
                                        .Y = (.Y \ Terminale.Griglia_Y) * Terminale.Griglia_Y + If((.Y Mod Terminale.Griglia_Y) > Terminale.Griglia_Y \ 2, Terminale.Griglia_Y, 0)
                                    End If

                                    Me.lblPosition.Text = "Object : X = " & .X.ToString.PadLeft(3, "0"c) & " ; Y =" & .Y.ToString.PadLeft(3, "0"c)
                                End If

                                DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
                            Else
                                ' Hovering without a button sets mEdge to Inside, so a later
                                ' press-and-move starts a drag at once.
                                pic.Cursor = Cursors.SizeAll
                                mEdge = EDGEENUM.Inside
                            End If

                        Else

                            pic.Cursor = Cursors.Default
                            ' The redraw happens only on leaving a hovered object, not on every
                            ' move outside it.
                            If mEdge <> EDGEENUM.None Then DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
                            mEdge = EDGEENUM.None
                        End If

                    End With

                Case Else

            End Select
        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub PicTesto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicTesto.MouseUp
        ' The clip is released before any early exit, so the pointer is always freed, even with no
        ' selection.
        Cursor.Clip = Nothing
        If TextSelezionato < 0 Then Exit Sub
        With TastoTouchSelezionato.TextTouch(TextSelezionato)
            If ToolKey = 0 Then
                If FlgMoveObj Then
                    If TastoTouchSelezionato.TextTouch(TextSelezionato) IsNot Nothing Then
                        If Terminale.DisplayColori = False Or (Terminale.DisplayColori = True And MDIMain.chkInGriglia.Checked = False) Then
                            ' This snap rounds up on any remainder, so 9 and 13 both become 16
                            ' with a grid of 8. After snapped drag moves the remainder is normally
                            ' zero.
                            .X = (.X \ Terminale.Griglia_X) * Terminale.Griglia_X + If(.X Mod Terminale.Griglia_X > 0, Terminale.Griglia_X, 0)
                            .Y = (.Y \ Terminale.Griglia_Y) * Terminale.Griglia_Y + If(.Y Mod Terminale.Griglia_Y > 0, Terminale.Griglia_Y, 0)
                        End If

                        If NumColors = 65536 Then
                            ' In 65536-color mode the final position is also stored per language
                            ' in X_Lang/Y_Lang.
                            .Testo(SelLang).X_Lang = .X
                            .Testo(SelLang).Y_Lang = .Y
                        End If
                    End If

                    ' Cleared so a later release without any movement does not re-snap or re-store
                    ' the position.
                    FlgMoveObj = False
                    DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)


                End If
            End If
        End With
    End Sub

    Private Sub btnTaglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaglia.Click
        ' Copy runs first, so the clipboard holds the object before it is passed to
        ' CancellaOggettoGraph(True).
        btnCopia_Click(sender, e)
        If TextSelezionato >= 0 Then
            CancellaOggettoGraph(True)
        End If
    End Sub

    Private Sub btnCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopia.Click
        If TextSelezionato >= 0 Then
            ' The clipboard is one object, created once and overwritten by each copy. Paste stays
            ' enabled from then on.
            If CopiaTastoTouchSelezionato Is Nothing Then CopiaTastoTouchSelezionato = New StrutturaTestoKeyTouch
            CopiaTestoSelezionato(TastoTouchSelezionato.TextTouch(TextSelezionato), CopiaTastoTouchSelezionato)

            btnIncolla.Enabled = True
        End If
    End Sub

    Private Sub btnIncolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncolla.Click
        ' Paste appends a blank object, selects it and fills it from the clipboard, so the pasted
        ' copy lands at 0,0 and repeated pastes stack there. No undo snapshot is taken.
        If CopiaTastoTouchSelezionato Is Nothing = False Then
            TastoTouchSelezionato.TextTouch.Add(New StrutturaTestoKeyTouch)
            'Creazione nuovo oggetto selezionato
            TextSelezionato = TastoTouchSelezionato.TextTouch.Count - 1
            CopiaTestoSelezionato(CopiaTastoTouchSelezionato, TastoTouchSelezionato.TextTouch(TextSelezionato))
            DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
        End If
    End Sub

    ''' <summary>
    ''' Copies field by field into a fresh dictionary with new StrutturaTestoGraph entries, so the
    ''' destination does not share per-language entries with the source. The source needs an entry
    ''' for every index below Lingue.Count, or the dictionary lookup throws. IdText is the list's
    ''' last index, which matches the destination's own index only when it was just appended. X and
    ''' Y reset to 0, while the per-language X_Lang/Y_Lang are kept.
    ''' </summary>
    Private Sub CopiaTestoSelezionato(ByRef Text_Orig As StrutturaTestoKeyTouch, ByRef Text_Dest As StrutturaTestoKeyTouch)
        With Text_Dest
            .IdText = TastoTouchSelezionato.TextTouch.Count - 1
            .X = 0
            .Y = 0
            .Testo = New Dictionary(Of Integer, StrutturaTestoGraph)
            For n = 0 To Lingue.Count - 1
                .Testo.Add(n, New StrutturaTestoGraph)
                .Testo(n).BackColor = Text_Orig.Testo(n).BackColor
                .Testo(n).FontText = Text_Orig.Testo(n).FontText
                .Testo(n).ForeColor = Text_Orig.Testo(n).ForeColor
                .Testo(n).Testo = Text_Orig.Testo(n).Testo
                .Testo(n).X_Lang = Text_Orig.Testo(n).X_Lang
                .Testo(n).Y_Lang = Text_Orig.Testo(n).Y_Lang
                .Testo(n).Dim_Lang = Text_Orig.Testo(n).Dim_Lang
                .Testo(n).Width = Text_Orig.Testo(n).Width
            Next
            .DimCarattere = Text_Orig.DimCarattere

            .Height = Text_Orig.Height

            .Modo = Text_Orig.Modo

        End With
    End Sub

#End Region

    Private Sub frmMacroPulsante_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Dim Zoom As Integer = Terminale.Zoom
        ' Wheel scrolling works only while the vertical bar is shown, since AggiornaScrollBar
        ' hides it when the canvas fits.
        If Me.VScrollBarKey.Visible = False Then
            Exit Sub 'Gestione visibilita dei controlli 
        End If

        ' Any negative Delta scrolls down, and any other value scrolls up. Each step is
        ' Terminale.Zoom, clamped to the scrollbar's range.
        If e.Delta < 0 Then
            ' Near the end the value snaps to the limit. With Maximum=100, Zoom=10 and Value=95,
            ' 95 is not below 90, so Value becomes 100.
            If VScrollBarKey.Value < (VScrollBarKey.Maximum - Zoom) Then
                VScrollBarKey.Value += Zoom
            Else
                VScrollBarKey.Value = VScrollBarKey.Maximum
            End If
        Else
            If VScrollBarKey.Value > (VScrollBarKey.Minimum + Zoom) Then
                VScrollBarKey.Value -= Zoom
            Else
                VScrollBarKey.Value = VScrollBarKey.Minimum
            End If
        End If
        ' A negative Top moves the canvas up inside PanelKey, which brings lower content into
        ' view.
        PicTesto.Top = -VScrollBarKey.Value
        DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)

    End Sub


    ''' <summary>
    ''' Each bar is shown only when the canvas exceeds the panel minus the other bar's thickness.
    ''' Maximum is the overflow plus 12: a height of 500, a panel of 400 and a bar of 17 give 500 -
    ''' 383 + 12 = 129. Hiding a bar resets both its value and the canvas offset.
    ''' </summary>
    Private Sub AggiornaScrollBar()
        If Me.PicTesto.Height <= (Me.PanelKey.Height - Me.HScrollBarKey.Height) Then
            Me.VScrollBarKey.Visible = False
            Me.VScrollBarKey.Value = 0
            Me.PicTesto.Top = 0
        Else
            Me.VScrollBarKey.Visible = True
            Me.VScrollBarKey.Minimum = 0
            Me.VScrollBarKey.Maximum = Me.PicTesto.Height - (Me.PanelKey.Height - Me.HScrollBarKey.Height) + 2 * 6
            Me.PicTesto.Top = -Me.VScrollBarKey.Value
        End If

        If Me.PicTesto.Width <= (Me.PanelKey.Width - Me.VScrollBarKey.Width) Then
            Me.HScrollBarKey.Visible = False
            Me.HScrollBarKey.Value = 0
            Me.PicTesto.Left = 0
        Else
            Me.HScrollBarKey.Visible = True
            Me.HScrollBarKey.Minimum = 0
            Me.HScrollBarKey.Maximum = Me.PicTesto.Width - (Me.PanelKey.Width - Me.VScrollBarKey.Width) + 2 * 6
            Me.PicTesto.Left = -Me.HScrollBarKey.Value
        End If

    End Sub

    Private Sub VScrollBarKey_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBarKey.Scroll
        ' Both scroll handlers mirror the bar value into a negative canvas offset and then redraw.
        Me.PicTesto.Top = -Me.VScrollBarKey.Value
        DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
    End Sub

    Private Sub HScrollBarKey_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBarKey.Scroll
        Me.PicTesto.Left = -Me.HScrollBarKey.Value
        DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
    End Sub

    Private Sub btnShapeKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShapeKey.Click
        ' ShapeSelezionata is seeded with the current IdKey before the dialog opens. If both shape
        ' paths come back empty, nothing changes, including IdKey.
        ShapeSelezionata = TastoTouchSelezionato.IdKey
        frmLibreriaShape.ShowDialog()
        If ShapeBmp_P = String.Empty AndAlso ShapeBmp_R = String.Empty Then Exit Sub
        Dim percorsoimmagine As String

        TastoTouchSelezionato.IdKey = ShapeSelezionata
        If ShapeBmp_P <> String.Empty Then
            FlgChangeImg(0) = True
            ' Each file image is disposed after scaling. Only the path string returned by
            ' MessaInScalaImmagini is passed on to ProceduraDisegno. FlgChangeImg(0) and (1)
            ' record which image changed.
            Using bmpP As Image = Bitmap.FromFile(ShapeBmp_P)
                Me.PicImmagineP.Width = bmpP.Width
                Me.PicImmagineP.Height = bmpP.Height
                percorsoimmagine = MessaInScalaImmagini(bmpP)
            End Using
            Me.PicImmagineP.Image = ProceduraDisegno(percorsoimmagine)
        End If
        If ShapeBmp_R <> String.Empty Then
            FlgChangeImg(1) = True
            Using bmpR As Image = Bitmap.FromFile(ShapeBmp_R)
                Me.PicImmagineR.Width = bmpR.Width
                Me.PicImmagineR.Height = bmpR.Height
                percorsoimmagine = MessaInScalaImmagini(bmpR)
            End Using
            Me.PicImmagineR.Image = ProceduraDisegno(percorsoimmagine)
        End If
        ' The canvas always takes the size of PicImmagineP, even when only the R image changed.
        Me.PicTesto.Width = Me.PicImmagineP.Width
        Me.PicTesto.Height = Me.PicImmagineP.Height
        DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)

    End Sub

    Private Sub FormaPulsante_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbShapePredef.CheckedChanged, rbShapeSfondo.CheckedChanged, rbNessuna.CheckedChanged
        ' Acts only after loading, in 65536-color GRAPHIC mode and when Terminale.Key is empty;
        ' otherwise the radios change nothing here. The handler may run twice per switch, once for
        ' each radio whose Checked changes, which is harmless because it only reads the current
        ' state.
        If FlgOnLoad Then Exit Sub
        If NumColors <> 65536 OrElse Terminale.Display <> "GRAPHIC" OrElse Terminale.Key.Count <> 0 Then Exit Sub
        Me.btnShapeKey.Enabled = rbShapeSfondo.Checked
        Me.gbFormePredefinite.Visible = rbShapePredef.Checked
        GroupBoxSpessore.Visible = rbShapePredef.Checked
        lblBorderColor.Visible = rbShapePredef.Checked
        lblColoreBordo.Visible = rbShapePredef.Checked
        DisegnaOggettiKey(Me.lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
    End Sub

    Private Sub rbPulsanteImmagine65536Colori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPulsanteImmagine65536Colori.Click
        ' An already-visible rbImmagine means image mode is active, so nothing happens. On Yes,
        ' the tools shown are made to match the mode, the cursor tool is selected and objects of
        ' the other kind are cleared. On No, the text radio is re-checked to revert.
        If rbImmagine.Visible Then Exit Sub
        If MessageBox.Show(ResourcesLang(1241) & vbCrLf & ResourcesLang(436), ResourcesLang(1113), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            rbTesto.Visible = rbPulsanteTesto65536Colori.Checked
            rbImmagine.Visible = rbPulsanteImmagine65536Colori.Checked
            rbCursore.Checked = True
            PulisciPulsante()
        Else
            rbPulsanteTesto65536Colori.Checked = True
        End If
    End Sub

    Private Sub rbPulsanteTesto65536Colori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPulsanteTesto65536Colori.Click
        ' This is the mirror of the image handler: on No the image radio is re-checked.
        If rbTesto.Visible Then Exit Sub
        If MessageBox.Show(ResourcesLang(1242) & vbCrLf & ResourcesLang(436), ResourcesLang(1113), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            rbTesto.Visible = rbPulsanteTesto65536Colori.Checked
            rbImmagine.Visible = rbPulsanteImmagine65536Colori.Checked
            rbCursore.Checked = True
            PulisciPulsante()
        Else
            rbPulsanteImmagine65536Colori.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' In text mode objects with Modo "IMAGE" are passed to CancellaOggettoGraph(True); in image
    ''' mode all others are. The check at the loop head handles an empty list. After each call the
    ''' scan restarts at index 0, so it never relies on indices from before the list changed.
    ''' </summary>
    Private Sub PulisciPulsante()
        Dim i As Integer = 0
        Do
            If i >= TastoTouchSelezionato.TextTouch.Count Then Exit Do
            If rbPulsanteTesto65536Colori.Checked Then
                If TastoTouchSelezionato.TextTouch(i).Modo = "IMAGE" Then
                    TextSelezionato = i
                    CancellaOggettoGraph(True)
                    i = 0
                Else
                    i += 1
                End If

            Else
                If TastoTouchSelezionato.TextTouch(i).Modo <> "IMAGE" Then
                    TextSelezionato = i
                    CancellaOggettoGraph(True)
                    i = 0
                Else
                    i += 1
                End If
            End If

        Loop Until i > TastoTouchSelezionato.TextTouch.Count - 1

    End Sub
End Class
