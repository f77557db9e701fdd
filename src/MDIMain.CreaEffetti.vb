' Paints decorations and handles editing interaction for the main MDI form's pages of graphic
' objects. CreaEffetti draws one of several effects inside a rectangle, chosen by a numeric type:
' stripes, a random trace, raised or sunken bevels, a round knob, or a quarter-circle gauge. The
' gauge's tick marks come from DisegnaTaccheQuadrante. ApriSelObjDoppioClick opens the editing
' dialog matching the selected object's type, and ImpostaCursore picks the mouse cursor and the
' part of the object a drag acts on from where the pointer is. These routines read and write state
' shared across the class, such as nZoom, SelObj, mEdge, FiltroVar and the one-shot FlgWinKey
' flag.
Imports ComponentFactory.Krypton.Toolkit
Partial Public Class MDIMain
    Inherits KryptonForm
    ''' <summary>
    ''' Draws effect TipoEffetto inside the rectangle at (XCorn, YCorn) of size WCorn by HCorn.
    ''' PenBack paints over parts already drawn with PenFore, and PenThird is used only for the
    ''' needle or pointer on colour displays. Types other than 0 to 6 draw nothing.
    ''' </summary>
    Private Sub CreaEffetti(ByVal g As Graphics, ByVal PenFore As Pen, ByVal PenBack As Pen, ByVal PenThird As Pen, ByVal XCorn As Integer, ByVal YCorn As Integer, ByVal WCorn As Integer, ByVal HCorn As Integer, ByVal TipoEffetto As Integer)
        Dim IncrAngle As Double
        Dim i As Integer
        ' Band thickness in pixels, for example 4 at zoom 1 and 8 at zoom 2. When FlgWinKey is
        ' set, the predefined shape thickness is used for this call only, because the flag is
        ' cleared at once and later calls return to the default.
        Dim SpessoreSel As Integer = 4 * nZoom
        If FlgWinKey = True Then
            SpessoreSel = SpessoreFormaPredef * nZoom
            FlgWinKey = False
        End If

        Select Case TipoEffetto
            Case 1 'Griglia
                ' Vertical stripes one grid step apart, each two pixels narrower than the step and
                ' offset by one. Example: WCorn 100, Griglia_X 10 and zoom 1 give i = 0, 10 … 90,
                ' so ten stripes 8 pixels wide starting at XCorn+1, XCorn+11 and so on. A
                ' remainder narrower than one step stays empty.
                For i = 0 To WCorn - CInt(Terminale.Griglia_X * nZoom) Step Terminale.Griglia_X * nZoom
                    g.FillRectangle(New SolidBrush(PenFore.Color), XCorn + i + 1, YCorn, (Terminale.Griglia_X * nZoom) - 2, HCorn)
                Next
            Case 0 'Griglia
                ' Same as case 1 but horizontal, stepping by the vertical grid size over the
                ' height.
                For i = 0 To HCorn - CInt(Terminale.Griglia_Y * nZoom) Step Terminale.Griglia_Y * nZoom
                    g.FillRectangle(New SolidBrush(PenFore.Color), XCorn, YCorn + i + 1, WCorn, (Terminale.Griglia_Y * nZoom) - 2)
                Next
            Case 2
                'Disegna un perimetro rialzato di due pixel
                g.DrawLine(PenFore, XCorn + SpessoreSel, YCorn + SpessoreSel, XCorn + SpessoreSel, YCorn + HCorn - 2)
                g.DrawLine(PenFore, XCorn + 2, YCorn + HCorn - SpessoreSel, XCorn + WCorn - SpessoreSel, YCorn + HCorn - SpessoreSel)
                Dim Min As Integer
                Dim Max As Integer
                Dim NumFrequenze As Integer
                Dim PrevX As Integer
                Dim PrevY As Integer
                Dim Y2 As Integer
                ' Every trace vertex stays between Min and Max, that is from SpessoreSel below the
                ' top down to two pixels above the bottom.
                Min = YCorn + SpessoreSel
                Max = YCorn + HCorn - 2
                ' Two independent random polylines are drawn over the same axes, each starting at
                ' the lower-left point where the axes meet.
                For k = 0 To 1
                    PrevY = YCorn + HCorn - SpessoreSel
                    PrevX = XCorn + SpessoreSel
                    ' NumFrequenze is the horizontal step, not a count: the inner width divided by
                    ' SMALL_DISTANCE, so each trace has about SMALL_DISTANCE segments. An inner
                    ' width smaller than SMALL_DISTANCE gives 0, which is raised to 1 so the For
                    ' loop still advances.
                    NumFrequenze = (((XCorn + WCorn - SpessoreSel) - (XCorn + SpessoreSel))) \ SMALL_DISTANCE
                    If NumFrequenze = 0 Then NumFrequenze = 1
                    For i = XCorn + SpessoreSel To XCorn + WCorn - SpessoreSel Step NumFrequenze
                        ' Each vertex gets a random height within the band and is joined to the
                        ' previous vertex, so the trace changes on every repaint.
                        Y2 = Rnd() * (Max - Min + 1) + Min
                        g.DrawLine(PenFore, PrevX, PrevY, i, Y2)
                        PrevY = Y2
                        PrevX = i
                    Next
                Next
            ' Raised bevel: an outer rectangle SpessoreSel larger on each side, diagonals joining
            ' matching corners, and solid bands below and to the right of the inner rectangle.
            ' Example: rectangle (10,10,40,20) with SpessoreSel 4 gives an outer frame (6,6,48,28)
            ' and bands (10,30,40,4) and (50,10,4,20).
            Case 3
                If NumColors = 65536 Then
                    g.DrawRectangle(PenFore, XCorn, YCorn, WCorn, HCorn)
                Else
                    g.DrawRectangle(PenFore, XCorn, YCorn, WCorn, HCorn)
                End If
                g.DrawRectangle(PenFore, XCorn - SpessoreSel, YCorn - SpessoreSel, WCorn + 2 * SpessoreSel, HCorn + 2 * SpessoreSel)
                g.DrawLine(PenFore, XCorn - SpessoreSel, YCorn - SpessoreSel, XCorn, YCorn)
                g.DrawLine(PenFore, XCorn + WCorn, YCorn, XCorn + WCorn + SpessoreSel, YCorn - SpessoreSel)
                g.DrawLine(PenFore, XCorn, YCorn + HCorn, XCorn - SpessoreSel, YCorn + HCorn + SpessoreSel)
                g.DrawLine(PenFore, XCorn + WCorn, YCorn + HCorn, XCorn + WCorn + SpessoreSel, YCorn + HCorn + SpessoreSel)
                g.FillRectangle(New SolidBrush(PenFore.Color), XCorn, YCorn + HCorn, WCorn, SpessoreSel)
                g.FillRectangle(New SolidBrush(PenFore.Color), XCorn + WCorn, YCorn, SpessoreSel, HCorn)

            ' Sunken counterpart of case 3: the second rectangle shrinks by SpessoreSel instead of
            ' growing, the diagonals point inward, and the bands are filled just inside the bottom
            ' and right edges.
            Case 4
                g.DrawRectangle(PenFore, XCorn, YCorn, WCorn, HCorn)
                g.DrawRectangle(PenFore, XCorn + SpessoreSel, YCorn + SpessoreSel, WCorn - 2 * SpessoreSel, HCorn - 2 * SpessoreSel)
                g.DrawLine(PenFore, XCorn + SpessoreSel, YCorn + SpessoreSel, XCorn, YCorn)
                g.DrawLine(PenFore, XCorn + WCorn, YCorn, XCorn + WCorn - SpessoreSel, YCorn + SpessoreSel)
                g.DrawLine(PenFore, XCorn, YCorn + HCorn, XCorn + SpessoreSel, YCorn + HCorn - SpessoreSel)
                g.DrawLine(PenFore, XCorn + WCorn, YCorn + HCorn, XCorn + WCorn - SpessoreSel, YCorn + HCorn - SpessoreSel)
                g.FillRectangle(New SolidBrush(PenFore.Color), XCorn + SpessoreSel, YCorn + HCorn - SpessoreSel, WCorn - 2 * SpessoreSel, SpessoreSel)
                g.FillRectangle(New SolidBrush(PenFore.Color), XCorn + WCorn - SpessoreSel, YCorn + SpessoreSel, SpessoreSel, HCorn - 2 * SpessoreSel)
            ' Round knob drawn in a square of side Width, the shorter of WCorn and HCorn, centred
            ' along the longer side. Example: WCorn 40 and HCorn 60 give pX = XCorn, pY = YCorn +
            ' 10, Width 40, CX = XCorn + 20 and CY = YCorn + 38. CY is 0.4 of the radius below the
            ' centre and places the bar drawn at the end.
            Case 5
                Dim pX As Integer
                Dim pY As Integer
                Dim Width As Integer
                Dim CX As Integer
                Dim CY As Integer
                If HCorn > WCorn Then
                    pX = XCorn
                    pY = CInt((HCorn - WCorn) / 2) + YCorn
                    Width = WCorn
                    CX = (XCorn + (WCorn / 2))
                    CY = YCorn + (HCorn / 2) + ((Width / 2) * 0.4)
                Else
                    pX = CInt((WCorn - HCorn) / 2) + XCorn
                    pY = YCorn
                    Width = HCorn
                    CX = (XCorn + (WCorn / 2))
                    CY = (YCorn + (Width / 2) + ((Width / 2) * 0.4))
                End If

                ' The knob body is drawn only when FlgBox is set, while the centre dot and the
                ' pointer below are drawn in either case.
                If FlgBox = True Then
                    If Terminale.DisplayColori Then
                        ' GDI+ angles run clockwise from the positive x axis, so a pie from 135°
                        ' sweeping 270° leaves a 90° notch at the bottom. The rectangle then fills
                        ' the area between the notch and its chord (0.707 is cos 45°), giving the
                        ' body a flat bottom. Repeating both shapes in the back colour, 2 pixels
                        ' smaller, leaves a 2-pixel outline.
                        g.FillPie(New SolidBrush(PenFore.Color), pX, pY, Width, Width, 135, 270)
                        g.FillRectangle(New SolidBrush(PenFore.Color), CSng((pX + (Width / 2)) - ((Width / 2) * 0.707)), CSng(pY + (Width / 2)), CSng(Width * 0.707), CSng((Width / 2) * 0.707))
                        g.FillPie(New SolidBrush(PenBack.Color), pX + 2, pY + 2, Width - 4, Width - 4, 135, 270)
                        g.FillRectangle(New SolidBrush(PenBack.Color), CSng((pX + 2) + ((Width - 4) / 2) - ((Width - 4) / 2) * 0.707), CSng((pY + 2) + ((Width - 4) / 2)), CSng((Width - 4) * 0.707), CSng(((Width - 4) / 2) * 0.707))
                        'Disegno le tacche intorno al potenziometro
                        Dim RaggioPotenziometro As Double = Width / 2
                        Dim Angle As Double
                        Dim rx As Double
                        Dim ry As Double
                        ' NumTacche ticks are spread evenly over 270°. With sine and cosine placed
                        ' as here, -45° falls at the lower left, 90° at the top and 225° at the
                        ' lower right. Example: NumTacche 4 gives angles -45, 45, 135 and 225. The
                        ' spacing needs NumTacche of at least 2. Each tick runs from the rim to
                        ' the centre.
                        For i = 0 To NumTacche - 1
                            IncrAngle = ((360 - 90) / (NumTacche - 1)) * i
                            Angle = -45 + IncrAngle
                            rx = RaggioPotenziometro * Math.Sin(Angle * Math.PI / 180)
                            ry = RaggioPotenziometro * Math.Cos(Angle * Math.PI / 180)
                            g.DrawLine(PenFore, CSng(pX + (RaggioPotenziometro - ry)), CSng(pY + (RaggioPotenziometro - rx)), CSng(pX + RaggioPotenziometro), CSng(pY + RaggioPotenziometro))
                        Next
                        ' This back-colour pie, inset by Width/8 and running from 120° through
                        ' 300°, covers the spokes and leaves ticks Width/8 long at the rim, plus a
                        ' 60° opening at the bottom.
                        g.FillPie(New SolidBrush(PenBack.Color), pX + Width \ 8, pY + Width \ 8, Width - (Width \ 4), Width - (Width \ 4), 120, 300)
                    Else
                        ' On monochrome displays only outlines are drawn, as arcs and chord lines
                        ' with the same geometry as the filled version. The inner outline is
                        ' skipped when Width is 4 or less, since its size would not be positive.
                        g.DrawArc(PenFore, pX, pY, Width, Width, 135, 270)
                        g.DrawLine(PenFore, CSng((pX + (Width / 2)) - ((Width / 2) * 0.707)), CSng((pY + (Width / 2)) + ((Width / 2) * 0.707)), CSng((pX + (Width / 2)) + ((Width / 2) * 0.707)), CSng((pY + (Width / 2)) + ((Width / 2) * 0.707)))
                        If Width > 4 Then
                            g.DrawArc(PenFore, pX + 2, pY + 2, Width - 4, Width - 4, 135, 270)
                            g.DrawLine(PenFore, CSng((pX + 2) + ((Width - 4) / 2) - ((Width - 4) / 2) * 0.707), CSng((pY + 2) + ((Width - 4) / 2) + ((Width - 4) / 2) * 0.707), CSng((pX + 2) + ((Width - 4) / 2) + ((Width - 4) / 2) * 0.707), CSng((pY + 2) + ((Width - 4) / 2) + ((Width - 4) / 2) * 0.707))
                        End If
                    End If
                End If
                ' Centre hub 8 pixels across at any zoom. The pointer runs horizontally left from
                ' the centre to 0.4 of the radius from the knob's left edge, so it is 0.6 of the
                ' radius long.
                g.FillEllipse(New SolidBrush(PenFore.Color), New Rectangle((pX + (Width / 2)) - 4, pY + (Width / 2) - 4, 8, 8))
                If Terminale.DisplayColori Then
                    g.DrawLine(PenThird, CSng(pX + (Width / 2)), CSng(pY + (Width / 2)), CSng(pX + (Width / 2) * 0.4), CSng(pY + (Width / 2)))
                Else
                    g.DrawLine(PenFore, CSng(pX + (Width / 2)), CSng(pY + (Width / 2)), CSng(pX + (Width / 2) * 0.4), CSng(pY + (Width / 2)))
                End If

                ' Bar at CY - 3, 80% of the knob width wide and 12% of it high, drawn only with
                ' the body and when NumColors is not 65536. Both branches give the same size,
                ' since the side they use is WCorn in the first and HCorn in the second, and each
                ' equals Width there.
                If FlgBox = True AndAlso NumColors <> 65536 Then
                    CX = XCorn + (WCorn / 2)
                    If HCorn > WCorn Then
                        g.DrawRectangle(PenFore, CSng(CX - (WCorn / 2) * 0.8), CY - 3, CSng(WCorn * 0.8), CSng(Width * 0.12))
                    Else
                        g.DrawRectangle(PenFore, CSng(CX - (Width / 2) * 0.8), CY - 3, CSng(Width * 0.8), CSng(HCorn * 0.12))
                    End If
                End If
            ' Quarter-circle gauge pivoting on the bottom-right corner. The side S is the shorter
            ' of WCorn and HCorn. The circle's bounding square is 2S wide and centred on (XCorn +
            ' WCorn, YCorn + HCorn), so an arc from 180° sweeping 90° is the upper-left quarter
            ' filling the S by S square in the control's bottom-right.
            Case 6

                If HCorn > WCorn Then
                    If Terminale.DisplayColori Then
                        If FlgBox = True Then
                            ' The drawing order matters: background quarter, then rim, then
                            ' spokes, then a back-colour pie inset by S/8 that trims the spokes to
                            ' ticks at the rim, and last the inner rim 2 pixels in.
                            g.FillPie(New SolidBrush(PenBack.Color), XCorn + 2, YCorn + HCorn - WCorn + 2, (WCorn * 2) - 4, (WCorn * 2) - 4, 180, 90)
                            g.DrawArc(PenFore, XCorn, YCorn + HCorn - WCorn, (WCorn * 2), (WCorn * 2), 180, 90)
                            DisegnaTaccheQuadrante(g, WCorn * 2, PenFore, XCorn, YCorn + HCorn - WCorn)
                            g.FillPie(New SolidBrush(PenBack.Color), XCorn + WCorn \ 8, YCorn + HCorn - WCorn + (WCorn \ 8), (WCorn * 2) - (WCorn \ 4), (WCorn * 2) - (WCorn \ 4), 180, 90)
                            g.DrawArc(PenFore, XCorn + 2, (YCorn + HCorn) - WCorn + 2, (WCorn * 2) - 4, (WCorn * 2) - 4, 180, 90)
                        End If
                        ' Needle from the middle of the square to the pivot corner, always at 45°,
                        ' drawn whether or not FlgBox is set.
                        g.DrawLine(PenThird, XCorn + (WCorn \ 2), (YCorn + HCorn) - WCorn + (WCorn \ 2), XCorn + WCorn, YCorn + HCorn)
                    Else
                        ' The monochrome sequence matches the colour one except that it has no
                        ' background fill.
                        If FlgBox = True Then
                            g.DrawArc(PenFore, XCorn, YCorn + HCorn - WCorn, (WCorn * 2), (WCorn * 2), 180, 90)
                            DisegnaTaccheQuadrante(g, WCorn * 2, PenFore, XCorn, YCorn + HCorn - WCorn)
                            g.FillPie(New SolidBrush(PenBack.Color), XCorn + (WCorn \ 8), YCorn + HCorn - WCorn + (WCorn \ 8), (WCorn * 2) - (WCorn \ 4), (WCorn * 2) - (WCorn \ 4), 180, 90)
                            g.DrawArc(PenFore, XCorn + 2, (YCorn + HCorn) - WCorn + 2, (WCorn * 2) - 4, (WCorn * 2) - 4, 180, 90)
                        End If
                        g.DrawLine(PenFore, XCorn + (WCorn \ 2), (YCorn + HCorn) - WCorn + (WCorn \ 2), XCorn + WCorn, YCorn + HCorn)
                    End If
                    ' Two-pixel bars along the square's right and bottom edges close the quarter
                    ' arc into a sector.
                    If FlgBox = True Then
                        g.FillRectangle(New SolidBrush(PenFore.Color), XCorn + WCorn - 1, YCorn + HCorn - WCorn, 2, WCorn)
                        g.FillRectangle(New SolidBrush(PenFore.Color), XCorn, YCorn + HCorn - 1, WCorn, 2)
                    End If
                    ' Hub: a quarter of a circle S/2 across centred on the pivot, so its radius is
                    ' S/4.
                    g.FillPie(New SolidBrush(PenFore.Color), XCorn + WCorn - (WCorn \ 4), (YCorn + HCorn) - (WCorn \ 4), (WCorn \ 2), (WCorn \ 2), 180, 90)
                Else
                    If Terminale.DisplayColori Then
                        If FlgBox = True Then
                            g.FillPie(New SolidBrush(PenBack.Color), XCorn + WCorn - HCorn, YCorn, (HCorn * 2), (HCorn * 2), 180, 90)
                            g.DrawArc(PenFore, XCorn + WCorn - HCorn, YCorn, (HCorn * 2), (HCorn * 2), 180, 90)
                            DisegnaTaccheQuadrante(g, HCorn * 2, PenFore, XCorn + (WCorn - HCorn), YCorn)
                            g.FillPie(New SolidBrush(PenBack.Color), XCorn + WCorn - HCorn + (HCorn \ 8), YCorn + (HCorn \ 8), (HCorn * 2) - (HCorn \ 4), (HCorn * 2) - (HCorn \ 4), 180, 90)
                            g.DrawArc(PenFore, (XCorn + WCorn) - HCorn + 2, YCorn + 2, (HCorn * 2) - 4, (HCorn * 2) - 4, 180, 90)
                        End If
                        g.DrawLine(PenThird, (XCorn + WCorn) - HCorn + (HCorn \ 2), YCorn + (HCorn \ 2), XCorn + WCorn, YCorn + HCorn)
                    Else
                        If FlgBox = True Then
                            g.DrawArc(PenFore, XCorn + WCorn - HCorn, YCorn, (HCorn * 2), (HCorn * 2), 180, 90)
                            DisegnaTaccheQuadrante(g, HCorn * 2, PenFore, XCorn + WCorn - HCorn, YCorn)
                            g.FillPie(New SolidBrush(PenBack.Color), XCorn + WCorn - HCorn + (HCorn \ 8), YCorn + (HCorn \ 8), (HCorn * 2) - (HCorn \ 4), (HCorn * 2) - (HCorn \ 4), 180, 90)
                            g.DrawArc(PenFore, (XCorn + WCorn) - HCorn + 2, YCorn + 2, (HCorn * 2) - 4, (HCorn * 2) - 4, 180, 90)
                        End If
                        g.DrawLine(PenFore, (XCorn + WCorn) - HCorn + (HCorn \ 2), YCorn + (HCorn \ 2), XCorn + WCorn, YCorn + HCorn)
                    End If
                    If FlgBox = True Then
                        g.FillRectangle(New SolidBrush(PenFore.Color), XCorn + WCorn - 1, YCorn, 2, HCorn)
                        g.FillRectangle(New SolidBrush(PenFore.Color), (XCorn + WCorn) - HCorn, YCorn + HCorn - 1, HCorn, 2)
                    End If
                    g.FillPie(New SolidBrush(PenFore.Color), (XCorn + WCorn) - (HCorn \ 4), (YCorn + HCorn) - (HCorn \ 4), (HCorn \ 2), (HCorn \ 2), 180, 90)
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Draws spokes from the rim to the centre of a circle Diametro across whose bounding square
    ''' starts at (StartX, StartY); Quarto is the radius. Angles are measured from the left of the
    ''' centre toward the top, so 0° ends at the left and 90° at the top. Callers paint a smaller
    ''' pie afterwards to keep only the outer ends.
    ''' </summary>
    Public Sub DisegnaTaccheQuadrante(ByVal g As Graphics, ByVal Diametro As Integer, ByVal PenFore As Pen, ByVal StartX As Integer, ByVal StartY As Integer)
        Dim Angle As Double
        Dim rx As Double
        Dim ry As Double
        Dim Quarto As Double = Diametro / 2
        ' SMALL_DISTANCE spokes 9° apart, at 9°, 18° and onward up to 9 × SMALL_DISTANCE degrees.
        For i = 1 To SMALL_DISTANCE
            Angle = 9 * i
            ry = Quarto * Math.Sin(Angle * Math.PI / 180)
            rx = Quarto * Math.Cos(Angle * Math.PI / 180)
            g.DrawLine(PenFore, CSng(StartX + (Quarto - rx)), CSng(StartY + (Quarto - ry)), CSng(StartX + Quarto), CSng(StartY + Quarto))
        Next
        ' ALTEZZA_BAR spokes 1° apart starting at 71°, which together form a dense band rather
        ' than separate ticks.
        For i = 1 To ALTEZZA_BAR
            Angle = 70 + i
            ry = Quarto * Math.Sin(Angle * Math.PI / 180)
            rx = Quarto * Math.Cos(Angle * Math.PI / 180)
            g.DrawLine(PenFore, CSng(StartX + (Quarto - rx)), CSng(StartY + (Quarto - ry)), CSng(StartX + Quarto), CSng(StartY + Quarto))
        Next
    End Sub

    ''' <summary>
    ''' Makes object i the only selection and opens the editor for its type. The dialog and variable
    ''' id come from SelObj, not from i, so the caller must have SelObj describing the same object.
    ''' Types not listed open no dialog but still reach the reset and redraw.
    ''' </summary>
    Public Sub ApriSelObjDoppioClick(ByVal i As Integer)
        ' ReDim Preserve down to one element drops any other selected indexes before element 0 is
        ' overwritten.
        ReDim Preserve OggettiSelezionati(0)
        OggettiSelezionati(0) = i
        SelVarInPage = SelObj.IdVar
        Select Case SelObj.Tipo
            Case 2
                ' The flags and FiltroVar are set before each ShowDialog so they already hold
                ' these values while the modal dialog is open.
                FlgTextTouch = False
                frmInputTesto.ShowDialog()
            Case 20
                frmMenuGraph.ShowDialog()
            Case 22
                frmMenuTendina.ShowDialog()
            Case 17
                'Modifica di una id fisico
                frmMacroPulsante.ShowDialog()
            Case 12
                FlgScelta = False
                FiltroVar = String.Empty
                frmSceltaDoppioClick.ShowDialog()
                ' Only this branch resets mEdge to None after its dialog closes.
                mEdge = EDGEENUM.None
            Case 11
                FlgScelta = True
                FiltroVar = String.Empty
                frmSceltaDoppioClick.ShowDialog()
            Case 13
                FlgScelta = True
                FiltroVar = "OBJ"
                frmSceltaDoppioClick.ShowDialog()
            Case 14, 15, 16, 18, 19, 21
                'Richiedi al sistema la lista di variabili compatibili con lo strumento
                'selezionato. Carica in lista inizialmente tutte le variabili, filtra con testo
                'gli strumenti incompatibili, allinea la selezione sulla memorizzata
                FlgScelta = True
                ' The filter is the tool name that NomiTools gives for this object type.
                FiltroVar = NomiTools(SelObj.Tipo)
                frmSceltaDoppioClick.ShowDialog()
        End Select
        ' Cleared on every path, including types with no dialog, so the filter does not carry
        ' over; the page is then redrawn.
        FiltroVar = String.Empty
        AggiornaGrafica()
    End Sub

    ''' <summary>
    ''' Opens the variable settings dialog, then refreshes the variable list and clears the filter,
    ''' reloading the page only when SelectView is 0. Any exception is shown in an error box
    ''' captioned with ResourcesLang(112) instead of leaving the handler.
    ''' </summary>
    Private Sub cmiImpostazioniVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmiImpostazioniVariabile.Click
        Try
            frmVariabile.ShowDialog()
            AggiornaElencoVariabili()
            FiltroVar = String.Empty
            If SelectView = 0 Then CaricaPagina()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Chooses the cursor for the selected object and records in mEdge which part a drag will act
    ''' on. Pointer positions are compared with object coordinates multiplied by nZoom, and only
    ''' TmpPic's Cursor is changed.
    ''' </summary>
    Private Sub ImpostaCursore(ByVal SelObj As StrutturaOggetto, ByRef TmpPic As PictureBox, ByVal CursX As Integer, ByVal CursY As Integer)

        Select Case SelObj.Tipo
            ' Line objects: X,Y and Width,Height are tested as the two end points, each within ±2
            ' pixels after zoom. Away from both, NearLine decides whether the whole line is being
            ' moved. If nothing matches, the cursor and mEdge keep their previous values.
            Case 3
                If ((CursX >= CInt(SelObj.X * nZoom) - 2 And CursX <= CInt(SelObj.X * nZoom) + 2) And (CursY >= CInt(SelObj.Y * nZoom) - 2 And CursY <= CInt(SelObj.Y * nZoom) + 2)) = True Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.NoMove2D
                    mEdge = EDGEENUM.Top
                ElseIf ((CursX >= CInt(SelObj.Width * nZoom) - 2 And CursX <= CInt(SelObj.Width * nZoom) + 2) And (CursY >= CInt(SelObj.Height * nZoom) - 2 And CursY <= CInt(SelObj.Height * nZoom) + 2)) = True Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.NoMove2D
                    mEdge = EDGEENUM.Bottom
                ElseIf NearLine(SelObj, CursX, CursY) = True Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeAll
                    mEdge = EDGEENUM.Inside
                End If
            ' These types only ever get a move target. An object at least as large as the terminal
            ' area in both directions shows the Hand cursor instead of SizeAll.
            Case 2, 11, 12, 20, 22
                If SelObj.Width >= Terminale.XMax And SelObj.Height >= Terminale.YMax Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.Hand
                    mEdge = EDGEENUM.Inside
                    Exit Sub
                Else
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeAll
                    mEdge = EDGEENUM.Inside
                    Exit Sub
                End If

            Case Else
                ' Corners are tested before edges, so a point in both the left and top bands is
                ' taken as the top-left corner. The left and top band scales with zoom, while the
                ' right and bottom band is a fixed 3 pixels. Example: X 10, Width 50 and nZoom 2
                ' give left when CursX ≤ 24 and right when CursX > 117. Only these thresholds are
                ' tested, so any point left of the object also counts as its left band.
                If (CursX <= CInt((SelObj.X + 2) * nZoom) And (CursY <= CInt((SelObj.Y + 2) * nZoom))) = True Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeNWSE
                    mEdge = EDGEENUM.AltoSX
                ElseIf (CursX > CInt((SelObj.X + SelObj.Width) * nZoom) - 3 And (CursY <= CInt((SelObj.Y + 2) * nZoom))) = True Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeNESW
                    mEdge = EDGEENUM.AltoDX
                ElseIf (CursX <= CInt((SelObj.X + 2) * nZoom) And (CursY > CInt((SelObj.Y + SelObj.Height) * nZoom) - 3)) = True Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeNESW
                    mEdge = EDGEENUM.BassoSX
                ElseIf (CursX > CInt((SelObj.X + SelObj.Width) * nZoom) - 3 And (CursY > CInt((SelObj.Y + SelObj.Height) * nZoom) - 3)) = True Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeNWSE
                    mEdge = EDGEENUM.BassoDX
                ElseIf CursX <= CInt((SelObj.X + 2) * nZoom) Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeWE
                    mEdge = EDGEENUM.Left
                ElseIf CursX > CInt((SelObj.X + SelObj.Width) * nZoom) - 3 Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeWE
                    mEdge = EDGEENUM.Right
                ElseIf CursY <= CInt((SelObj.Y + 2) * nZoom) Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeNS
                    mEdge = EDGEENUM.Top
                ElseIf CursY > CInt((SelObj.Y + SelObj.Height) * nZoom) - 3 Then
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeNS
                    mEdge = EDGEENUM.Bottom
                Else
                    TmpPic.Cursor = System.Windows.Forms.Cursors.SizeAll
                    mEdge = EDGEENUM.Inside
                End If
        End Select
    End Sub

End Class
