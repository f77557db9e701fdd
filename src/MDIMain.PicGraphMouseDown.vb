' Handles a mouse press on the graphic page picture box and branches on the current tool kept in
' Variabili_Costanti.Tool. The selection and arrow tools hit-test the objects of the current page
' or alarm view. They update OggettiSelezionati and SelObj, and they record click offsets in
' StartPoint and EndPoint. The arrow tool can then confirm and delete the hit object, and a
' selection right-click builds and shows the context menu. Pen, eraser and shape tools set Drawing
' and clip the cursor to an allowed area. Placement tools snap a position and open a dialog, or
' add an image object themselves. The values left in StartPoint, EndPoint, Drawing, the selection
' and Cursor.Clip are the state this press hands on to the rest of the interaction.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits KryptonForm

    ''' <summary>
    ''' Runs on every press over picPagineGraph; when SelectView is 0 it works on
    ''' PaginaGraph(IdPag), otherwise on AllarmeGraph(IdAlr), with all click coordinates in zoomed
    ''' pixels.
    ''' </summary>
    Private Sub PicGraph_MouseDown(sender As Object, e As MouseEventArgs) Handles picPagineGraph.MouseDown
        'Questa Subroutine viene eseguita una volta ciccato il mouse sulla PictureBox della pagina grafica, a seconda della selezione dello specifico Tool (Funzione del mouse),
        'vengono eseguite delle specifiche Subroutine.
        If Variabili_Costanti.Tool = Variabili_Costanti.SELEZIONA And e.Button <> Windows.Forms.MouseButtons.Left And e.Button <> Windows.Forms.MouseButtons.Right Or Variabili_Costanti.Tool <> Variabili_Costanti.SELEZIONA And e.Button <> Windows.Forms.MouseButtons.Left Then Return 'Se non è stato premuto il tasto sinistro esce.
        ' Because And binds tighter than Or, the early return above keeps left or right presses
        ' for the selection tool and only left presses for every other tool.
        Dim TempPicture As PictureBox = CType(sender, PictureBox)
        ' Local flag for whether this press landed on an object; it decides between dragging and
        ' rubber-banding and which context menu items show.
        Dim FlgMoveObj As Boolean = False

        ' When ControllaAllarmiFissi(True) returns True, the press is ignored before any selection
        ' or drawing state is touched.
        If ControllaAllarmiFissi(True) Then Return

        Try
            FlgFocus = True
            ' In the alarm view, presses outside the available area are dropped; its bounds are in
            ' grid cells, so they are scaled by grid size and zoom, e.g. AreaDisponibile(0)=2,
            ' Griglia_X=8, nZoom=2 gives a left edge of 32 pixels.
            If Variabili_Costanti.SelectView = 1 Then 'Controllo area Allarmi...
                If e.X < CInt(Variabili_Costanti.Terminale.AreaDisponibile(0) * Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom) Then Return
                If e.X > CInt(Variabili_Costanti.Terminale.AreaDisponibile(2) * Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom) Then Return
                If e.Y < CInt(Variabili_Costanti.Terminale.AreaDisponibile(1) * Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom) Then Return
                If e.Y > CInt(Variabili_Costanti.Terminale.AreaDisponibile(3) * Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom) Then Return
            End If

            ' This is the shared flag in Variabili_Costanti, not the local variable of the same
            ' name declared above.
            Variabili_Costanti.FlgMoveObj = False
            ' Every tool except selection starts from an empty selection, so the arrow tool only
            ' ever acts on the object hit by this press.
            If Variabili_Costanti.Tool <> Variabili_Costanti.SELEZIONA Then 'Azzera Oggetti Selezionati.
                ' ReDim to -1 leaves a zero-length array, so Count is 0 afterwards.
                ReDim Variabili_Costanti.OggettiSelezionati(-1)
                SelObj = Nothing
            End If

            Select Case Variabili_Costanti.Tool 'Controllo Freccia/Selezione...
                Case Variabili_Costanti.FRECCIA, Variabili_Costanti.SELEZIONA 'Controllo se è stato Ciccato su un Oggetto o su Niente.
                    Dim IdSelObj As Integer : Dim TotObj As Integer
                    ' A plain left press with a non-default cursor, and with something already
                    ' selected, drags the existing selection; a shift press, right press or
                    ' default cursor goes to the hit-test scan instead.
                    If Variabili_Costanti.Tool = Variabili_Costanti.SELEZIONA And Not FlgShift And e.Button = MouseButtons.Left And TempPicture.Cursor <> Cursors.Default Then
                        'Eseguito se è stato ciccato su di un Oggetto nel Tool Selezione...
                        If Variabili_Costanti.OggettiSelezionati.Count > 0 Then
                            ' The first selected entry is the anchor whose geometry the drag
                            ' offsets are measured from.
                            If Variabili_Costanti.SelectView = 0 Then
                                SelObj = Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(Variabili_Costanti.OggettiSelezionati(0))
                            Else
                                SelObj = Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto(Variabili_Costanti.OggettiSelezionati(0))
                            End If

                            ' Keeps the anchor's geometry at press time in the form fields Obj_X
                            ' to Obj_H.
                            Obj_X = SelObj.X : Obj_Y = SelObj.Y : Obj_W = SelObj.Width : Obj_H = SelObj.Height
                            ' A line keeps one end in X,Y and the other in Width,Height, so both
                            ' offsets are taken against the smaller and larger coordinates; e.g.
                            ' X=10, Width=50, zoom 2, e.X=40 gives StartPoint.X=20 and
                            ' EndPoint.X=60.
                            If SelObj.Tipo = Variabili_Costanti.LINEA Then
                                Variabili_Costanti.StartPoint.X = e.X - Math.Min(CInt(SelObj.X * Variabili_Costanti.nZoom), CInt(SelObj.Width * Variabili_Costanti.nZoom))
                                Variabili_Costanti.StartPoint.Y = e.Y - Math.Min(CInt(SelObj.Y * Variabili_Costanti.nZoom), CInt(SelObj.Height * Variabili_Costanti.nZoom))
                                Variabili_Costanti.EndPoint.X = Math.Max(CInt(SelObj.X * Variabili_Costanti.nZoom), CInt(SelObj.Width * Variabili_Costanti.nZoom)) - e.X
                                Variabili_Costanti.EndPoint.Y = Math.Max(CInt(SelObj.Y * Variabili_Costanti.nZoom), CInt(SelObj.Height * Variabili_Costanti.nZoom)) - e.Y
                            Else
                                ' Other objects only need the click's distance from their top-left
                                ' corner; e.g. X=10, zoom 2, e.X=40 gives StartPoint.X=20.
                                Variabili_Costanti.StartPoint.X = e.X - CInt(SelObj.X * Variabili_Costanti.nZoom)
                                Variabili_Costanti.StartPoint.Y = e.Y - CInt(SelObj.Y * Variabili_Costanti.nZoom)
                            End If
                            FlgMoveObj = True
                        End If
                    Else
                        'Eseguito se è stato ciccato su di un Oggetto e il Tool selezionato non è Selezione...
                        If Variabili_Costanti.OggettiSelezionati.Count = 1 Then IdSelObj = Variabili_Costanti.OggettiSelezionati(0) Else IdSelObj = 0
                        ' The scan starts just after the single selected object, so repeated
                        ' clicks on stacked objects cycle through them; with none or several
                        ' selected it starts after index 0.
                        If Variabili_Costanti.SelectView = 0 Then TotObj = Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto.Count Else TotObj = Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto.Count
                        ' If no object is hit, the loop ends with FlgMoveObj False, and an empty
                        ' object list skips the loop with the flag still False.
                        For i = 1 To TotObj
                            FlgMoveObj = False : Dim k As Integer
                            ' Wraps the index around the object list; e.g. TotObj=5 and IdSelObj=3
                            ' visits 4, 0, 1, 2 and then 3, the selected object itself, last.
                            If IdSelObj + i > TotObj - 1 Then k = IdSelObj + i - TotObj Else k = IdSelObj + i
                            If Variabili_Costanti.SelectView = 0 Then SelObj = Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(k) Else SelObj = Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto(k)
                            If SelObj.Tipo = Variabili_Costanti.LINEA Then
                                ' Lines are hit-tested with NearLine rather than by their bounding
                                ' box.
                                If NearLine(SelObj, e.X, e.Y) Then
                                    ' Clicking an object that is already in the selection keeps
                                    ' the selection and moves that object to the front as the new
                                    ' anchor.
                                    If Variabili_Costanti.Tool = Variabili_Costanti.SELEZIONA And Variabili_Costanti.OggettiSelezionati.Contains(k) Then
                                        Dim FlgCheck As Boolean = False 'Messo in selezione multipla.
                                        ' Walking down from the end, once k is found each entry
                                        ' takes the value of the one before it; e.g. [4,7,2] with
                                        ' k=2 becomes [4,4,7], and the write below turns it into
                                        ' [2,4,7].
                                        For j = Variabili_Costanti.OggettiSelezionati.Count - 1 To 1 Step -1 'Elimina Selezione Multipla...
                                            If Variabili_Costanti.OggettiSelezionati(j) = k Then FlgCheck = True
                                            If FlgCheck Then Variabili_Costanti.OggettiSelezionati(j) = Variabili_Costanti.OggettiSelezionati(j - 1)
                                        Next
                                    Else
                                        ' Otherwise the selection is replaced by a one-element
                                        ' array, which the next statement fills with k.
                                        ReDim Variabili_Costanti.OggettiSelezionati(0) 'Selezione Singola...
                                    End If
                                    FlgMoveObj = True
                                    Variabili_Costanti.OggettiSelezionati(0) = k
                                    Obj_X = SelObj.X : Obj_Y = SelObj.Y : Obj_W = SelObj.Width : Obj_H = SelObj.Height
                                    ' Only a line hit shows its raw coordinates in lblPagina.
                                    lblPagina.Text = SelObj.X.ToString & " - " & SelObj.Y.ToString & " - " & SelObj.Width.ToString & " - " & SelObj.Height.ToString
                                    ' Same line offsets as in the drag branch, now taken from the
                                    ' newly hit line.
                                    Variabili_Costanti.StartPoint.X = e.X - Math.Min(CInt(SelObj.X * Variabili_Costanti.nZoom), CInt(SelObj.Width * Variabili_Costanti.nZoom))
                                    Variabili_Costanti.StartPoint.Y = e.Y - Math.Min(CInt(SelObj.Y * Variabili_Costanti.nZoom), CInt(SelObj.Height * Variabili_Costanti.nZoom))
                                    Variabili_Costanti.EndPoint.X = Math.Max(CInt(SelObj.X * Variabili_Costanti.nZoom), CInt(SelObj.Width * Variabili_Costanti.nZoom)) - e.X
                                    Variabili_Costanti.EndPoint.Y = Math.Max(CInt(SelObj.Y * Variabili_Costanti.nZoom), CInt(SelObj.Height * Variabili_Costanti.nZoom)) - e.Y
                                    Exit For
                                End If
                            Else
                                ' With NumColors at 65536, a text object is hit-tested at the
                                ' position stored for the selected language, which is first
                                ' written into SelObj's X and Y.
                                If Variabili_Costanti.NumColors = 65536 _
                                    AndAlso SelObj.Tipo = Variabili_Costanti.TESTO Then
                                    SelObj.X = SelObj.Testo(Variabili_Costanti.SelLang).X_Lang : SelObj.Y = SelObj.Testo(Variabili_Costanti.SelLang).Y_Lang
                                End If
                                ' Strict comparisons leave out the border; e.g. X=10, Width=20,
                                ' zoom 2 hits only for e.X from 21 to 59.
                                If e.X > CInt(SelObj.X * Variabili_Costanti.nZoom) And e.X < CInt((SelObj.X + SelObj.Width) * Variabili_Costanti.nZoom) And
                                   e.Y > CInt(SelObj.Y * Variabili_Costanti.nZoom) And e.Y < CInt((SelObj.Y + SelObj.Height) * Variabili_Costanti.nZoom) Then
                                    If Variabili_Costanti.Tool = Variabili_Costanti.SELEZIONA And Variabili_Costanti.OggettiSelezionati.Contains(k) Then
                                        Dim FlgCheck As Boolean = False 'Messo in selezione multipla.
                                        For j = Variabili_Costanti.OggettiSelezionati.Count - 1 To 1 Step -1 'Elimina Selezione Multipla...
                                            If Variabili_Costanti.OggettiSelezionati(j) = k Then FlgCheck = True
                                            If FlgCheck Then Variabili_Costanti.OggettiSelezionati(j) = Variabili_Costanti.OggettiSelezionati(j - 1)
                                        Next
                                    Else
                                        ReDim Variabili_Costanti.OggettiSelezionati(0) 'Selezione Singola...
                                    End If
                                    FlgMoveObj = True
                                    Variabili_Costanti.OggettiSelezionati(0) = k
                                    Obj_X = SelObj.X : Obj_Y = SelObj.Y : Obj_W = SelObj.Width : Obj_H = SelObj.Height
                                    Variabili_Costanti.StartPoint.X = e.X - CInt(SelObj.X * Variabili_Costanti.nZoom)
                                    Variabili_Costanti.StartPoint.Y = e.Y - CInt(SelObj.Y * Variabili_Costanti.nZoom)
                                    Exit For
                                End If
                            End If
                        Next
                    End If

                    ' Arrow tool: if the press hit something, the graphics are redrawn and a
                    ' Yes/No question is asked; on Yes, CancellaOggettiSelezionati runs between
                    ' two SalvaUndo(2, ...) calls, opened with True and closed with False.
                    If Variabili_Costanti.Tool = Variabili_Costanti.FRECCIA Then
                        If Variabili_Costanti.OggettiSelezionati.Count > 0 Then
                            AggiornaGrafica() : Dim idRes As DialogResult = MessageBox.Show(Variabili_Costanti.ResourcesLang(571), Variabili_Costanti.ResourcesLang(23), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If idRes = Windows.Forms.DialogResult.Yes Then
                                SalvaUndo(2, True)
                                CancellaOggettiSelezionati()
                                SalvaUndo(2, False)
                            End If
                        End If
                    Else
                        ' Selection tool with no hit: the selection is cleared, and a left press
                        ' starts a rubber band of zero size at the click.
                        If Not FlgMoveObj Then
                            ReDim Variabili_Costanti.OggettiSelezionati(-1) : SelObj = Nothing
                            If e.Button = MouseButtons.Left Then
                                Drawing = True : Variabili_Costanti.StartPoint.X = e.X : Variabili_Costanti.StartPoint.Y = e.Y : Variabili_Costanti.EndPoint.X = e.X : Variabili_Costanti.EndPoint.Y = e.Y
                                'Ciccato con il mouse per la prima volta, perciò blocca il cursore nell'area del disegno...
                                Cursor.Clip = TempPicture.RectangleToScreen(TempPicture.ClientRectangle)
                            End If
                        End If
                        ' On a right press, items 0, 1, 5 and 6 show only when an object was hit;
                        ' item 2 is left as it is.
                        If Variabili_Costanti.Tool = Variabili_Costanti.SELEZIONA And e.Button = MouseButtons.Right Then 'Ciccato Destro...
                            ContextMenuGraph.Items.Item(0).Visible = FlgMoveObj : ContextMenuGraph.Items.Item(1).Visible = FlgMoveObj
                            ' Items 3 and 4 need the page view and exactly one selected object;
                            ' after a hit SelObj is that object, because a miss clears the
                            ' selection.
                            If SelectView = 0 AndAlso Variabili_Costanti.OggettiSelezionati.Count = 1 Then
                                ' Only the listed object types carry a variable whose type is used
                                ' to pick the filter below.
                                If SelObj.Tipo = 11 Or SelObj.Tipo = DISTANCE Or SelObj.Tipo = 15 Or SelObj.Tipo = 16 Or SelObj.Tipo = 13 Or SelObj.Tipo = 18 Or SelObj.Tipo = 21 Or SelObj.Tipo = 19 Then
                                    ' The filter groups several variable types under GRAPH or OBJ,
                                    ' keeps the gauge-like types as they are, and clears it for
                                    ' anything else.
                                    Select Case Variabili_Costanti.ElencoVariabili(SelObj.IdVar).TipoVar
                                        Case "GRAPH", "GRAPH_XY", "GRAPH_GAUSS"
                                            Variabili_Costanti.FiltroVar = "GRAPH" 'Imposto il Filtro.
                                        Case "TACHI", "SLIDE", "H_ISTO", "V_ISTO", "QUADRANT"
                                            Variabili_Costanti.FiltroVar = Variabili_Costanti.ElencoVariabili(SelObj.IdVar).TipoVar 'Imposto il Filtro.
                                        Case "OBJ", "BIT_OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"
                                            Variabili_Costanti.FiltroVar = "OBJ" 'Imposto il Filtro.
                                        Case Else
                                            Variabili_Costanti.FiltroVar = String.Empty 'Non Imposto il Filtro.
                                    End Select
                                    ' Keeps the object's variable index for the variable-related
                                    ' menu items.
                                    Variabili_Costanti.SelVarInPage = SelObj.IdVar
                                    ContextMenuGraph.Items.Item(3).Visible = FlgMoveObj : ContextMenuGraph.Items.Item(4).Visible = FlgMoveObj
                                Else
                                    ContextMenuGraph.Items.Item(3).Visible = False : ContextMenuGraph.Items.Item(4).Visible = False
                                End If
                            Else
                                ContextMenuGraph.Items.Item(3).Visible = False : ContextMenuGraph.Items.Item(4).Visible = False
                            End If
                            ContextMenuGraph.Items.Item(5).Visible = FlgMoveObj : ContextMenuGraph.Items.Item(6).Visible = FlgMoveObj
                            AggiornaGrafica()
                            ' AggiornaGrafica above redraws the picked objects before the menu
                            ' opens.
                            ContextMenuGraph.Show(Me, KryptonContextMenuPositionH.Right, KryptonContextMenuPositionV.Below)
                        End If
                    End If
                ' Pen and eraser start drawing at the click with Raggio reset to 1, and the cursor
                ' is confined to a square centred on the click.
                Case Variabili_Costanti.PENNA, Variabili_Costanti.GOMMA 'Controllo Matita.
                    Drawing = True : Variabili_Costanti.StartPoint.X = e.X : Variabili_Costanti.StartPoint.Y = e.Y : Raggio = 1
                    If Variabili_Costanti.SelectView = 0 Then
                        Dim Temp1, Temp2, Temp3, Temp4, XTemp As Integer
                        ' Temp1/Temp3 are the zoomed half height/width of the terminal and
                        ' Temp2/Temp4 the full ones, used to measure the distance from the click
                        ' to the nearest edge.
                        Temp1 = CInt(Variabili_Costanti.Terminale.YMax / 2 * Variabili_Costanti.nZoom)
                        Temp2 = CInt(Variabili_Costanti.Terminale.YMax * Variabili_Costanti.nZoom)
                        Temp3 = CInt(Variabili_Costanti.Terminale.XMax / 2 * Variabili_Costanti.nZoom)
                        Temp4 = CInt(Variabili_Costanti.Terminale.XMax * Variabili_Costanti.nZoom)
                        XTemp = If(Variabili_Costanti.StartPoint.X < Temp3, Variabili_Costanti.StartPoint.X, Temp4 - Variabili_Costanti.StartPoint.X)
                        Dim YTemp = If(Variabili_Costanti.StartPoint.Y < Temp1, Variabili_Costanti.StartPoint.Y, Temp2 - Variabili_Costanti.StartPoint.Y)
                        ' The square's half-side is 0.707 times the smaller edge distance; e.g.
                        ' XMax=320, YMax=240, zoom 1 and a click at (100,50) give TempMin=50 and a
                        ' clip of 65,15,71,71.
                        Dim TempMin As Integer = Math.Min(XTemp, YTemp)
                        Cursor.Clip = TempPicture.RectangleToScreen(New Rectangle(CInt(Variabili_Costanti.StartPoint.X - TempMin * 0.707), CInt(Variabili_Costanti.StartPoint.Y - TempMin * 0.707), CInt((TempMin * 0.707) * 2), CInt((TempMin * 0.707) * 2)))
                    Else 'Siamo nel visualizza Allarmi...
                        Dim Temp1, Temp2, Temp3, Temp4, XTemp, YTemp As Integer
                        ' Same square in the alarm view, but the distances are measured to the
                        ' edges of the available area; Temp3 and Temp4 are its zoomed midpoints.
                        Temp1 = CInt(Variabili_Costanti.Terminale.AreaDisponibile(0) * Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom)
                        Temp2 = CInt(Variabili_Costanti.Terminale.AreaDisponibile(1) * Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom)
                        Temp3 = CInt(((Variabili_Costanti.Terminale.AreaDisponibile(2) - Variabili_Costanti.Terminale.AreaDisponibile(0)) / 2 + Variabili_Costanti.Terminale.AreaDisponibile(0)) * Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom)
                        Temp4 = CInt(((Variabili_Costanti.Terminale.AreaDisponibile(3) - Variabili_Costanti.Terminale.AreaDisponibile(1)) / 2 + Variabili_Costanti.Terminale.AreaDisponibile(1)) * Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom)
                        XTemp = If(Variabili_Costanti.StartPoint.X < Temp3, Variabili_Costanti.StartPoint.X - Temp1, CInt(Variabili_Costanti.Terminale.AreaDisponibile(2) * Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom) - Variabili_Costanti.StartPoint.X)
                        YTemp = If(Variabili_Costanti.StartPoint.Y < Temp4, Variabili_Costanti.StartPoint.Y - Temp2, CInt(Variabili_Costanti.Terminale.AreaDisponibile(3) * Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom) - Variabili_Costanti.StartPoint.Y)
                        Dim TempMin As Integer = Math.Min(XTemp, YTemp)
                        Cursor.Clip = TempPicture.RectangleToScreen(New Rectangle(CInt(Variabili_Costanti.StartPoint.X - TempMin * 0.707), CInt(Variabili_Costanti.StartPoint.Y - TempMin * 0.707), CInt((TempMin * 0.707) * 2), CInt((TempMin * 0.707) * 2)))
                    End If
                ' Shape tools drag from a start point to an end point, both set to the click here.
                Case 3, 6, 7, 8, 9, 10, 14, 15, 16, 17, 18, 19, 21
                    ' These tools need ControllaNumeroVariabiliPagina to return True; otherwise
                    ' the press ends before Drawing is set and without refreshing the object list.
                    If Variabili_Costanti.Tool = 21 OrElse Variabili_Costanti.Tool = 18 OrElse Variabili_Costanti.Tool = 16 OrElse Variabili_Costanti.Tool = DISTANCE OrElse Variabili_Costanti.Tool = 15 OrElse Variabili_Costanti.Tool = 19 Then
                        If Not Funzioni_Programma.ControllaNumeroVariabiliPagina() Then Return
                    End If
                    Drawing = True
                    'Controlla se è da disegnare in griglia o no...
                    If (Not Variabili_Costanti.Terminale.DisplayColori And Variabili_Costanti.GrigliaTools(Variabili_Costanti.Tool)) OrElse
                        (Variabili_Costanti.Terminale.DisplayColori AndAlso Not chkInGriglia.Checked) OrElse
                        (Variabili_Costanti.Terminale.DisplayColori AndAlso (Variabili_Costanti.Tool = 16 Or Variabili_Costanti.Tool = DISTANCE Or Variabili_Costanti.Tool = 15)) Then
                        ' Rounds down to the zoomed grid cell; e.g. Griglia_X=8, zoom 1.5 makes a
                        ' 12-pixel cell, so e.X=50 gives 48.
                        Variabili_Costanti.StartPoint.X = CInt((e.X \ CInt((Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom))) * CInt((Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom)))
                        Variabili_Costanti.StartPoint.Y = CInt((e.Y \ CInt((Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom))) * CInt((Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom)))
                        Variabili_Costanti.EndPoint.X = CInt((e.X \ CInt((Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom))) * CInt((Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom)))
                        Variabili_Costanti.EndPoint.Y = CInt((e.Y \ CInt((Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom))) * CInt((Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom)))
                    Else
                        Variabili_Costanti.StartPoint.X = e.X : Variabili_Costanti.StartPoint.Y = e.Y : Variabili_Costanti.EndPoint.X = e.X : Variabili_Costanti.EndPoint.Y = e.Y
                    End If

                    ' The page view confines the drag to the whole picture box; the alarm view
                    ' confines it to the available area, converted from grid cells to zoomed
                    ' pixels.
                    If Variabili_Costanti.SelectView = 0 Then 'Selezione Pagina Grafica...
                        Cursor.Clip = TempPicture.RectangleToScreen(TempPicture.ClientRectangle)
                    Else
                        'Selezione Allarmi il mouse può muoversi in solo in una determinata area..
                        Cursor.Clip = TempPicture.RectangleToScreen(New Rectangle(CInt(Variabili_Costanti.Terminale.AreaDisponibile(0) * Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom), CInt(Variabili_Costanti.Terminale.AreaDisponibile(1) * Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom), CInt(((Variabili_Costanti.Terminale.AreaDisponibile(2)) - (Variabili_Costanti.Terminale.AreaDisponibile(0))) * Variabili_Costanti.Terminale.Griglia_X * Variabili_Costanti.nZoom), CInt(((Variabili_Costanti.Terminale.AreaDisponibile(3)) - (Variabili_Costanti.Terminale.AreaDisponibile(1))) * Variabili_Costanti.Terminale.Griglia_Y * Variabili_Costanti.nZoom)))
                    End If
                ' Placement tools work from one point, which here is the press position.
                Case 2, 11, 12, 13, 20, 22 'Controllo Testo.
                    ' On a colour display with chkInGriglia checked, the raw click coordinates are
                    ' kept; otherwise they are divided by the zoom.
                    If Variabili_Costanti.Terminale.DisplayColori AndAlso chkInGriglia.Checked Then
                        Variabili_Costanti.StartPoint.X = e.X : Variabili_Costanti.StartPoint.Y = e.Y
                    Else
                        Variabili_Costanti.StartPoint.X = CInt(e.X / Variabili_Costanti.nZoom)
                        Variabili_Costanti.StartPoint.Y = CInt(e.Y / Variabili_Costanti.nZoom)
                    End If
                    ' The unzoomed point is snapped to the unzoomed grid; e.g. zoom 2,
                    ' Griglia_X=8, e.X=75 gives 37.5, which CInt rounds to 38, then 32.
                    If Not Variabili_Costanti.Terminale.DisplayColori OrElse
                        (Variabili_Costanti.Terminale.DisplayColori AndAlso Not chkInGriglia.Checked) Then
                        Variabili_Costanti.StartPoint.X = CInt((Variabili_Costanti.StartPoint.X \ CInt((Variabili_Costanti.Terminale.Griglia_X))) * CInt((Variabili_Costanti.Terminale.Griglia_X)))
                        Variabili_Costanti.StartPoint.Y = CInt((Variabili_Costanti.StartPoint.Y \ CInt((Variabili_Costanti.Terminale.Griglia_Y))) * CInt((Variabili_Costanti.Terminale.Griglia_Y)))
                    End If
                    ' Start and end coincide because these tools place rather than drag.
                    Variabili_Costanti.EndPoint.X = Variabili_Costanti.StartPoint.X : Variabili_Costanti.EndPoint.Y = Variabili_Costanti.StartPoint.Y
                    If Variabili_Costanti.Tool = Variabili_Costanti.TESTO Then
                        FlgTextTouch = False : frmInputTesto.ShowDialog()
                    ElseIf Variabili_Costanti.Tool = 11 Then
                        If Not Funzioni_Programma.ControllaNumeroVariabiliPagina() Then Return
                        Variabili_Costanti.SelVarInPage = -1 : Variabili_Costanti.FiltroVar = String.Empty : frmSceltaVariabile.ShowDialog()
                    ElseIf Variabili_Costanti.Tool = 12 Then
                        Dim idImgPix As String = Nothing : Dim idVarImg As Integer 'Immagine Lib Kernel...
                        ' The image position is always divided by the zoom and snapped under the
                        ' same rule as above, independently of StartPoint.
                        Dim XObjImage As Integer = CInt(e.X / Variabili_Costanti.nZoom) : Dim YObjImage As Integer = CInt(e.Y / Variabili_Costanti.nZoom)
                        If Not Variabili_Costanti.Terminale.DisplayColori OrElse
                    (Variabili_Costanti.Terminale.DisplayColori AndAlso Not chkInGriglia.Checked) Then
                            XObjImage = CInt((XObjImage \ CInt((Variabili_Costanti.Terminale.Griglia_X))) * CInt((Variabili_Costanti.Terminale.Griglia_X)))
                            YObjImage = CInt((YObjImage \ CInt((Variabili_Costanti.Terminale.Griglia_Y))) * CInt((Variabili_Costanti.Terminale.Griglia_Y)))
                        End If
                        ' An empty name means the file choice was cancelled, and a failed space
                        ' check also ends the press; both refresh the object list before
                        ' returning.
                        idImgPix = RichiestaNomeFileBmpArchivio() : If idImgPix = String.Empty Then AggiornaElencoOggettiGrafici() : Return 'Uscita con Annulla
                        If Not ControllaSpazioNecessarioImmagine(idImgPix, XObjImage, YObjImage, False) Then AggiornaElencoOggettiGrafici() : Return
                        ' The new object is given type, mode, position and size between the two
                        ' undo calls; its IdVar starts at -1.
                        SalvaUndo(2, True)
                        Dim ObjTemp As StrutturaOggetto = AggiungiNuovoOggetto() : ObjTemp.Tipo = Variabili_Costanti.Tool
                        ObjTemp.Modo = "DEL" : ObjTemp.IdVar = -1
                        ObjTemp.X = Variabili_Costanti.Img_Dim_X : ObjTemp.Y = Variabili_Costanti.Img_Dim_Y : ObjTemp.Width = Variabili_Costanti.ImageLibKer.Width : ObjTemp.Height = Variabili_Costanti.ImageLibKer.Height
                        Variabili_Costanti.ImageBmp = Variabili_Costanti.ImageLibKer
                        SalvaUndo(2, False)

                        ' The wait form stays up while the bitmap is converted and its image id is
                        ' looked up, and that id becomes the object's IdVar.
                        frmWait.Show() : frmWait.lblMessaggio.Text = Variabili_Costanti.ResourcesLang(627) : frmWait.Refresh()
                        Dim fileImgBmpPix As String = ConvertiBmpPixel(Variabili_Costanti.ImageBmp)
                        idVarImg = TrovaIdImmagine(fileImgBmpPix) : ObjTemp.IdVar = idVarImg : frmWait.Close()
                    ElseIf Variabili_Costanti.Tool = 13 Then
                        If Not Funzioni_Programma.ControllaNumeroVariabiliPagina() Then Return
                        ' Tool 13 opens the variable picker filtered to OBJ variables.
                        Variabili_Costanti.SelVarInPage = -1 : Variabili_Costanti.FiltroVar = "OBJ" : frmSceltaVariabile.ShowDialog()
                    ElseIf Variabili_Costanti.Tool = ALTEZZA_BAR Then
                        ' Only one ALTEZZA_BAR object is allowed per page; if one exists a warning
                        ' is shown and nothing is opened.
                        For i = 0 To Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto.Count - 1
                            If Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(i).Tipo = ALTEZZA_BAR Then
                                MessageBox.Show(Variabili_Costanti.ResourcesLang(592), Variabili_Costanti.ResourcesLang(591), MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Return
                            End If
                        Next
                        frmMenuGraph.ShowDialog()
                    ElseIf Variabili_Costanti.Tool = 22 Then
                        ' Tool 22 follows the same one-per-page rule before opening its dialog.
                        For i = 0 To Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto.Count - 1
                            If Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(i).Tipo = 22 Then
                                MessageBox.Show(Variabili_Costanti.ResourcesLang(1293), Variabili_Costanti.ResourcesLang(1295), MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Return
                            End If
                        Next
                        frmMenuTendina.ShowDialog()
                    End If
                    AggiornaGrafica()
            End Select
            ' Reached after any case that did not return, so the object list matches the selection
            ' or the objects just added.
            AggiornaElencoOggettiGrafici()
        Catch ex As Exception
            ' Any exception is shown in a message box and the press ends there; a Cursor.Clip set
            ' earlier in this press is left in place.
            MessageBox.Show(ex.Message, Variabili_Costanti.ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
