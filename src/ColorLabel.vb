' Draws a label's text one character at a time from black-on-white glyph bitmaps, recoloured
' through a remap table so black becomes ForeColor and white becomes BackColor. On a GRAPHIC
' display it first measures the text, stores the height in AltezzaFont, fills the background box
' and starts the pen position XCursore at Location.X. With 65536 colours and a non-zero font each
' glyph is built with DrawCharFromFile; otherwise each glyph is loaded from a .bmp under
' WorkDirectory chosen by character code, font, display mode and character set. Option Compare
' Text makes string tests such as Display = "TEXT" ignore case.
Option Compare Text
Imports System.Drawing.Imaging

Partial Public Class ColorLabel
    Inherits GraphItem

    Public Property Text() As String
    Public Property Location() As Point

    Public Sub New(ByVal Text As String)
        Me.Text = Text
    End Sub

    Public Overrides Sub Draw(ByVal G As Graphics)
        '***********************************************
        ' Disegna su DISPLAY il testo stampabile su LCD
        '***********************************************
        ' Gestione pagine Double Screen   Alpha ver. 1.1.4d

        Dim nNoRowDouble As Integer
        Dim X As Integer
        Dim Im_Char_Scaled As Image
        Dim wImage As Integer
        Dim Bmp_Char As Bitmap
        Dim XCursore, k As Integer
        Dim imageAttrib As ImageAttributes = New ImageAttributes
        Dim remappingTable() As ColorMap
        Dim destG As Graphics

        '=======================================================
        ' Effettuo un remapping dei colori 
        '=======================================================
        remappingTable = {New ColorMap, New ColorMap}
        ' One set of glyph files serves every colour pair: black pixels are painted in ForeColor
        ' and white pixels in BackColor whenever imageAttrib is passed to DrawImage.
        remappingTable(0).OldColor = Color.Black
        remappingTable(0).NewColor = Me.ForeColor
        remappingTable(1).OldColor = Color.White
        remappingTable(1).NewColor = Me.BackColor
        imageAttrib.SetRemapTable(remappingTable)
        '========================================================

        '================================================================================
        'Aggiunto per gestire modifiche del Nov 2009
        '================================================================================
        If Terminale.Display.ToUpper = "GRAPHIC" Then
            ' Glyph height in pixel rows; the last argument is 2 when Flg_Text is set and 11
            ' otherwise. The same value sizes each generated glyph bitmap and the background box.
            nNoRowDouble = CalcolaAltezzaTesto(Me.Font, Me.Dimension, If(Flg_Text, 2, 11))
            AltezzaFont = nNoRowDouble
            ' Dimension is read digit by digit: the character at index 1 is the width multiplier
            ' and the one at index 2 the height multiplier, each parsed with CInt.
            CalcolaLarghezzaTesto(Me.Text, Me.Font, CInt(Me.Dimension.Substring(1, 1)), If(Flg_Text, 2, 11))

            ' The box height follows the drawing path below: generated glyphs are exactly
            ' nNoRowDouble rows high, while file glyphs are scaled by the height digit over two.
            If NumColors = 65536 And Me.Font > 0 Then
                Using BackBrush As New SolidBrush(Me.BackColor)
                    G.FillRectangle(BackBrush, New Rectangle(Location.X, Location.Y, CInt(LarghezzaFont * nZoom), CInt(nNoRowDouble * nZoom)))
                End Using
            Else
                Using BackBrush As New SolidBrush(Me.BackColor)
                    ' Example: height digit 3, nNoRowDouble 8 and nZoom 2 give CInt(3 * 8 * 2 / 2)
                    ' = 24 pixels, the same height DestinRect uses for file glyphs.
                    G.FillRectangle(BackBrush, New Rectangle(Location.X, Location.Y, CInt(LarghezzaFont * nZoom), CInt((CInt(Me.Dimension.Substring(2, 1)) * nNoRowDouble) * nZoom / 2)))
                End Using
            End If
            ' XCursore is the pen position that both drawing loops advance after each character;
            ' it gets its start value only here.
            XCursore = Location.X
        End If
        '=================================================================================
        G.SmoothingMode = Drawing2D.SmoothingMode.None
        G.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor

        If NumColors = 65536 AndAlso Me.Font > 0 Then
            For X = 0 To Me.Text.Length - 1
                k = Asc(Me.Text.Substring(X, 1))

                ' Codes are clamped to what the generated font covers: 176 becomes 127, codes 32
                ' to 128 are kept and every other code becomes 63. For example 65 stays 65, while
                ' 150 and 10 both become 63.
                If k = 176 Then
                    k = 127
                End If

                If k < 160 Then
                    If k < 32 OrElse k > 128 Then
                        k = 63
                    End If
                Else
                    k = 63
                End If
                '=====================================================
                Bmp_Char = New Bitmap(W_Char(k), nNoRowDouble)
                destG = Graphics.FromImage(Bmp_Char)
                destG.SmoothingMode = Drawing2D.SmoothingMode.None
                destG.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
                ' Clearing to white makes any pixel the glyph does not paint come out in BackColor
                ' through the remap.
                destG.Clear(Color.White)
                Using CharBmp As Bitmap = DrawCharFromFile(Me.Font, k, nNoRowDouble)
                    destG.DrawImage(CharBmp, 0, 0)
                End Using
                destG.Dispose()
                Im_Char_Scaled = Bmp_Char
                '=====================================================
                wImage = W_Char(k) / 1
                ' The whole glyph bitmap is stretched to wImage * nZoom by nNoRowDouble * nZoom
                ' and recoloured on the way.
                G.DrawImage(Im_Char_Scaled, New Rectangle(XCursore, Location.Y, CInt(wImage * nZoom), CInt((nNoRowDouble * nZoom) / 1)), 0, 0, Im_Char_Scaled.Width, Im_Char_Scaled.Height, GraphicsUnit.Pixel, imageAttrib)
                Bmp_Char.Dispose()
                ' Characters butt together with no gap; the advance is rounded per character, so
                ' with width 5 and nZoom 1.5 each step is CInt(7.5) = 8 pixels.
                XCursore += CInt((wImage + 0) * nZoom)
            Next
        Else
            Dim IdCar As Integer
            Dim CharImage As Image
            Dim DestinRect As Rectangle

            For X = 0 To Me.Text.Length - 1
                IdCar = Asc(Me.Text.Substring(X, 1))
                If NumColors = 65536 AndAlso Me.Font = 0 AndAlso IdCar = 176 Then 'Terminale a 65536 colori e Font 0.
                    'Aggiunto 20160912 ver.2.0.5.1
                    IdCar = 127
                End If

                If IdCar < 160 Then
                    If IdCar > 128 Then
                        ' A code from 129 to 159 survives only if the terminal can open, has a
                        ' colour display and IdChar_Arial_Norv lists the code; otherwise it
                        ' becomes 63.
                        If (Not Terminale.CanOpen) Or (Not Terminale.DisplayColori) Or Not (IdChar_Arial_Norv.Contains(IdCar)) Then 'S20-MiniTouch,P20...
                            IdCar = 63
                        End If
                    End If

                    If IdCar > 128 Then
                        If Me.Font = 0 Then
                            CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\" & If(Terminale.Display = "TEXT", "Standard", "Std_6x8") & "\" & IdCar.ToString & ".bmp")
                        Else
                            CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Arial_Norv\" & IdCar.ToString & ".bmp")
                        End If
                    Else 'BITMAP
                        ' This runs before the remap below, so codes the remap turns into 9 to 12
                        ' are not changed to 32.
                        If IdCar >= 9 And IdCar <= 31 Then
                            IdCar = 32 ' 9 - 31 simula il carattere spazio
                        End If
                        ' Outside text mode five codes are renamed to 8 to 12. IdCar keeps the new
                        ' value, so later width lookups use it too: 86 loads 9.bmp and reads
                        ' Width_Char(Font)(9).
                        If Not Flg_Text Then
                            'SOLO per S20!!!
                            If IdCar = 43 Then IdCar = 8
                            If IdCar = 86 Then IdCar = 9
                            If IdCar = 46 Then IdCar = 10
                            If IdCar = 45 Then IdCar = 11
                            If IdCar = 58 Then IdCar = 12
                        End If

                        Select Case Me.Font
                            Case 1
                                CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Arial\" & IdCar.ToString & ".bmp")
                            Case 2
                                CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Arial_B\" & IdCar.ToString & ".bmp")
                            Case 3
                                CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Comic\" & IdCar.ToString & ".bmp")
                            Case 4
                                CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Comic_B\" & IdCar.ToString & ".bmp")
                            Case 5
                                CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Ocra\" & IdCar.ToString & ".bmp")
                            Case 6
                                CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Ocra_B\" & IdCar.ToString & ".bmp")
                            Case 7
                                CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\West\" & IdCar.ToString & ".bmp")
                            Case 8
                                CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Impact\" & IdCar.ToString & ".bmp")
                            Case Else
                                ' In programming mode on an alarm or function page the small
                                ' Std_6x8 glyphs are used whatever the display, matching the fixed
                                ' 6 by 8 cell chosen below.
                                If Terminale.Programmazione And (SelectView = TipoPag.Allarme Or SelectView = TipoPag.Funzione) Then
                                    CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Std_6x8\" & IdCar.ToString & ".bmp")
                                Else
                                    If NumColors = 65536 AndAlso (IdCar = 126 OrElse IdCar = 127) Then
                                        CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\Std_6x8\" & IdCar.ToString & "a.bmp")
                                    Else
                                        CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\" & If(Terminale.Display = "TEXT", "Standard", "Std_6x8") & "\" & IdCar.ToString & ".bmp")
                                    End If
                                End If
                        End Select
                    End If
                Else
                    If Terminale.Display = "TEXT" Then
                        If Terminale.SetCaratteri = 0 Then
                            CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\SpecNorm\" & IdCar.ToString & ".bmp")
                        Else
                            CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\SpecCir\" & IdCar.ToString & ".bmp")
                        End If
                    Else
                        If Terminale.SetCaratteri = 0 Then
                            CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\SNorm6x8\" & IdCar.ToString & ".bmp")
                        Else
                            CharImage = Image.FromFile(WorkDirectory & "\Resources\Simboli\SCir_6x8\" & IdCar.ToString & ".bmp")
                        End If
                    End If
                End If
                ' This cell is a fixed 6 by 8 at Location.X + 6 * X, ignoring nZoom, Dimension and
                ' XCursore.
                If Terminale.Programmazione And (SelectView = TipoPag.Allarme Or SelectView = TipoPag.Funzione) Then
                    DestinRect = New Rectangle(Location.X + 6 * X, Location.Y, 6, 8)
                Else
                    If Terminale.Display.ToUpper = "TEXT" Then
                        DestinRect = New Rectangle(Location.X + CInt(16 * nZoom * X), Location.Y, CInt(16 * nZoom), CInt(27 * nZoom))
                    Else
                        If IdCar < 160 Then
                            If IdCar > 128 Then
                                If (Not Terminale.CanOpen) Or (Not Terminale.DisplayColori) Or Not (IdChar_Arial_Norv.Contains(IdCar)) Then
                                    IdCar = 63
                                End If
                            End If
                            ' For listed codes 129 to 159, font 0 takes the width of entry 0 and
                            ' other fonts take the W_Char_Arial_Norv entry at the code's position
                            ' in IdChar_Arial_Norv.
                            If IdCar > 128 Then 'Qui simulo il font proporzionale
                                If Me.Font = 0 Then
                                    wImage = Width_Char(0)(0) * CInt(Me.Dimension.Substring(1, 1))
                                Else
                                    wImage = W_Char_Arial_Norv(Array.IndexOf(IdChar_Arial_Norv, IdCar)) * CInt(Me.Dimension.Substring(1, 1)) \ 2
                                End If
                            Else
                                If Me.Font = 0 Then
                                    wImage = Width_Char(0)(IdCar) * CInt(Me.Dimension.Substring(1, 1))
                                Else
                                    ' Non-zero font widths are halved with integer division: width
                                    ' 10 with width digit 3 gives 10 * 3 \ 2 = 15.
                                    wImage = Width_Char(Me.Font)(IdCar) * CInt(Me.Dimension.Substring(1, 1)) \ 2
                                End If
                            End If
                        Else
                            wImage = Terminale.Griglia_X * CInt(Me.Dimension.Substring(1, 1))
                        End If
                        DestinRect = New Rectangle(XCursore, Location.Y, CInt(wImage * nZoom), CInt((CInt(Me.Dimension.Substring(2, 1)) * nNoRowDouble) * nZoom / 2))

                        ' Font 0 characters touch; other fonts leave 2 unscaled pixels. Example:
                        ' wImage 10 and nZoom 1.5 give a 15-pixel cell and an advance of CInt(12 *
                        ' 1.5) = 18.
                        If Me.Font = 0 Then
                            XCursore += CInt(wImage * nZoom)
                        Else
                            XCursore += CInt((wImage + 2) * nZoom)
                        End If
                    End If
                End If
                G.DrawImage(CharImage, DestinRect, 0, 0, CharImage.Width, CharImage.Height, GraphicsUnit.Pixel, imageAttrib)
                ' Image.FromFile keeps the .bmp file open until the image is disposed, so each
                ' glyph is released straight after drawing.
                CharImage.Dispose()
            Next
        End If
        ' The remap attributes serve every character, so they are disposed only after the loops
        ' finish.
        imageAttrib.Dispose()
    End Sub

End Class
