' Handles double-clicks and mouse moves on the graphic page editor's picture box. A double-click
' in selection mode opens the editing form for the object under the pointer. A mouse move updates
' the status-bar coordinates, moves or resizes the selected object, or tracks the end point of a
' shape being drawn. Both handlers share form state: the selected object SelObj, the active Tool,
' the dragged edge mEdge, StartPoint and EndPoint, the zoom factor nZoom, and the Drawing and
' FlgMoveObj flags. Object coordinates are multiplied by nZoom to compare them with pointer
' pixels, and pointer pixels are divided by nZoom to store them back. During a drag, Cursor.Clip
' confines the pointer so the object stays inside the picture box, or inside the terminal's
' available area when SelectView is not 0.
Partial Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' In selection mode, a double-click inside the selected object's zoomed bounds opens that
    ''' object's editor. Otherwise the objects of the current page or alarm page are scanned in list
    ''' order, and the first object of the listed types that lies under the pointer is opened.
    ''' </summary>
    Private Sub PicGraph_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPagineGraph.MouseDoubleClick
        Try
            ' Releasing the clip first frees the pointer from any confinement left by a drag in
            ' PicGraph_MouseMove, even when the handler exits on the next line.
            Cursor.Clip = Nothing
            ' Only a left-button double-click with an object already selected goes further, so the
            ' scan below is reached only when SelObj is set but not hit.
            If Not ((SelObj IsNot Nothing) AndAlso (e.Button = Windows.Forms.MouseButtons.Left)) Then Exit Sub
            Dim picTmp As PictureBox = CType(sender, PictureBox)                                                            'Cast dell'oggetto sender per identificare il PictureBox sul quale è stato eseguito il doppio click
            Dim iTotObj As Integer = If(SelectView = 0, PaginaGraph(IdPag).Oggetto.Count, AllarmeGraph(IdAlr).Oggetto.Count) 'Imposta il numero totale degli oggetti presenti nella pagina visualizzata

            ' Tool 0 is the selection tool; with a drawing tool active, a double-click only clears
            ' the clip.
            If Tool = 0 Then            'Evento doppio click solo se non è attivo alcun strumento

                ' The hit test is in screen pixels with inclusive edges, using bounds scaled by
                ' nZoom and rounded by CInt. For example, X 10 and Width 20 at zoom 1.5 give the
                ' range 15 to 45.
                If SelObj IsNot Nothing AndAlso _
                   (e.X >= CInt(SelObj.X * nZoom)) And _
                   (e.X <= CInt((SelObj.X + SelObj.Width) * nZoom)) And _
                   (e.Y >= CInt(SelObj.Y * nZoom)) And _
                   (e.Y <= CInt((SelObj.Y + SelObj.Height) * nZoom)) Then
                    'Se un oggetto è stato selezionato se fa il doppio click sullo stesso apre la maschera di modifica
                    ApriSelObjDoppioClick(SelObj.IdObj)
                Else
                    'Se non è stato ancora selezionato alcun oggetto fa il ciclo tra tutti gli oggetti presenti e appena viene trovato quello sul punto in cui è stato effettuato il doppio click apre la maschera di modifica
                    If SelObj Is Nothing Then SelObj = New StrutturaOggetto
                    ' Each pass overwrites SelObj with the current object, so after a scan with no
                    ' hit, SelObj holds the last object of a non-empty list.
                    For n As Integer = 0 To iTotObj - 1
                        SelObj = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(n), AllarmeGraph(IdAlr).Oggetto(n))
                        ' Only these object types take part in the double-click search; objects of
                        ' other types are passed over even when they lie under the pointer.
                        If SelObj.Tipo = 2 Or SelObj.Tipo = 11 Or SelObj.Tipo = 14 Or SelObj.Tipo = 15 Or SelObj.Tipo = 16 Or SelObj.Tipo = 17 Or SelObj.Tipo = 18 Or SelObj.Tipo = 21 Or SelObj.Tipo = 19 Or SelObj.Tipo = 20 Or SelObj.Tipo = 12 Or SelObj.Tipo = 13 Or SelObj.Tipo = 22 Then
                            If e.X >= CInt(SelObj.X * nZoom) And e.X <= CInt((SelObj.X + SelObj.Width) * nZoom) And e.Y >= CInt(SelObj.Y * nZoom) And e.Y <= CInt((SelObj.Y + SelObj.Height) * nZoom) Then
                                ' This passes the loop index n, while the branch above passes
                                ' SelObj.IdObj. Exit For makes the earliest object in the list win
                                ' where objects overlap.
                                ApriSelObjDoppioClick(n)
                                Exit For
                            End If
                        End If
                    Next
                End If
                ' Both flags are cleared after every selection-mode double-click, whether or not
                ' an editor was opened.
                Drawing = False
                FlgMoveObj = False
            End If
        Catch ex As Exception
            ' An error is reported in a message box and the handler returns normally.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mouse move shows coordinates or sizes in the status bar, then acts by tool. With Tool 0, a
    ''' single selected object is moved or resized by the edge held in mEdge, and several selected
    ''' objects give a rubber-band EndPoint. Drawing tools update EndPoint, snapped to the grid in
    ''' some cases, or the radius, and the picture box is then repainted.
    ''' </summary>
    Private Sub PicGraph_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picPagineGraph.MouseMove
        Dim picTmp As PictureBox

        'Evento spostamento mouse su PictureBox pagina interfaccia grafica
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' While a drawing tool drags, the label shows the StartPoint–EndPoint size in object
            ' units, using the EndPoint from the previous move because it is updated further down.
            ' For example, StartPoint.X 30 and EndPoint.X 90 at zoom 2 show 30.
            If Tool <> 0 Then
                lblRow.Text = "Dim X: " & CInt(Math.Abs(StartPoint.X - EndPoint.X) / nZoom).ToString.PadLeft(3)
                lblCol.Text = "Dim Y: " & CInt(Math.Abs(StartPoint.Y - EndPoint.Y) / nZoom).ToString.PadLeft(3)
            End If
        Else
            'Se nessun pulsante del mouse è premuto manda le coordinate delle posizioni sulla barra di stato
            lblRow.Text = "X: " & CInt(e.X / nZoom).ToString.PadLeft(3)
            ' CInt rounds half to even, so e.Y 101 at zoom 2 gives 50.5 and displays 50.
            lblCol.Text = "Y: " & CInt(e.Y / nZoom).ToString.PadLeft(3)
        End If

        ' With a drawing tool selected, moves are ignored until Drawing is True. Selection mode
        ' always goes on.
        If Drawing = False And Tool <> 0 Then
            Exit Sub
        End If

        Try
            Select Case Tool
                Case 0
                    'SELEZIONA
                    picTmp = picPagineGraph

                    ' A count of exactly one takes the move and resize path. Any other count,
                    ' including zero, takes the rubber-band branch at the end of this case.
                    If OggettiSelezionati Is Nothing Then Exit Sub
                    If OggettiSelezionati.Count = 1 Then
                        'Se è selezionato un solo oggetto e non sono multioggetti

                        If SelObj Is Nothing Then Exit Sub
                        ' Lines (Tipo 3) treat X,Y and Width,Height as two end points rather than
                        ' as position and size. Their hit test uses NearLine instead of the
                        ' bounding box.
                        If SelObj.Tipo = 3 Then
                            'Controllo su visibilità per cursore LINEA
                            If ((e.Button = Windows.Forms.MouseButtons.Left And mEdge <> EDGEENUM.None)) Or (NearLine(SelObj, e.X, e.Y)) Then
                                ' The moving flag is set while the pointer is on the line or while
                                ' an edge drag is already running.
                                FlgMoveObj = True
                                If (e.Button = Windows.Forms.MouseButtons.Left) Then
                                    ' ImpostaCursore is called only while no edge is active; later
                                    ' moves in the same drag reuse whatever mEdge holds.
                                    If (mEdge = EDGEENUM.None) Then ImpostaCursore(SelObj, picTmp, e.X, e.Y)
                                    ' AreaDisponibile is used as left, top, right, bottom in grid
                                    ' cells, converted to pixels by grid size and zoom. For
                                    ' example, left 2 with Griglia_X 8 at zoom 1 starts the clip
                                    ' at pixel 16.
                                    If (mEdge = EDGEENUM.Top) OrElse (mEdge = EDGEENUM.Bottom) Then

                                        If (SelectView = 0) Then Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(0, 0, picTmp.Width, picTmp.Height)) _
                                        Else Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(CInt(Terminale.AreaDisponibile(0) * Terminale.Griglia_X * nZoom), CInt(Terminale.AreaDisponibile(1) * Terminale.Griglia_Y * nZoom), CInt((Terminale.AreaDisponibile(2) - Terminale.AreaDisponibile(0)) * Terminale.Griglia_X * nZoom), CInt((Terminale.AreaDisponibile(3) - Terminale.AreaDisponibile(1)) * Terminale.Griglia_Y * nZoom)))

                                    Else
                                        ' For other edges, the clip origin is shifted by
                                        ' StartPoint and its size is reduced by StartPoint plus
                                        ' EndPoint on each axis.
                                        If (SelectView = 0) Then Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(StartPoint.X, StartPoint.Y, picTmp.Width - StartPoint.X - EndPoint.X, picTmp.Height - StartPoint.Y - EndPoint.Y)) _
                                        Else Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(StartPoint.X + CInt(Terminale.AreaDisponibile(0) * Terminale.Griglia_X * nZoom), StartPoint.Y + CInt(Terminale.AreaDisponibile(1) * Terminale.Griglia_Y * nZoom), CInt((Terminale.AreaDisponibile(2) - Terminale.AreaDisponibile(0)) * Terminale.Griglia_X * nZoom) - StartPoint.X - EndPoint.X, CInt((Terminale.AreaDisponibile(3) - Terminale.AreaDisponibile(1)) * Terminale.Griglia_Y * nZoom) - StartPoint.Y - EndPoint.Y))


                                    End If

                                    ' The Bottom edge moves the first end point to the pointer and
                                    ' the Right edge moves the second, both converted to object
                                    ' units.
                                    Select Case mEdge
                                        Case EDGEENUM.Bottom
                                            SelObj.X = e.X / nZoom
                                            SelObj.Y = e.Y / nZoom
                                        Case EDGEENUM.Right
                                            SelObj.Width = e.X / nZoom
                                            SelObj.Height = e.Y / nZoom
                                        ' Center moves the whole line and keeps the gap between
                                        ' its end points on each axis. The smaller coordinate
                                        ' becomes the pointer minus StartPoint, and the other
                                        ' becomes that value plus the gap.
                                        Case EDGEENUM.Center
                                            Dim mDim As Integer
                                            ' For example, Y 10 and Height 40 give mDim 30. With
                                            ' pointer Y 70, StartPoint.Y 20 and zoom 1, the result
                                            ' is Y 50 and Height 80.
                                            mDim = Math.Abs(SelObj.Height - SelObj.Y)
                                            If (SelObj.Height < SelObj.Y) Then
                                                SelObj.Height = ((e.Y - StartPoint.Y) / nZoom)
                                                SelObj.Y = CInt(SelObj.Height + mDim)
                                            Else
                                                SelObj.Y = ((e.Y - StartPoint.Y) / nZoom)
                                                SelObj.Height = CInt(SelObj.Y + mDim)

                                            End If
                                            mDim = Math.Abs(SelObj.Width - SelObj.X)
                                            If (SelObj.Width < SelObj.X) Then
                                                SelObj.Width = ((e.X - StartPoint.X) / nZoom)
                                                SelObj.X = CInt(SelObj.Width + mDim)
                                            Else
                                                SelObj.X = ((e.X - StartPoint.X) / nZoom)
                                                SelObj.Width = CInt(SelObj.X + mDim)
                                            End If
                                    End Select
                                    ' SpostaRidimensionaOggetto runs only after the new
                                    ' coordinates are stored, with all four flags True for lines.
                                    SpostaRidimensionaOggetto(True, True, True, True)

                                    lblRow.Text = "Dim X: " & CInt(Math.Abs(StartPoint.X - EndPoint.X) / nZoom).ToString.PadLeft(3)
                                    lblCol.Text = "Dim Y: " & CInt(Math.Abs(StartPoint.Y - EndPoint.Y) / nZoom).ToString.PadLeft(3)
                                    ' The status labels show the StartPoint–EndPoint distance, not
                                    ' the line's own coordinates.
                                    Drawing = True
                                Else
                                    ImpostaCursore(SelObj, picTmp, e.X, e.Y)
                                End If
                            Else
                                ' When the pointer is off the line and no drag is running, the
                                ' default cursor returns and the edge is reset, so the next press
                                ' picks an edge afresh.
                                picTmp.Cursor = Cursors.Default
                                mEdge = EDGEENUM.None
                            End If
                            ' Lines never reach the rectangle logic below.
                            Exit Sub
                        End If

                        'Visibilità solo degli oggetti visibili
                        If ((e.Button = Windows.Forms.MouseButtons.Left And mEdge <> EDGEENUM.None)) Or ((e.X >= CInt(SelObj.X * nZoom)) And (e.X <= CInt((SelObj.X + SelObj.Width) * nZoom)) And (e.Y >= CInt(SelObj.Y * nZoom)) And (e.Y <= CInt((SelObj.Y + SelObj.Height) * nZoom))) Then

                            'Gestione cursore oggetto Link
                            If SelObj.Tipo = 22 Then
                                ' Link objects (Tipo 22) only get a hand cursor and cannot be
                                ' moved or resized from here.
                                picTmp.Cursor = Cursors.Hand
                                mEdge = EDGEENUM.None
                                Drawing = False
                                Exit Sub
                            End If

                            If (e.Button = Windows.Forms.MouseButtons.Left) Then 'sposta o ridimensiona
                                FlgMoveObj = True
                                ' As with lines, an edge is chosen only while mEdge is None.
                                If (mEdge = EDGEENUM.None) Then ImpostaCursore(SelObj, picTmp, e.X, e.Y)

                                ' These hold the clip bounds: the whole picture box by default, or
                                ' the terminal's available area in pixels when SelectView is 1.
                                Dim x As Integer = 0
                                Dim y As Integer = 0
                                Dim mw As Integer = picTmp.Width
                                Dim mh As Integer = picTmp.Height
                                Select Case mEdge
                                    ' The clip keeps the pointer at least 2 pixels above and left
                                    ' of the bottom-right corner. X and Y follow the pointer, then
                                    ' the size is taken from Obj_W/Obj_H and Obj_X/Obj_Y as they
                                    ' stand after SpostaRidimensionaOggetto. For example, Obj_X
                                    ' 10, Obj_W 50 and a new X of 20 give Width 40.
                                    Case EDGEENUM.TopLeft
                                        If (SelectView = 1) Then
                                            x = CInt(Terminale.AreaDisponibile(0) * Terminale.Griglia_X * nZoom)
                                            y = CInt(Terminale.AreaDisponibile(1) * Terminale.Griglia_Y * nZoom)
                                        End If
                                        Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(x, y, CInt((SelObj.X + SelObj.Width) * nZoom) - x - 2, CInt((SelObj.Y + SelObj.Height) * nZoom) - y - 2))
                                        SelObj.X = e.X / nZoom
                                        SelObj.Y = e.Y / nZoom
                                        SpostaRidimensionaOggetto(True, True, False, False)
                                        SelObj.Width = Obj_W + (Obj_X - SelObj.X)
                                        SelObj.Height = Obj_H + (Obj_Y - SelObj.Y)

                                    ' This case moves X and recomputes Width from Obj_W and Obj_X.
                                    ' Its clip spans the full height and ends 2 pixels before the
                                    ' right side.
                                    Case EDGEENUM.Top
                                        If (SelectView = 1) Then x = CInt(Terminale.AreaDisponibile(0) * Terminale.Griglia_X * nZoom)
                                        Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(x, 0, CInt((SelObj.X + SelObj.Width) * nZoom) - x - 2, picTmp.Height))
                                        SelObj.X = e.X / nZoom
                                        SpostaRidimensionaOggetto(True, False, False, False)
                                        SelObj.Width = Obj_W + (Obj_X - SelObj.X)

                                    ' Height becomes the distance from Y to the pointer, while X
                                    ' follows the pointer and Width is recomputed from Obj_W and
                                    ' Obj_X.
                                    Case EDGEENUM.TopRight
                                        If (SelectView = 1) Then
                                            x = CInt(Terminale.AreaDisponibile(0) * Terminale.Griglia_X * nZoom)
                                            mh = CInt(Terminale.AreaDisponibile(3) * Terminale.Griglia_Y * nZoom)
                                        End If
                                        ' The clip starts 2 pixels below the object's top and
                                        ' stops 2 pixels before its right side.
                                        Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(x, CInt(SelObj.Y * nZoom) + 2, CInt((SelObj.X + SelObj.Width) * nZoom) - x - 2, mh - CInt(SelObj.Y * nZoom) - 2))
                                        SelObj.Height = Math.Abs(SelObj.Y - CInt(e.Y / nZoom))
                                        SelObj.X = e.X / nZoom
                                        SpostaRidimensionaOggetto(True, False, False, True)

                                        SelObj.Width = Obj_W + (Obj_X - SelObj.X)

                                    ' Y follows the pointer and Height is recomputed, while Width
                                    ' becomes the distance from X to the pointer.
                                    Case EDGEENUM.BottomLeft
                                        If (SelectView = 1) Then
                                            mw = CInt(Terminale.AreaDisponibile(2) * Terminale.Griglia_X * nZoom)
                                            y = CInt(Terminale.AreaDisponibile(1) * Terminale.Griglia_Y * nZoom)
                                        End If
                                        Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(CInt(SelObj.X * nZoom) + 2, y, mw - CInt(SelObj.X * nZoom) - 2, CInt((SelObj.Y + SelObj.Height) * nZoom) - y - 2))
                                        SelObj.Y = e.Y / nZoom
                                        SelObj.Width = Math.Abs(SelObj.X - CInt(e.X / nZoom))
                                        SpostaRidimensionaOggetto(False, True, True, False)
                                        SelObj.Height = Obj_H + (Obj_Y - SelObj.Y)

                                    ' Only Width changes. For example, X 10 with pointer X 70 at
                                    ' zoom 2 gives 35, so Width is 25. The clip starts 2 pixels
                                    ' right of the object's left side.
                                    Case EDGEENUM.Left
                                        If (SelectView = 1) Then mw = CInt(Terminale.AreaDisponibile(2) * Terminale.Griglia_X * nZoom)
                                        Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(CInt(SelObj.X * nZoom) + 2, 0, mw - CInt(SelObj.X * nZoom) - 2, picTmp.Height))
                                        SelObj.Width = Math.Abs(SelObj.X - CInt(e.X / nZoom))
                                        SpostaRidimensionaOggetto(False, False, True, False)

                                    ' Both sizes become distances from the fixed top-left corner.
                                    ' The clip keeps the pointer 2 pixels below and right of that
                                    ' corner, within mw and mh.
                                    Case EDGEENUM.BottomRight
                                        If (SelectView = 1) Then
                                            mw = CInt(Terminale.AreaDisponibile(2) * Terminale.Griglia_X * nZoom)
                                            mh = CInt(Terminale.AreaDisponibile(3) * Terminale.Griglia_Y * nZoom)
                                        End If
                                        Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(CInt(SelObj.X * nZoom) + 2, CInt(SelObj.Y * nZoom) + 2, mw - CInt(SelObj.X * nZoom) - 2, mh - CInt(SelObj.Y * nZoom) - 2))
                                        SelObj.Height = Math.Abs(SelObj.Y - CInt(e.Y / nZoom))
                                        SelObj.Width = Math.Abs(SelObj.X - CInt(e.X / nZoom))
                                        SpostaRidimensionaOggetto(False, False, True, True)

                                    ' Y follows the pointer and Height is recomputed from Obj_H
                                    ' and Obj_Y. The clip ends 2 pixels above the object's bottom.
                                    Case EDGEENUM.Bottom
                                        If (SelectView = 1) Then y = CInt(Terminale.AreaDisponibile(1) * Terminale.Griglia_Y * nZoom)
                                        Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(0, y, picTmp.Width, CInt((SelObj.Y + SelObj.Height) * nZoom) - y - 2))
                                        SelObj.Y = e.Y / nZoom
                                        SpostaRidimensionaOggetto(False, True, False, False)
                                        SelObj.Height = Obj_H + (Obj_Y - SelObj.Y)

                                    ' Only Height changes, as the distance from Y to the pointer.
                                    ' The clip starts 2 pixels below the object's top.
                                    Case EDGEENUM.Right
                                        If (SelectView = 1) Then mh = CInt(Terminale.AreaDisponibile(3) * Terminale.Griglia_Y * nZoom)
                                        Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(0, CInt(SelObj.Y * nZoom) + 2, picTmp.Width, mh - CInt(SelObj.Y * nZoom) - 2))
                                        SelObj.Height = Math.Abs(SelObj.Y - CInt(e.Y / nZoom))
                                        SpostaRidimensionaOggetto(False, False, False, True)

                                    Case EDGEENUM.Center
                                        ' An object at least as large as the terminal on both axes
                                        ' is pinned at 0,0 and not moved.
                                        If (SelObj.Width >= Terminale.XMax) And (SelObj.Height >= Terminale.YMax) Then
                                            SelObj.X = 0
                                            SelObj.Y = 0
                                            Exit Sub
                                        End If

                                        ' The clip origin is the grab offset StartPoint, and its
                                        ' size is reduced by the object's zoomed size, so the
                                        ' object's far edges cannot pass the picture box or the
                                        ' available area.
                                        If SelectView = 0 Then
                                            Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(StartPoint.X, StartPoint.Y, picTmp.Width - CInt(SelObj.Width * nZoom), picTmp.Height - CInt(SelObj.Height * nZoom)))
                                        Else
                                            Cursor.Clip = picTmp.RectangleToScreen(New Rectangle(StartPoint.X + CInt(Terminale.AreaDisponibile(0) * Terminale.Griglia_X * nZoom), StartPoint.Y + CInt(Terminale.AreaDisponibile(1) * Terminale.Griglia_Y * nZoom), CInt((Terminale.AreaDisponibile(2) - Terminale.AreaDisponibile(0)) * Terminale.Griglia_X * nZoom) - CInt(SelObj.Width * nZoom), CInt((Terminale.AreaDisponibile(3) - Terminale.AreaDisponibile(1)) * Terminale.Griglia_Y * nZoom) - CInt(SelObj.Height * nZoom)))
                                        End If

                                        ' The position is the pointer minus the grab offset,
                                        ' clamped to 0 on each axis. For example, e.X 150 and
                                        ' StartPoint.X 30 at zoom 1.5 give X 80.
                                        SelObj.X = If(e.X >= StartPoint.X, (e.X - StartPoint.X) / nZoom, 0)
                                        SelObj.Y = If(e.Y >= StartPoint.Y, (e.Y - StartPoint.Y) / nZoom, 0)
                                        SpostaRidimensionaOggetto(True, True, False, False)

                                End Select

                                ' Width and Height are already in object units, so they are shown
                                ' without dividing by zoom.
                                lblRow.Text = "Dim X: " & SelObj.Width.ToString.PadLeft(3)
                                lblCol.Text = "Dim Y: " & SelObj.Height.ToString.PadLeft(3)
                                Drawing = True
                            Else
                                ' Hovering without the button only updates the cursor for the
                                ' object.
                                ImpostaCursore(SelObj, picTmp, e.X, e.Y)
                            End If
                        Else
                            ' When the pointer is outside the object and no drag is running, the
                            ' cursor and the edge are reset.
                            picTmp.Cursor = Cursors.Default
                            mEdge = EDGEENUM.None
                        End If
                    Else
                        ' With zero or several selected objects, a left drag extends the rubber
                        ' band from StartPoint to the pointer.
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            EndPoint.X = e.X
                            EndPoint.Y = e.Y
                            lblRow.Text = "Dim X: " & CInt(Math.Abs(StartPoint.X - EndPoint.X) / nZoom).ToString.PadLeft(3)
                            lblCol.Text = "Dim Y: " & CInt(Math.Abs(StartPoint.Y - EndPoint.Y) / nZoom).ToString.PadLeft(3)
                        Else
                            picTmp.Cursor = Cursors.Default
                            mEdge = EDGEENUM.None
                        End If
                    End If

                ' Tools 4 and 5 take the radius as the rounded distance from StartPoint. For
                ' example, offsets of 30 and 40 give 50 pixels, not divided by zoom.
                Case 4, 5   'Raggio

                    ' Moving without the left button ends the drawing before EndPoint is touched.
                    If (e.Button <> Windows.Forms.MouseButtons.Left) Then Drawing = False : Exit Sub
                    EndPoint.X = e.X
                    EndPoint.Y = e.Y
                    Raggio = CInt(Math.Sqrt((Math.Abs(StartPoint.X - EndPoint.X) ^ 2) + (Math.Abs(StartPoint.Y - EndPoint.Y) ^ 2)))

                Case 3, 6, 7, 8, 9, 10, 12, 14, 15, 16, 17, 18, 19, 21
                    If (e.Button <> Windows.Forms.MouseButtons.Left) Then Drawing = False : Exit Sub
                    ' And binds tighter than Or. Snapping applies in three cases: without colour
                    ' display when GrigliaTools(Tool) is set; with colour display when
                    ' chkInGriglia is unchecked; and with colour display for tools 14, 15 and 16.
                    If (Not Terminale.DisplayColori) And (GrigliaTools(Tool) = True) Or (Terminale.DisplayColori) And (chkInGriglia.Checked = False) Or (Terminale.DisplayColori) And ((Tool = 16) Or (Tool = 14) Or (Tool = 15)) Then
                        ' Integer division floors to the zoomed grid cell. For example, Griglia_X
                        ' 8 at zoom 2 gives 16-pixel cells, so e.X 50 snaps to 48.
                        EndPoint.X = (e.X \ CInt(Terminale.Griglia_X * nZoom)) * CInt(Terminale.Griglia_X * nZoom)
                        EndPoint.Y = (e.Y \ CInt(Terminale.Griglia_Y * nZoom)) * CInt(Terminale.Griglia_Y * nZoom)
                    Else
                        EndPoint.X = e.X
                        EndPoint.Y = e.Y
                    End If
            End Select
            ' Every path that reaches here repaints; the Exit Sub paths above skip the repaint.
            picPagineGraph.Invalidate()

        Catch ex As Exception
            ' As in the double-click handler, errors end up in a message box.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
