' Finishes a mouse drag on the drawing surface picPagineGraph, previews the drag while it runs,
' and redraws the whole scene. PicGraph_MouseUp reads the shared drag state (Tool, Drawing,
' FlgMoveObj, StartPoint, EndPoint, Raggio, nZoom) and the objects of the current page or alarm,
' chosen by SelectView. It then does one of three things: commits a move or resize, selects the
' objects under a rubber-band rectangle, or creates a new object, and ends by calling
' AggiornaGrafica. PicGraph_Paint draws only the temporary outline of the drag, in screen pixels,
' while Drawing is set. Stored objects hold unzoomed coordinates, so every commit divides by
' nZoom. Each change is wrapped by SalvaUndo(2, True) before it and SalvaUndo(2, False) after it,
' and Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    '************************************
    '--------------------------
    '
    ' coordinate dell'oggetto selezionato
    '
    '--------------------------
    ' coordinate dell'oggetto selezionato
    ' larghezza, coordinata dell'oggetto selezionato
    ' altezza, coordinata dell'oggetto selezionato

    Private Sub PicGraph_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picPagineGraph.MouseUp
        ' Only a left-button release ends a drag; other buttons leave the drag state untouched.
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If

        Try

            Dim rectReg As New Rectangle
            ' Assigning an empty rectangle to Cursor.Clip lifts any confinement of the mouse
            ' pointer, so it can move over the whole screen again.
            Cursor.Clip = rectReg

            ' Tool 0 is the select-and-move mode; the shape tools are handled further down, after
            ' Drawing is cleared.
            If Tool = 0 Then
                If FlgMoveObj Then

                    ' A move or resize is committed only when exactly one object is selected; with
                    ' several selected, FlgMoveObj is simply cleared.
                    If OggettiSelezionati.Count = 1 Then
                        ' SelObj may not be set yet, so it is resolved from the first selection
                        ' index, in the page list when SelectView is 0 and in the alarm list
                        ' otherwise.
                        If SelObj Is Nothing Then
                            If SelectView = 0 Then
                                SelObj = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
                            Else
                                SelObj = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))
                            End If
                        End If

                        ' Negative coordinates or sizes left by the drag are clamped to zero
                        ' before they are compared with the values held in Obj_X, Obj_Y, Obj_W and
                        ' Obj_H.
                        If SelObj.X < 0 Then SelObj.X = 0
                        If SelObj.Y < 0 Then SelObj.Y = 0
                        If SelObj.Width < 0 Then SelObj.Width = 0
                        If SelObj.Height < 0 Then SelObj.Height = 0

                        ' Nothing is recorded when the object ends where it started, so a plain
                        ' click creates no undo entry.
                        If Obj_X <> SelObj.X Or Obj_Y <> SelObj.Y Or Obj_W <> SelObj.Width Or Obj_H <> SelObj.Height Then
                            Dim FlgCambiatoDim As Boolean = False
                            If Obj_W <> SelObj.Width Or Obj_H <> SelObj.Height Then FlgCambiatoDim = True

                            'almeno a quelle dimensioni di default
                            If SelObj.Tipo <> 3 Then
                                ' Type 3 objects are lines whose Width and Height hold the second
                                ' end point, so only other types are forced up to one grid cell;
                                ' for example, a width of 3 with Griglia_X 8 becomes 8.
                                If SelObj.Width < Terminale.Griglia_X Then SelObj.Width = Terminale.Griglia_X
                                If SelObj.Height < Terminale.Griglia_Y Then SelObj.Height = Terminale.Griglia_Y
                            End If

                            ' The new geometry is set aside while the old geometry is written back
                            ' for a moment, so that SalvaUndo(2, True) records the state before
                            ' the move; the new values are restored right after that call.
                            Dim Obj_Tmp_X As Integer = SelObj.X
                            Dim Obj_Tmp_Y As Integer = SelObj.Y
                            Dim Obj_Tmp_W As Integer = SelObj.Width
                            Dim Obj_Tmp_H As Integer = SelObj.Height

                            ' With 65536 colours a type 2 object keeps its position per language
                            ' in Testo(SelLang), so X_Lang and Y_Lang are swapped here instead of
                            ' X and Y.
                            If NumColors = 65536 AndAlso SelObj.Tipo = 2 Then
                                SelObj.Testo(SelLang).X_Lang = Obj_X
                                SelObj.Testo(SelLang).Y_Lang = Obj_Y
                            Else
                                SelObj.X = Obj_X
                                SelObj.Y = Obj_Y
                            End If

                            SelObj.Width = Obj_W
                            SelObj.Height = Obj_H

                            SalvaUndo(2, True)

                            SelObj.Width = Obj_Tmp_W
                            SelObj.Height = Obj_Tmp_H

                            If NumColors = 65536 AndAlso SelObj.Tipo = 2 Then
                                SelObj.Testo(SelLang).X_Lang = Obj_Tmp_X
                                SelObj.Testo(SelLang).Y_Lang = Obj_Tmp_Y

                                If chkInGriglia.Checked = False Then
                                    ' Rounds the per-language position to the nearest grid line
                                    ' when chkInGriglia is unchecked. With Griglia_X 8, a value of
                                    ' 13 gives 8 + 8 = 16 because the remainder 5 exceeds 4, while
                                    ' 12 gives 8 because its remainder 4 does not.
                                    SelObj.Testo(SelLang).X_Lang = ((SelObj.Testo(SelLang).X_Lang \ Terminale.Griglia_X) * Terminale.Griglia_X) _
                                                        + (If(SelObj.Testo(SelLang).X_Lang Mod Terminale.Griglia_X > Terminale.Griglia_X \ 2, Terminale.Griglia_X, 0))
                                    SelObj.Testo(SelLang).Y_Lang = ((SelObj.Testo(SelLang).Y_Lang \ Terminale.Griglia_Y) * Terminale.Griglia_Y) _
                                                            + (If(SelObj.Testo(SelLang).Y_Lang Mod Terminale.Griglia_Y > Terminale.Griglia_Y \ 2, Terminale.Griglia_Y, 0))
                                End If
                            Else
                                SelObj.X = Obj_Tmp_X
                                SelObj.Y = Obj_Tmp_Y

                                ' All other objects go through SpostaRidimensionaOggetto with all
                                ' four flags set, which applies the new position and size.
                                SpostaRidimensionaOggetto(True, True, True, True)
                            End If

                            ' For type 17 objects ControllaVariazioneDimensioneTasto runs after
                            ' any move. The frmMacroPulsante dialog opens only with 65536 colours
                            ' and only when the size itself changed, and FlgNotSave is held True
                            ' while it is open.
                            If SelObj.Tipo = 17 Then
                                ControllaVariazioneDimensioneTasto()

                                If NumColors = 65536 AndAlso FlgCambiatoDim Then
                                    FlgNotSave = True
                                    frmMacroPulsante.ShowDialog()
                                    FlgNotSave = False
                                End If
                            End If

                            ' Closes the undo pair opened before the change, then refreshes the
                            ' object list.
                            SalvaUndo(2, False)
                            AggiornaElencoOggettiGrafici()

                        End If

                    End If
                    ' The move ends here whether or not anything was committed.
                    FlgMoveObj = False
                End If

                'se non ho clickato su di un oggetto, lo seleziono
                If Drawing And OggettiSelezionati.Count = 0 And Math.Abs(StartPoint.X - EndPoint.X) > 0 And Math.Abs(StartPoint.Y - EndPoint.Y) > 0 Then
                    ' Rubber-band selection: the old selection is emptied and every object of the
                    ' current page or alarm is tested against the dragged rectangle. It runs only
                    ' while Drawing, with nothing selected, and with the rectangle having extent
                    ' on both axes.
                    ReDim OggettiSelezionati(-1)
                    SelObj = Nothing

                    Dim Oggetto As StrutturaOggetto
                    For i As Integer = 0 To If(SelectView = 0, PaginaGraph(IdPag).Oggetto.Count - 1, AllarmeGraph(IdAlr).Oggetto.Count - 1)
                        If SelectView = 0 Then
                            Oggetto = PaginaGraph(IdPag).Oggetto(i)
                        Else
                            Oggetto = AllarmeGraph(IdAlr).Oggetto(i)
                        End If

                        Dim Ox, Ow, Oy, Oh As Integer
                        ' The drag rectangle is converted to unzoomed object coordinates. Ux, Uy
                        ' is its top-left corner and Xmx, Ymx its bottom-right; Ox and Oy briefly
                        ' hold its size, and the whole rectangle is recomputed for each object.
                        Ox = Math.Abs(CInt(StartPoint.X / nZoom) - CInt(EndPoint.X / nZoom))
                        Oy = Math.Abs(CInt(StartPoint.Y / nZoom) - CInt(EndPoint.Y / nZoom))

                        Dim Ux, Uy As Integer
                        Ux = Math.Min(CInt(StartPoint.X / nZoom), CInt(EndPoint.X / nZoom))
                        Uy = Math.Min(CInt(StartPoint.Y / nZoom), CInt(EndPoint.Y / nZoom))

                        Dim Xmx, Ymx As Integer
                        Xmx = Ux + Ox
                        Ymx = Uy + Oy

                        ' For a line, Ow and Ox hold the first end point (x, y) and Oh and Oy the
                        ' second, reusing the variables that held the size above.
                        If Oggetto.Tipo = 3 Then
                            Ow = Oggetto.X
                            Ox = Oggetto.Y
                            Oh = Oggetto.Width
                            Oy = Oggetto.Height

                            ' Calculate the four reference bits for L1.
                            Dim L1_Reference_Bits As String = _
                                If(Ox < Uy, "1", "0") & _
                                If(Ox >= Ymx, "1", "0") & _
                                 If(Ow >= Xmx, "1", "0") & _
                                     If(Ow < Ux, "1", "0")

                            ' Calculate the four reference bits for L2.
                            Dim L2_Reference_Bits As String = _
                                If(Oy < Uy, "1", "0") & _
                                If(Oy >= Ymx, "1", "0") & _
                                 If(Oh >= Xmx, "1", "0") & _
                                     If(Oh < Ux, "1", "0")

                            ' Each code holds four bits: above, below, right of and left of the
                            ' rectangle. A code of "0000" means that end point lies inside, which
                            ' selects the line at once. Example: with the rectangle spanning 0..10
                            ' on both axes, a line from (-10, 5) to (20, 15) gives "0001" and
                            ' "0110". Their AND is 0, so the line goes on to the edge test.
                            If L1_Reference_Bits = "0000" Or L2_Reference_Bits = "0000" Then
                                ' ReDim Preserve grows the index array by one, and the object's
                                ' index i is stored in the new last slot.
                                ReDim Preserve OggettiSelezionati(OggettiSelezionati.Count)
                                OggettiSelezionati(OggettiSelezionati.Count - 1) = i
                            Else
                                ' Perform the bitwise And operation on the two reference bit sets
                                ' to test for the trivially invisible case. If the result is not
                                ' "0000", then the line is trivially invisible and can be discarded.
                                If (Convert.ToInt32(L1_Reference_Bits, 2) And _
                                        Convert.ToInt32(L2_Reference_Bits, 2)) = 0 Then

                                    ' The line cannot be trivially discarded. Now the clipping
                                    ' algorithm needs to determine if there is an intersection of the
                                    ' line with the window, and if so, where the intersection occurs.

                                    Dim up1, up2, up3, up4 As Integer

                                    ' Handle lines that are horizontal or vertical.
                                    If Ow = Oh Or Ox = Oy Then
                                        ' Horizontal and vertical lines skip the slope formulas,
                                        ' which would divide by zero, and their end point
                                        ' coordinates are used directly in the edge test below.
                                        up1 = Ow
                                        up2 = Oh
                                        up3 = Ox
                                        up4 = Oy
                                    Else
                                        ' Top edge
                                        up1 = (((Oh - Ow) / (Oy - Ox)) * (Uy - Ox)) + Ow
                                        ' Bottom edge
                                        up2 = (((Oh - Ow) / (Oy - Ox)) * (Ymx - Ox)) + Ow
                                        ' Left edge
                                        up3 = (((Oy - Ox) / (Oh - Ow)) * (Ux - Ow)) + Ox
                                        ' Right edge
                                        up4 = (((Oy - Ox) / (Oh - Ow)) * (Xmx - Ow)) + Ox
                                    End If

                                    ' Crossings with the top and bottom edges are x values checked
                                    ' against Ux..Xmx, and crossings with the left and right edges
                                    ' are y values checked against Uy..Ymx. The divisions are
                                    ' floating point and are rounded when stored into Integer. In
                                    ' the example, up2 = 3 * (10 - 5) - 10 = 5, which lies inside
                                    ' 0..10, so the line is selected although neither end point is
                                    ' inside.
                                    If (up1 >= Ux And up1 < Xmx) Or _
                                        (up2 >= Ux And up2 < Xmx) Or _
                                            (up3 >= Uy And up3 < Ymx) Or _
                                                (up4 >= Uy And up4 < Ymx) Then

                                        ReDim Preserve OggettiSelezionati(OggettiSelezionati.Count)
                                        OggettiSelezionati(OggettiSelezionati.Count - 1) = i
                                    End If
                                End If
                            End If
                        Else
                            ' Other objects are tested as boxes, with Ow, Ox as the top-left and
                            ' Oh, Oy as the bottom-right. Two boxes overlap when, on each axis,
                            ' one starts inside the other's half-open range; for example, a drag
                            ' over 0..10 and an object at X 8 overlap on x because 8 lies in
                            ' 0..10.
                            Ow = Oggetto.X
                            Ox = Oggetto.Y
                            Oh = Oggetto.X + Oggetto.Width
                            Oy = Oggetto.Y + Oggetto.Height

                            If ((Ux >= Ow And Ux < Oh) Or (Ow >= Ux And Ow < Xmx)) _
                                    And ((Uy >= Ox And Uy < Oy) Or (Ox >= Uy And Ox < Ymx)) Then

                                ReDim Preserve OggettiSelezionati(OggettiSelezionati.Count)
                                OggettiSelezionati(OggettiSelezionati.Count - 1) = i
                            End If
                        End If
                    Next

                    ' Refreshes the object list so the new selection is shown.
                    AggiornaElencoOggettiGrafici()
                End If

                ' VisualizzazioneAllineamentiGrafici runs after every left release in tool 0.
                VisualizzazioneAllineamentiGrafici()
            End If

            ' Drawing is cleared before the shape tools run, so Paint stops drawing the preview
            ' outline.
            Drawing = False

            ' A click without movement creates nothing. A line needs only one axis to change,
            ' since horizontal and vertical lines are valid, while other shapes need extent on
            ' both axes. Exit Sub still runs the Finally block, which resets FlgNotSave.
            If Tool = 3 Then
                If Math.Abs(StartPoint.X - EndPoint.X) = 0 And Math.Abs(StartPoint.Y - EndPoint.Y) = 0 Then
                    AggiornaGrafica()
                    Exit Sub
                End If
            Else
                If Math.Abs(StartPoint.X - EndPoint.X) = 0 Or Math.Abs(StartPoint.Y - EndPoint.Y) = 0 Then
                    AggiornaGrafica()
                    Exit Sub
                End If
            End If

            Select Case Tool
                ' Tools 14 to 19 and 21 place objects bound to a variable. Tool 17 goes through
                ' the frmMacroPulsante dialog instead, with the drag start saved in
                ' SaveStartPoint.
                Case 14, 15, 16, 17, 18, 19, 21
                    If Tool = 17 Then
                        SaveStartPoint = StartPoint

                        frmMacroPulsante.ShowDialog()

                        ' When FlgOK is set after the dialog, SelObj is taken from the first
                        ' selection index.
                        If FlgOK Then
                            SelObj = If(SelectView = 0, _
                                    PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), _
                                    AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
                        End If

                        AggiornaGrafica()
                        Exit Sub
                    End If

                    SelVarInPage = -1

                    ' NomiTools(Tool) is passed through FiltroVar to filter the variable dialog
                    ' and is cleared afterwards. A SelectVar of -1 after the dialog means no
                    ' variable was chosen, so nothing is placed.
                    FiltroVar = NomiTools(Tool)
                    frmSceltaVariabile.ShowDialog()
                    FiltroVar = String.Empty

                    If SelectVar = -1 Then
                        AggiornaGrafica()
                        Exit Sub
                    End If

                    ' The first selected object receives the dragged rectangle in unzoomed
                    ' coordinates, at least one grid cell in each direction.
                    Dim StrutOgg As StrutturaOggetto = If(SelectView = 0, _
                            PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), _
                            AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
                    StrutOgg.X = Math.Min(CInt(StartPoint.X / nZoom), CInt(EndPoint.X / nZoom))
                    StrutOgg.Y = Math.Min(CInt(StartPoint.Y / nZoom), CInt(EndPoint.Y / nZoom))
                    StrutOgg.Width = Math.Abs(CInt(StartPoint.X / nZoom) - CInt(EndPoint.X / nZoom))
                    StrutOgg.Height = Math.Abs(CInt(StartPoint.Y / nZoom) - CInt(EndPoint.Y / nZoom))

                    If StrutOgg.Width < Terminale.Griglia_X Then StrutOgg.Width = Terminale.Griglia_X
                    If StrutOgg.Height < Terminale.Griglia_Y Then StrutOgg.Height = Terminale.Griglia_Y

                    AggiornaElencoOggettiGrafici()
                    SelObj = If(SelectView = 0, _
                            PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), _
                            AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))

                    SalvaUndo(2, False)

                ' Tools 3 to 10 draw primitives. An opening undo snapshot is taken before
                ' AggiungiNuovoOggetto adds the object, whose type is set to the tool number.
                Case 3, 4, 5, 6, 7, 8, 9, 10
                    SalvaUndo(2, True)

                    Dim StrutOgg As StrutturaOggetto = AggiungiNuovoOggetto()
                    With StrutOgg
                        .Tipo = Tool

                        ' Tools 5, 7 and 9 are filled (DRAW_FILL); the rest are drawn as outlines.
                        If Tool = 7 Or Tool = 9 Or Tool = 5 Then
                            .Modo = "DRAW_FILL"
                        Else
                            .Modo = "DRAW"
                        End If

                        If Tool = 4 Or Tool = 5 Then
                            ' Circles are centred on StartPoint with radius Raggio in screen
                            ' pixels, so the box corner is (centre minus radius) divided by zoom.
                            ' For example, StartPoint.X 100, Raggio 30 and nZoom 2 give X = |50 -
                            ' 15| = 35 and Width 30.
                            .X = Math.Abs(CInt(StartPoint.X / nZoom) - CInt(Raggio / nZoom))
                            .Y = Math.Abs(CInt(StartPoint.Y / nZoom) - CInt(Raggio / nZoom))
                            .Width = CInt((Raggio * 2) / nZoom)
                            .Height = CInt((Raggio * 2) / nZoom)
                        Else
                            ' A line keeps both end points, the second in Width and Height, so it
                            ' may point in any direction. Other shapes are normalised to a
                            ' top-left corner and a positive size.
                            If Tool = 3 Then
                                .X = CInt(StartPoint.X / nZoom)
                                .Y = CInt(StartPoint.Y / nZoom)
                                .Width = CInt(EndPoint.X / nZoom)
                                .Height = CInt(EndPoint.Y / nZoom)
                            Else
                                .X = Math.Min(CInt(StartPoint.X / nZoom), CInt(EndPoint.X / nZoom))
                                .Y = Math.Min(CInt(StartPoint.Y / nZoom), CInt(EndPoint.Y / nZoom))
                                .Width = Math.Abs(CInt(StartPoint.X / nZoom) - CInt(EndPoint.X / nZoom))
                                .Height = Math.Abs(CInt(StartPoint.Y / nZoom) - CInt(EndPoint.Y / nZoom))
                            End If
                        End If

                        ' Tool 10 gets a thickness of 4.
                        If Tool = 10 Then .Spessore = 4

                        ' Colour displays take their default colours from the settings; monochrome
                        ' displays use black on white with a black box.
                        If Terminale.DisplayColori Then
                            .ForeColor = My.Settings.ForeColor_COLOR
                            .BackColor = My.Settings.BackColor_COLOR
                            .BoxColor = My.Settings.BackColor_COLOR
                        Else
                            .ForeColor = Color.Black
                            .BackColor = Color.White
                            .BoxColor = Color.Black
                        End If
                    End With

                    ' SelObj is then read from the first entry of OggettiSelezionati, the list is
                    ' refreshed, and the undo pair is closed.
                    SelObj = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), _
                                AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))

                    AggiornaElencoOggettiGrafici()
                    SalvaUndo(2, False)
            End Select

            ' Every path that reaches this point redraws the whole scene.
            AggiornaGrafica()

        Catch ex As Exception
            ' Errors are shown in a message box titled with ResourcesLang(112) instead of
            ' propagating out of the event handler.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit, including the Exit Sub paths, so FlgNotSave is False when the
            ' handler returns.
            FlgNotSave = False
        End Try
    End Sub

    Private Sub PicGraph_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles picPagineGraph.Paint
        Try
            ' The preview is drawn only while Drawing is set, on top of the image shown in the
            ' picture box and in screen pixels. Stored coordinates are therefore multiplied by
            ' nZoom, while mouse points are used as they are.
            If Drawing Then
                Dim PenColor As Color
                PenColor = If(Terminale.DisplayColori, My.Settings.ForeColor_COLOR, My.Settings.ForeColor_BW)

                Select Case Tool
                    Case 0
                        If FlgMoveObj Then
                            If OggettiSelezionati.Count = 1 Then
                                If SelObj Is Nothing Then
                                    SelObj = If(SelectView = 0, _
                                            PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), _
                                            AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
                                End If
                                ' While moving in tool 0, the single selected object is previewed:
                                ' a line between its two stored end points, or a box filled with
                                ' its ForeColor at alpha 130 so the scene stays visible beneath
                                ' it.
                                If SelObj.Tipo = 3 Then
                                    Using pn As New Pen(SelObj.ForeColor)
                                        e.Graphics.DrawLine(pn, CInt(SelObj.X * nZoom), CInt(SelObj.Y * nZoom), CInt(SelObj.Width * nZoom), CInt(SelObj.Height * nZoom))
                                    End Using
                                Else
                                    ' With 65536 colours the preview box is one unit wider and
                                    ' taller before zooming.
                                    If NumColors = 65536 Then
                                        Using br As New SolidBrush(Color.FromArgb(130, SelObj.ForeColor))
                                            e.Graphics.FillRectangle(br, CInt(SelObj.X * nZoom), CInt(SelObj.Y * nZoom), CInt((SelObj.Width + 1) * nZoom), CInt((SelObj.Height + 1) * nZoom))
                                        End Using
                                    Else
                                        Using br As New SolidBrush(Color.FromArgb(130, SelObj.ForeColor))
                                            e.Graphics.FillRectangle(br, CInt(SelObj.X * nZoom), CInt(SelObj.Y * nZoom), CInt(SelObj.Width * nZoom), CInt(SelObj.Height * nZoom))
                                        End Using
                                    End If
                                End If
                            End If
                        Else
                            ' With no object being moved, the rubber-band rectangle is drawn
                            ' between the two mouse points.
                            Using pn As New Pen(PenColor)
                                e.Graphics.DrawRectangle(pn, Math.Min(StartPoint.X, EndPoint.X), Math.Min(StartPoint.Y, EndPoint.Y), Math.Abs(StartPoint.X - EndPoint.X), Math.Abs(StartPoint.Y - EndPoint.Y))
                            End Using
                        End If
                    Case 3
                        Using pn As New Pen(PenColor)
                            e.Graphics.DrawLine(pn, StartPoint.X, StartPoint.Y, EndPoint.X, EndPoint.Y)
                        End Using
                    ' Outline tools show a rectangle outline, tools 7 and 9 a filled rectangle,
                    ' and tools 4 and 5 a circle of radius Raggio around StartPoint, matching what
                    ' MouseUp stores.
                    Case 6, 10, 12, 14, 15, 16, 17, 18, 19, 21
                        Using pn As New Pen(PenColor)
                            e.Graphics.DrawRectangle(pn, Math.Min(StartPoint.X, EndPoint.X), Math.Min(StartPoint.Y, EndPoint.Y), Math.Abs(StartPoint.X - EndPoint.X), Math.Abs(StartPoint.Y - EndPoint.Y))
                        End Using
                    Case 7
                        Using br As New SolidBrush(PenColor)
                            e.Graphics.FillRectangle(br, Math.Min(StartPoint.X, EndPoint.X), Math.Min(StartPoint.Y, EndPoint.Y), Math.Abs(StartPoint.X - EndPoint.X), Math.Abs(StartPoint.Y - EndPoint.Y))
                        End Using
                    Case 4
                        Using pn As New Pen(PenColor)
                            e.Graphics.DrawEllipse(pn, StartPoint.X - Raggio, StartPoint.Y - Raggio, Raggio * 2, Raggio * 2)
                        End Using
                    Case 5
                        Using br As New SolidBrush(PenColor)
                            e.Graphics.FillEllipse(br, StartPoint.X - Raggio, StartPoint.Y - Raggio, Raggio * 2, Raggio * 2)
                        End Using

                    Case 8
                        Using pn As New Pen(PenColor)
                            e.Graphics.DrawRectangle(pn, Math.Min(StartPoint.X, EndPoint.X), Math.Min(StartPoint.Y, EndPoint.Y), Math.Abs(StartPoint.X - EndPoint.X), Math.Abs(StartPoint.Y - EndPoint.Y))
                        End Using
                    Case 9
                        Using br As New SolidBrush(PenColor)
                            e.Graphics.FillRectangle(br, Math.Min(StartPoint.X, EndPoint.X), Math.Min(StartPoint.Y, EndPoint.Y), Math.Abs(StartPoint.X - EndPoint.X), Math.Abs(StartPoint.Y - EndPoint.Y))
                        End Using
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '**********************************************************************
    '   Disegno gli oggetti
    '**********************************************************************
    Public Sub AggiornaGrafica()
        Try
            ' The shown image is rebuilt by DisegnaOggetti from a background colour and a grid
            ' colour. Monochrome displays use fixed colours from the settings, separate for pages
            ' and alarms, and colour displays use those of the current page or alarm.
            If SelectView = 0 Then
                If Not Terminale.DisplayColori Then
                    picPagineGraph.Image = DisegnaOggetti(My.Settings.BackPagineG, My.Settings.GrigliaPagineG)
                Else
                    picPagineGraph.Image = DisegnaOggetti(PaginaGraph(IdPag).ColoreSfondo, PaginaGraph(IdPag).ColoreGriglia)
                End If
            ElseIf SelectView = 1 Then
                If Not Terminale.DisplayColori Then
                    picPagineGraph.Image = DisegnaOggetti(My.Settings.BackAllarmiG, My.Settings.GrigliaAllarmiG)
                Else
                    picPagineGraph.Image = DisegnaOggetti(AllarmeGraph(IdAlr).ColoreSfondo, AllarmeGraph(IdAlr).ColoreGriglia)
                End If
            End If

            ' After the image, the object list and the page macros are refreshed as well.
            AggiornaElencoOggettiGrafici()

            AggiornaMacroPagina()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Public Sub SetImageBackground(ByVal Color As Color)
        ' Replaces ImgDisegni with a new bitmap the size of picPagineGraph, filled with the given
        ' colour; the Graphics object is disposed after the fill.
        ImgDisegni = New Bitmap(picPagineGraph.Width, picPagineGraph.Height)
        Dim g As Graphics = Graphics.FromImage(ImgDisegni)
        Using br As New SolidBrush(Color)
            g.FillRectangle(br, 0, 0, ImgDisegni.Width, ImgDisegni.Height)
        End Using
        g.Dispose()
    End Sub

End Class
