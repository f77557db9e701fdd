Option Compare Text

' Page/alarm canvas of the graphic editor: draws every object of the current page or alarm.
Partial Class MDIMain

    ''' <summary>Background, grid, objects (in list order) and selection marks of the current graphic
    ''' page (SelectView 0) or alarm, at zoom nZoom; the result is also kept in ImgDisegni.</summary>
    Public Function DisegnaOggetti(ByVal BackColor As Color, ByVal GridColor As Color) As Image
        SetImageBackground(BackColor)
        Dim g As Graphics = Graphics.FromImage(ImgDisegni)
        ' No smoothing and nearest-neighbour sampling keep zoomed terminal pixels as hard-edged
        ' blocks.
        g.SmoothingMode = Drawing2D.SmoothingMode.None
        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        ' The grid is drawn before any object, so objects cover it.
        DisegnaGriglia(g, ImgDisegni.Height, ImgDisegni.Width, GridColor, nZoom)

        Dim Oggetti As List(Of StrutturaOggetto)
        If SelectView = 0 Then
            Oggetti = PaginaGraph(IdPag).Oggetto
        Else
            Oggetti = AllarmeGraph(IdAlr).Oggetto
            ' In the alarm view, a dashed frame marks the area given by AreaDisponibile as left,
            ' top, right and bottom cells. For example, {2,1,10,5} with an 8x8 grid at nZoom 2
            ' gives a frame at 32,16 that is 128 by 64 pixels.
            Using P As New Pen(GridColor) With {.DashStyle = Drawing2D.DashStyle.Dash}
                g.DrawRectangle(P, CInt(Terminale.AreaDisponibile(0) * Terminale.Griglia_X * nZoom), CInt(Terminale.AreaDisponibile(1) * Terminale.Griglia_Y * nZoom),
                                CInt((Terminale.AreaDisponibile(2) - Terminale.AreaDisponibile(0)) * Terminale.Griglia_X * nZoom), CInt((Terminale.AreaDisponibile(3) - Terminale.AreaDisponibile(1)) * Terminale.Griglia_Y * nZoom))
            End Using
        End If

        ' List order is drawing order, so a later object covers the earlier ones it overlaps.
        For i As Integer = 0 To Oggetti.Count - 1
            DisegnaOggetto(g, Oggetti(i))
        Next

        If OggettiSelezionati IsNot Nothing Then
            Using P As New Pen(Color.Magenta) With {.DashStyle = Drawing2D.DashStyle.Dot}
                For Each Id As Integer In OggettiSelezionati
                    ' Selected ids outside the current list are skipped instead of raising an
                    ' index error.
                    If Id < 0 OrElse Id >= Oggetti.Count Then Continue For
                    Dim R As Rectangle = RettangoloOggetto(Oggetti(Id))
                    g.DrawRectangle(P, R)
                    ' A 6x6 handle is centred on the bottom-right corner of each selection frame.
                    g.FillRectangle(Brushes.Magenta, R.Right - 3, R.Bottom - 3, 6, 6)
                Next
            End Using
        End If
        ' Only the Graphics is released; the caller gets the ImgDisegni field itself, not a copy.
        g.Dispose()
        Return ImgDisegni
    End Function

    ''' <summary>Screen rectangle of an object (a line gives the box of its two points).</summary>
    Private Function RettangoloOggetto(ByVal O As StrutturaOggetto) As Rectangle
        Dim X As Integer = O.X, Y As Integer = O.Y, W As Integer = O.Width, H As Integer = O.Height
        ' A line (Tipo 3) keeps its second point in Width/Height, so the box is normalised. For
        ' example, X=50, Y=10, Width=20, Height=40 gives X=20, Y=10, W=30, H=30.
        If O.Tipo = 3 Then
            X = Math.Min(O.X, O.Width) : Y = Math.Min(O.Y, O.Height) : W = Math.Abs(O.Width - O.X) : H = Math.Abs(O.Height - O.Y)
        ElseIf O.Tipo = 2 AndAlso NumColors = 65536 AndAlso O.Testo.ContainsKey(SelLang) AndAlso O.Testo(SelLang).X_Lang >= 0 Then
            X = O.Testo(SelLang).X_Lang : Y = O.Testo(SelLang).Y_Lang
        End If
        ' Each side is at least 1 pixel, so an object of zero width or height still gets a visible
        ' frame and selection mark.
        Return New Rectangle(CInt(X * nZoom), CInt(Y * nZoom), Math.Max(CInt(W * nZoom), 1), Math.Max(CInt(H * nZoom), 1))
    End Function

    ''' <summary>Colours of a black-and-white terminal: black is drawn with ForeColor_BW, the rest with the page colour.</summary>
    Private Function ColoreBW(ByVal C As Color) As Color
        ' The test compares full ARGB values, so only opaque black maps to ForeColor_BW.
        If Terminale.DisplayColori Then Return C
        Return If(C.ToArgb = Color.Black.ToArgb, My.Settings.ForeColor_BW, My.Settings.BackPagineG)
    End Function

    ''' <summary>
    ''' Draws one text through a ColorLabel at page coordinates X,Y, with its colours passed through
    ''' ColoreBW for black-and-white displays.
    ''' </summary>
    Private Sub DisegnaTesto(ByVal g As Graphics, ByVal Testo As String, ByVal X As Integer, ByVal Y As Integer, ByVal IdFont As Integer, ByVal DimCar As String, ByVal Fore As Color, ByVal Back As Color, ByVal FlgTesto As Boolean)
        Dim Lbl As New ColorLabel(Testo)
        Lbl.Flg_Text = FlgTesto
        Lbl.Font = IdFont
        ' Size codes shorter than three characters become "D11", except on 65536-colour terminals
        ' with a font above 0, where DimCar is passed on unchanged.
        Lbl.Dimension = If(DimCar.Length < 3 AndAlso Not (NumColors = 65536 AndAlso IdFont > 0), "D11", DimCar)
        Lbl.ForeColor = ColoreBW(Fore)
        Lbl.BackColor = ColoreBW(Back)
        ' Coordinates are scaled here, so callers pass page units, not screen pixels.
        Lbl.Location = New Point(CInt(X * nZoom), CInt(Y * nZoom))
        Lbl.Draw(g)
    End Sub

    ''' <summary>
    ''' Chooses the drawing by object type (Tipo), inside the rectangle RettangoloOggetto gives;
    ''' types without a case get a generic box.
    ''' </summary>
    Private Sub DisegnaOggetto(ByVal g As Graphics, ByVal O As StrutturaOggetto)
        Dim R As Rectangle = RettangoloOggetto(O)
        Dim Fore As Color = ColoreBW(O.ForeColor)
        ' The pen is at least one page unit wide before zooming. The Using also releases pen and
        ' brush on the Exit Sub paths.
        Using P As New Pen(Fore, CSng(Math.Max(O.Spessore, 1) * nZoom)), B As New SolidBrush(Fore)
            Select Case O.Tipo
                Case 2 'Testo
                    If Not O.Testo.ContainsKey(SelLang) Then Exit Sub
                    With O.Testo(SelLang)
                        ' R is divided back by nZoom so that the per-language position chosen in
                        ' RettangoloOggetto reaches DisegnaTesto in page units.
                        DisegnaTesto(g, .Testo, CInt(R.X / nZoom), CInt(R.Y / nZoom), .FontText, O.DimCarattere, .ForeColor, .BackColor, True)
                    End With
                Case 3 'Linea
                    ' A line is drawn from its raw endpoints, not from the normalised box.
                    g.DrawLine(P, CInt(O.X * nZoom), CInt(O.Y * nZoom), CInt(O.Width * nZoom), CInt(O.Height * nZoom))
                Case 4, 5 'Cerchio (8 spicchi)
                    ' Each flag of Spicchi enables one 45-degree sector, with angles measured
                    ' clockwise from the right as GDI+ does. For example, s=2 covers 90 to 135
                    ' degrees. Type 5 fills the sectors and type 4 only outlines them.
                    For s As Integer = 0 To 7
                        If Not O.Spicchi(s) Then Continue For
                        If O.Tipo = 5 Then g.FillPie(B, R, s * 45, 45) Else g.DrawArc(P, R, s * 45, 45)
                    Next
                Case 6, 8, 10 'Rettangolo, cornice
                    g.DrawRectangle(P, R)
                Case 7, 9 'Rettangolo pieno
                    g.FillRectangle(B, R)
                Case 12 'Immagine
                    ' For an image object, IdVar is an index into ImgGrafica, not into
                    ' ElencoVariabili.
                    If O.IdVar >= 0 AndAlso O.IdVar < ImgGrafica.Length Then DisegnaImmagineDaMappa(g, ImgGrafica(O.IdVar), R.X, R.Y, nZoom, O.IdVar)
                Case 11 'Variabile
                    If O.IdVar < 0 OrElse O.IdVar >= ElencoVariabili.Count Then Exit Sub
                    Dim Tipo As String = ElencoVariabili(O.IdVar).TipoVar
                    ' Text variables show a placeholder of "A" characters, CifreIntere long and at
                    ' least one. For example, "5" gives "AAAAA", and a non-numeric value gives
                    ' "A".
                    Dim FlgTesto As Boolean = (Tipo = "STR" OrElse Tipo = "BIT_STR" OrElse Tipo = "ASCII")
                    Dim Testo As String = If(FlgTesto, StrDup(Math.Max(CInt(Val(ElencoVariabili(O.IdVar).CifreIntere)), 1), "A"), TestoVariabile(O.IdVar))
                    ' The background is filled first, because DisegnaTesto draws only the text on
                    ' top.
                    g.FillRectangle(New SolidBrush(ColoreBW(O.BackColor)), R)
                    DisegnaTesto(g, Testo, O.X, O.Y, O.FontText, O.Grandezza, O.ForeColor, O.BackColor, FlgTesto)
                    If O.BOX Then g.DrawRectangle(New Pen(ColoreBW(O.BoxColor)), R)
                Case 13 'Variabile oggetto: prima immagine
                    Dim Img As Integer = -1
                    ' The object is shown by the image whose id is the first entry of
                    ' ElencoImmaginiV. If there is none, or it is not numeric, only its outline is
                    ' drawn.
                    If O.IdVar >= 0 AndAlso O.IdVar < ElencoVariabili.Count AndAlso ElencoVariabili(O.IdVar).ElencoImmaginiV IsNot Nothing _
                        AndAlso ElencoVariabili(O.IdVar).ElencoImmaginiV.Length > 0 AndAlso IsNumeric(ElencoVariabili(O.IdVar).ElencoImmaginiV(0)) Then Img = CInt(ElencoVariabili(O.IdVar).ElencoImmaginiV(0))
                    If Img >= 0 AndAlso Img < ImgGrafica.Length Then
                        DisegnaImmagineDaMappa(g, ImgGrafica(Img), R.X, R.Y, nZoom, Img)
                    Else
                        g.DrawRectangle(P, R)
                    End If
                Case 17 'Tasto touch
                    DisegnaTastoTouch(g, O, R)
                Case 20, 22 'Menu, menu a tendina
                    g.FillRectangle(New SolidBrush(ColoreBW(O.BackColor)), R)
                    g.DrawRectangle(New Pen(ColoreBW(O.BoxColor)), R)
                    Dim Testi As New List(Of String)
                    If O.Tipo = 20 Then
                        For Each T As StrutturaPulsanteTouch In O.KeyTouch
                            If T.TextMenu.ContainsKey(SelLang) Then Testi.Add(T.TextMenu(SelLang))
                        Next
                    ElseIf O.ItemMenuTendina.Count > 0 AndAlso O.ItemMenuTendina(0).TextMenu.ContainsKey(SelLang) Then
                        Testi.Add(O.ItemMenuTendina(0).TextMenu(SelLang))
                    End If
                    ' Menu keys share the bar width; the drop-down menu shows its first title.
                    For k As Integer = 0 To Testi.Count - 1
                        ' Menu keys split the width evenly with integer division. For example,
                        ' Width 100 and three texts give offsets 0, 33 and 66.
                        Dim Xk As Integer = O.X + k * O.Width \ Math.Max(Testi.Count, 1)
                        ' A separator is drawn before each key except the first.
                        If k > 0 Then g.DrawLine(New Pen(ColoreBW(O.BoxColor)), CInt(Xk * nZoom), R.Y, CInt(Xk * nZoom), R.Bottom)
                        DisegnaTesto(g, Testi(k), Xk + 2, O.Y + 2, O.FontText, O.DimCarattere, O.ForeColor, O.BackColor, True)
                    Next
                    If O.Tipo = 22 Then
                        ' The drop-down arrow is a triangle 8 wide and 5 tall, whose left corner
                        ' sits 10 zoomed units inside the right edge and 4 below the top.
                        Dim Xa As Integer = R.Right - CInt(10 * nZoom), Ya As Integer = R.Y + CInt(4 * nZoom)
                        g.FillPolygon(New SolidBrush(ColoreBW(O.ForeColor)), {New Point(Xa, Ya), New Point(Xa + CInt(8 * nZoom), Ya), New Point(Xa + CInt(4 * nZoom), Ya + CInt(5 * nZoom))})
                    End If
                Case Else '14-19, 21: oggetti grafici legati a una variabile (barra, grafico, strumento, slide...)
                    g.FillRectangle(New SolidBrush(ColoreBW(O.BackColor)), R)
                    g.DrawRectangle(New Pen(ColoreBW(O.BoxColor)), R)
                    ' The bar fills the lower half of the frame, inset by 2 pixels. For example, a
                    ' 40-pixel-high box gets a bar starting 20 pixels down and 18 pixels high.
                    g.FillRectangle(New SolidBrush(ColoreBW(O.GraphColor)), R.X + 2, R.Y + R.Height \ 2, Math.Max(R.Width - 4, 1), Math.Max(R.Height \ 2 - 2, 1))
                    If O.IdVar >= 0 AndAlso O.IdVar < ElencoVariabili.Count Then
                        ' The variable name uses the system font at screen coordinates, so it does
                        ' not grow with the zoom.
                        g.DrawString(ElencoVariabili(O.IdVar).Nome, SystemFonts.DefaultFont, New SolidBrush(Fore), R.X + 2, R.Y + 2)
                    End If
            End Select
        End Using
    End Sub

    ''' <summary>First key of a touch object: its pressed image, or its colour with the key texts.</summary>
    Private Sub DisegnaTastoTouch(ByVal g As Graphics, ByVal O As StrutturaOggetto, ByVal R As Rectangle)
        ' A touch object with no keys is marked only by a grey frame.
        If O.KeyTouch.Count = 0 Then g.DrawRectangle(Pens.Gray, R) : Exit Sub
        Dim Tasto As StrutturaPulsanteTouch = O.KeyTouch(0)
        ' The key's first image is used when it is a numeric id below ImgGrafica.Length; otherwise
        ' the key is drawn with its own colours.
        If IsNumeric(Tasto.Immagini(0)) AndAlso CInt(Tasto.Immagini(0)) < ImgGrafica.Length Then
            DisegnaImmagineDaMappa(g, ImgGrafica(CInt(Tasto.Immagini(0))), R.X, R.Y, nZoom, CInt(Tasto.Immagini(0)))
        Else
            g.FillRectangle(New SolidBrush(ColoreBW(O.BackColor)), R)
            g.DrawRectangle(New Pen(ColoreBW(O.BoxColor)), R)
        End If
        For Each Txt As StrutturaTestoKeyTouch In Tasto.TextTouch
            ' In IMAGE mode, DimCarattere holds an image id, and the image is placed in screen
            ' pixels relative to the key rectangle.
            If Txt.Modo = "IMAGE" Then
                If IsNumeric(Txt.DimCarattere) AndAlso CInt(Txt.DimCarattere) >= 0 AndAlso CInt(Txt.DimCarattere) < ImgGrafica.Length Then
                    DisegnaImmagineDaMappa(g, ImgGrafica(CInt(Txt.DimCarattere)), R.X + CInt(Txt.X * nZoom), R.Y + CInt(Txt.Y * nZoom), nZoom, CInt(Txt.DimCarattere))
                End If
            ElseIf Txt.Testo.ContainsKey(SelLang) Then
                With Txt.Testo(SelLang)
                    ' Texts are offset from O.X and O.Y in page units, because DisegnaTesto
                    ' applies the zoom itself.
                    DisegnaTesto(g, .Testo, O.X + Txt.X, O.Y + Txt.Y, .FontText, Txt.DimCarattere, .ForeColor, .BackColor, True)
                End With
            End If
        Next
    End Sub

    ''' <summary>After a touch key is resized, its key images are scaled to the new size.</summary>
    Public Sub ControllaVariazioneDimensioneTasto()
        ' Only touch keys (Tipo 17) with a positive size are rescaled.
        If SelObj Is Nothing OrElse SelObj.Tipo <> 17 OrElse SelObj.Width <= 0 OrElse SelObj.Height <= 0 Then Exit Sub
        For Each Tasto As StrutturaPulsanteTouch In SelObj.KeyTouch
            For t As Integer = 0 To Tasto.Immagini.Length - 1
                If Not IsNumeric(Tasto.Immagini(t)) OrElse CInt(Tasto.Immagini(t)) >= ImgGrafica.Length Then Continue For
                Dim Vecchia As Bitmap = Funzioni_Grafiche.BitmapDaMappa(ImgGrafica(CInt(Tasto.Immagini(t))))
                ' Images that already match the key size keep their ids.
                If Vecchia.Width = SelObj.Width AndAlso Vecchia.Height = SelObj.Height Then Continue For
                Dim Nuova As New Bitmap(SelObj.Width, SelObj.Height)
                Using gN As Graphics = Graphics.FromImage(Nuova)
                    ' Nearest-neighbour sampling with a half-pixel offset keeps scaled pixels
                    ' sharp and stops the edges shifting by half a pixel.
                    gN.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
                    gN.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
                    gN.DrawImage(Vecchia, New Rectangle(0, 0, Nuova.Width, Nuova.Height))
                End Using
                ' TrovaIdImmagine reuses an identical map or appends a new one. The old map stays
                ' in ImgGrafica until PuliziaImmagini finds it unused.
                Tasto.Immagini(t) = TrovaIdImmagine(ConvertiBmpPixel(Nuova)).ToString
            Next
        Next
    End Sub

End Class
