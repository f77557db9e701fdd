Option Compare Text

Imports System.IO
Imports System.Drawing.Imaging

' Image maps, colours, glyph widths and drawing helpers of the page and alarm editor.
Module Funzioni_Grafiche

    '**********************************************************************
    '   Mappe immagine: "WWWWWHHHHH" + pixel (RRGGBB a colori, 1 bit a pixel in esadecimale B/N)
    '**********************************************************************
    Public Function ConvertiBmpPixel(ByVal Img As Image) As String
        Dim Bmp As New Bitmap(Img)
        Dim Sb As New System.Text.StringBuilder(Format(Bmp.Width, "00000") & Format(Bmp.Height, "00000"))
        Dim Nibble, NBit As Integer
        For y As Integer = 0 To Bmp.Height - 1
            For x As Integer = 0 To Bmp.Width - 1
                Dim c As Color = Bmp.GetPixel(x, y)
                If Terminale.DisplayColori Then
                    Sb.Append(c.R.ToString("X2") & c.G.ToString("X2") & c.B.ToString("X2"))
                Else
                    Nibble = (Nibble << 1) Or If(c.GetBrightness < 0.5, 1, 0)
                    NBit += 1
                    If NBit = 4 Then Sb.Append(Nibble.ToString("X")) : Nibble = 0 : NBit = 0
                End If
            Next
        Next
        If NBit > 0 Then Sb.Append((Nibble << (4 - NBit)).ToString("X"))
        Return Sb.ToString
    End Function

    ''' <summary>Rebuilds the bitmap of a map made by ConvertiBmpPixel.</summary>
    Public Function BitmapDaMappa(ByVal Mappa As String) As Bitmap
        Dim W As Integer = CInt(Mappa.Substring(0, 5)), H As Integer = CInt(Mappa.Substring(5, 5))
        Dim Bmp As New Bitmap(Math.Max(W, 1), Math.Max(H, 1))
        Dim Dati As String = Mappa.Substring(10)
        For y As Integer = 0 To H - 1
            For x As Integer = 0 To W - 1
                Dim p As Integer = y * W + x
                If Terminale.DisplayColori Then
                    If (p + 1) * 6 > Dati.Length Then Exit For
                    Bmp.SetPixel(x, y, Color.FromArgb(255, Color.FromArgb(Convert.ToInt32(Dati.Substring(p * 6, 6), 16))))
                Else
                    If p \ 4 >= Dati.Length Then Exit For
                    Dim On1 As Boolean = ((Convert.ToInt32(Dati.Substring(p \ 4, 1), 16) >> (3 - p Mod 4)) And 1) = 1
                    Bmp.SetPixel(x, y, If(On1, My.Settings.ForeColor_BW, My.Settings.BackPagineG))
                End If
            Next
        Next
        Return Bmp
    End Function

    ''' <summary>Draws an image map at X,Y scaled by Zoom; IdMappa >= 0 keeps the bitmap in the cache
    ''' PictureImgGrafica. With FlgTraspColor set, ColoreTrasparente is not drawn (flag reset after).</summary>
    Public Sub DisegnaImmagineDaMappa(ByVal g As Graphics, ByVal Mappa As String, ByVal X As Integer, ByVal Y As Integer, ByVal Zoom As Double, ByVal IdMappa As Integer)
        If String.IsNullOrEmpty(Mappa) OrElse Mappa.Length < 10 Then Exit Sub
        Dim Bmp As Bitmap
        If IdMappa >= 0 AndAlso IdMappa < PictureImgGrafica.Length AndAlso FlagImgGrafica(IdMappa) AndAlso PictureImgGrafica(IdMappa) IsNot Nothing Then
            Bmp = CType(PictureImgGrafica(IdMappa), Bitmap)
        Else
            Bmp = BitmapDaMappa(Mappa)
            If IdMappa >= 0 AndAlso IdMappa < PictureImgGrafica.Length Then PictureImgGrafica(IdMappa) = Bmp : FlagImgGrafica(IdMappa) = True
        End If
        Dim Attr As New ImageAttributes
        If FlgTraspColor Then Attr.SetColorKey(ColoreTrasparente, ColoreTrasparente)
        FlgTraspColor = False
        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
        g.DrawImage(Bmp, New Rectangle(X, Y, CInt(Bmp.Width * Zoom), CInt(Bmp.Height * Zoom)), 0, 0, Bmp.Width, Bmp.Height, GraphicsUnit.Pixel, Attr)
        g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
    End Sub

    ''' <summary>Index of the map in ImgGrafica; a new map is appended.</summary>
    Public Function TrovaIdImmagine(ByVal Mappa As String) As Integer
        Dim Id As Integer = Array.IndexOf(ImgGrafica, Mappa)
        If Id >= 0 Then Return Id
        Id = ImgGrafica.Length
        ReDim Preserve ImgGrafica(Id)
        ReDim Preserve FlagImgGrafica(Id)
        ReDim Preserve PictureImgGrafica(Id)
        ImgGrafica(Id) = Mappa
        Return Id
    End Function

    Public Function GetBlankImage(ByVal Dimensione As Size, ByVal Colore As Color) As Image
        Dim Bmp As New Bitmap(Math.Max(Dimensione.Width, 1), Math.Max(Dimensione.Height, 1))
        Using g As Graphics = Graphics.FromImage(Bmp)
            g.Clear(Colore)
        End Using
        Return Bmp
    End Function

    Public Function CopyBitmap(ByVal Sorgente As Bitmap) As Bitmap
        If Sorgente Is Nothing Then Return Nothing
        Return New Bitmap(Sorgente)
    End Function

    '**********************************************************************
    '   Uso e pulizia delle immagini
    '**********************************************************************
    ''' <summary>True when image Id is used by a page or alarm object, a touch key or an OBJ variable.
    ''' With FlgRinumera the references above Id are lowered by one (the image is being removed).</summary>
    Public Function ControllaUsoImmagine(ByVal Id As Integer, ByVal FlgRinumera As Boolean) As Boolean
        Dim Usata As Boolean = False
        Dim Liste As New List(Of List(Of StrutturaOggetto))
        For Each Pg As StrutturaPaginaGrafica In PaginaGraph : Liste.Add(Pg.Oggetto) : Next
        For Each Al As StrutturaAllarmeGrafico In AllarmeGraph : Liste.Add(Al.Oggetto) : Next
        For Each Lista As List(Of StrutturaOggetto) In Liste
            For Each Ogg As StrutturaOggetto In Lista
                If Ogg.Tipo = 12 Then RiferimentoImmagine(Ogg.IdVar, Id, FlgRinumera, Usata)
                For Each Tasto As StrutturaPulsanteTouch In Ogg.KeyTouch
                    For t As Integer = 0 To Tasto.Immagini.Length - 1
                        If IsNumeric(Tasto.Immagini(t)) Then
                            Dim v As Integer = CInt(Tasto.Immagini(t)) : RiferimentoImmagine(v, Id, FlgRinumera, Usata) : Tasto.Immagini(t) = v.ToString
                        End If
                    Next
                    For Each Txt As StrutturaTestoKeyTouch In Tasto.TextTouch
                        If Txt.Modo = "IMAGE" AndAlso IsNumeric(Txt.DimCarattere) Then
                            Dim v As Integer = CInt(Txt.DimCarattere) : RiferimentoImmagine(v, Id, FlgRinumera, Usata) : Txt.DimCarattere = v.ToString
                        End If
                    Next
                Next
            Next
        Next
        For Each Var As StrutturaVariabile In ElencoVariabili
            For Each Elenco As String() In {Var.ElencoImmaginiV, Var.ElencoImmaginiF}
                If Elenco Is Nothing Then Continue For
                For t As Integer = 0 To Elenco.Length - 1
                    If IsNumeric(Elenco(t)) Then
                        Dim v As Integer = CInt(Elenco(t)) : RiferimentoImmagine(v, Id, FlgRinumera, Usata) : Elenco(t) = v.ToString
                    End If
                Next
            Next
        Next
        Return Usata
    End Function

    Private Sub RiferimentoImmagine(ByRef Rif As Integer, ByVal Id As Integer, ByVal FlgRinumera As Boolean, ByRef Usata As Boolean)
        If Rif = Id Then Usata = True
        If FlgRinumera AndAlso Rif > Id Then Rif -= 1
    End Sub

    ''' <summary>Removes from ImgGrafica the images that nothing uses, renumbering the references.</summary>
    Public Sub PuliziaImmagini()
        For Id As Integer = ImgGrafica.Length - 1 To 0 Step -1
            If Not ControllaUsoImmagine(Id, False) Then
                ControllaUsoImmagine(Id, True)
                For k As Integer = Id To ImgGrafica.Length - 2
                    ImgGrafica(k) = ImgGrafica(k + 1)
                    FlagImgGrafica(k) = FlagImgGrafica(k + 1)
                    PictureImgGrafica(k) = PictureImgGrafica(k + 1)
                Next
                ReDim Preserve ImgGrafica(ImgGrafica.Length - 2)
                ReDim Preserve FlagImgGrafica(ImgGrafica.Length - 1)
                ReDim Preserve PictureImgGrafica(ImgGrafica.Length - 1)
            End If
        Next
    End Sub

    '**********************************************************************
    '   Colori
    '**********************************************************************
    ''' <summary>RGB565 code in 4 hex digits; FlgInverti gives the low byte first.</summary>
    Public Function ConvertiColore16Bit(ByVal Colore As Color, ByVal FlgInverti As Boolean) As String
        Dim v As Integer = (CInt(Colore.R * 31 / 255) << 11) Or (CInt(Colore.G * 63 / 255) << 5) Or CInt(Colore.B * 31 / 255)
        Dim s As String = v.ToString("X4")
        Return If(FlgInverti, s.Substring(2, 2) & s.Substring(0, 2), s)
    End Function

    ''' <summary>Index (2 hex digits) of the nearest colour of the 6x6x6 palette of frmSceltaColore.</summary>
    Public Function ConvertiColore8Bit(ByVal Colore As Color, ByVal FlgInverti As Boolean) As String
        Dim v As Integer = CInt(Colore.R / 51) * 36 + CInt(Colore.G / 51) * 6 + CInt(Colore.B / 51)
        Return v.ToString("X2")
    End Function

    ''' <summary>Colour of a 24-bit value written in decimal.</summary>
    Public Function From_24Bit_To_Color(ByVal Valore As String) As Color
        Dim v As Integer = CInt(Valore)
        Return Color.FromArgb(255, (v >> 16) And &HFF, (v >> 8) And &HFF, v And &HFF)
    End Function

    ''' <summary>Opens the 65536-colour chooser on Colore; returns the chosen colour (FlgOK) or Colore.</summary>
    Public Function Scelta65536Colori(ByVal Colore As Color) As Color
        ColorSelect = Colore
        FlgOK = False
        frmScelta65536Colori.ShowDialog()
        Return If(FlgOK, ColorSelect, Colore)
    End Function

    ''' <summary>Applies the colour settings to the page, alarm and PLC editors.</summary>
    Public Sub ImpostaColori()
        With MDIMain
            .DisplayPagine.BackColor = If(SelectView = 1, My.Settings.BackAllarmi, My.Settings.BackPagine)
            .rtbListaIstruzioni.BackColor = My.Settings.BackPlc
            .rtbListaIstruzioni.ForeColor = My.Settings.ForePlc
            .rtbListaIstruzioniSmall.BackColor = My.Settings.BackPlc
            .rtbListaIstruzioniSmall.ForeColor = My.Settings.ForePlc
            .dgvNetwork.DefaultCellStyle.BackColor = My.Settings.BackPlc
        End With
        PulisciImg_AggiornaSimb_Comp(False)
    End Sub

    '**********************************************************************
    '   Griglia e anteprima
    '**********************************************************************
    ''' <summary>Grid of the display cells as set in My.Settings.Griglia (0 none, 1 dots, 2 lines).</summary>
    Public Sub DisegnaGriglia(ByVal g As Graphics, ByVal Altezza As Integer, ByVal Larghezza As Integer, ByVal Colore As Color, ByVal Zoom As Double)
        Dim Dx As Double = Terminale.Griglia_X * Zoom, Dy As Double = Terminale.Griglia_Y * Zoom
        If Dx < 2 OrElse Dy < 2 Then Exit Sub
        Using P As New Pen(Colore), B As New SolidBrush(Colore)
            Select Case My.Settings.Griglia
                Case 1
                    For y As Double = 0 To Altezza - 1 Step Dy
                        For x As Double = 0 To Larghezza - 1 Step Dx
                            g.FillRectangle(B, CInt(x), CInt(y), 1, 1)
                        Next
                    Next
                Case 2
                    For x As Double = 0 To Larghezza - 1 Step Dx : g.DrawLine(P, CInt(x), 0, CInt(x), Altezza) : Next
                    For y As Double = 0 To Altezza - 1 Step Dy : g.DrawLine(P, 0, CInt(y), Larghezza, CInt(y)) : Next
            End Select
        End Using
    End Sub

    ''' <summary>Draws Testo into Pic as the terminal shows it (font code, size code such as "D11"; "0" = standard).</summary>
    Public Sub DisegnaAnteprima(ByVal Testo As String, ByVal Pic As PictureBox, ByVal Sfondo As Color, ByVal IdFont As Integer, ByVal DimCar As String)
        If DimCar.Length < 3 AndAlso Not (NumColors = 65536 AndAlso IdFont > 0) Then DimCar = "D22"
        Dim Bmp As New Bitmap(Math.Max(Pic.Width, 1), Math.Max(Pic.Height, 1))
        Dim SaveZoom As Double = nZoom
        Using g As Graphics = Graphics.FromImage(Bmp)
            g.Clear(Sfondo)
            nZoom = 1
            Dim Lbl As New ColorLabel(Testo)
            Lbl.Flg_Text = True
            Lbl.Font = IdFont
            Lbl.Dimension = DimCar
            Lbl.ForeColor = If(Sfondo.GetBrightness < 0.5, Color.White, Color.Black)
            Lbl.BackColor = Sfondo
            Lbl.Location = New Point(2, 2)
            Try
                Lbl.Draw(g)
            Finally
                nZoom = SaveZoom
            End Try
        End Using
        Pic.Image = Bmp
    End Sub

    '**********************************************************************
    '   Misura del testo
    '**********************************************************************
    Private Function NomeSetSimboli(ByVal IdFont As Integer) As String
        Select Case IdFont
            Case 1 : Return "Arial"
            Case 2 : Return "Arial_B"
            Case 3 : Return "Comic"
            Case 4 : Return "Comic_B"
            Case 5 : Return "Ocra"
            Case 6 : Return "Ocra_B"
            Case 7 : Return "West"
            Case 8 : Return "Impact"
            Case Else : Return If(Terminale IsNot Nothing AndAlso Terminale.Display = "TEXT", "Standard", "Std_6x8")
        End Select
    End Function

    ''' <summary>Fills Width_Char(0..8) with the widths of the glyph bitmaps of each set (read at terminal load).</summary>
    Public Sub RiempiLarghezzaChar()
        Width_Char = New Integer(8)() {}
        For f As Integer = 0 To 8
            Width_Char(f) = New Integer(255) {}
            For k As Integer = 0 To 255
                Dim Nome As String = WorkDirectory & "\Resources\Simboli\" & NomeSetSimboli(f) & "\" & k.ToString & ".bmp"
                If f = 0 Then
                    Width_Char(f)(k) = Terminale.Griglia_X
                ElseIf File.Exists(Nome) Then
                    Using Img As Image = Image.FromFile(Nome)
                        Width_Char(f)(k) = Img.Width
                    End Using
                End If
            Next
        Next
        ReDim W_Char_Arial_Norv(IdChar_Arial_Norv.Length - 1)
        For i As Integer = 0 To IdChar_Arial_Norv.Length - 1
            Dim Nome As String = WorkDirectory & "\Resources\Simboli\Arial_Norv\" & IdChar_Arial_Norv(i).ToString & ".bmp"
            If File.Exists(Nome) Then
                Using Img As Image = Image.FromFile(Nome)
                    W_Char_Arial_Norv(i) = Img.Width
                End Using
            End If
        Next
    End Sub

    ''' <summary>Base height in pixels of a text: font height (65536 colours, font > 0), glyph height
    ''' of the set, or 2 x Griglia_Y for the standard font; callers scale it by the size code.</summary>
    Public Function CalcolaAltezzaTesto(ByVal IdFont As Integer, ByVal DimCar As String, ByVal TipoTesto As Integer) As Integer
        If NumColors = 65536 AndAlso IdFont > 0 Then
            Dim H As Integer
            If Integer.TryParse(DimCar, H) Then Return H
            Return 32
        End If
        If IdFont = 0 OrElse Terminale.Display = "TEXT" Then Return Terminale.Griglia_Y * 2
        Dim Nome As String = WorkDirectory & "\Resources\Simboli\" & NomeSetSimboli(IdFont) & "\65.bmp"
        If Not File.Exists(Nome) Then Return Terminale.Griglia_Y * 2
        Using Img As Image = Image.FromFile(Nome)
            Return Img.Height
        End Using
    End Function

    ''' <summary>Sets LarghezzaFont to the pixel width of Testo as ColorLabel draws it. Fattore is the width
    ''' digit of the size code; with 65536 colours and font > 0 it is the font height (else AltezzaFont
    ''' picks it) and W_Char gets the widths of every character of that font. TipoTesto 11 = numeric glyphs.</summary>
    Public Sub CalcolaLarghezzaTesto(ByVal Testo As String, ByVal IdFont As Integer, ByVal Fattore As Integer, ByVal TipoTesto As Integer)
        Dim Larg As Integer = 0
        If Testo Is Nothing Then Testo = String.Empty
        If NumColors = 65536 AndAlso IdFont > 0 Then
            Dim H As Integer = If({16, 24, 32, 48, 64}.Contains(Fattore), Fattore, AltezzaFont)
            W_Char = LeggiFontFile(IdFont, H).Larghezze
            For Each ch As Char In Testo
                Dim k As Integer = Asc(ch)
                If k = 176 Then k = 127
                If k < 32 OrElse k > 128 Then k = 63
                Larg += W_Char(k)
            Next
        Else
            If Width_Char Is Nothing OrElse Width_Char.Length = 0 Then RiempiLarghezzaChar()
            For Each ch As Char In Testo
                Dim k As Integer = Asc(ch)
                If NumColors = 65536 AndAlso IdFont = 0 AndAlso k = 176 Then k = 127
                If Terminale.Display = "TEXT" Then
                    Larg += 16
                ElseIf k >= 160 Then
                    Larg += Terminale.Griglia_X * Fattore
                Else
                    If k > 128 AndAlso ((Not Terminale.CanOpen) OrElse (Not Terminale.DisplayColori) OrElse Not IdChar_Arial_Norv.Contains(k)) Then k = 63
                    If k >= 9 AndAlso k <= 31 Then k = 32
                    If TipoTesto = 11 Then
                        Select Case k
                            Case 43 : k = 8
                            Case 86 : k = 9
                            Case 46 : k = 10
                            Case 45 : k = 11
                            Case 58 : k = 12
                        End Select
                    End If
                    If k > 128 Then
                        Larg += If(IdFont = 0, Width_Char(0)(0) * Fattore, W_Char_Arial_Norv(Array.IndexOf(IdChar_Arial_Norv, k)) * Fattore \ 2 + 2)
                    Else
                        Larg += If(IdFont = 0, Width_Char(0)(k) * Fattore, Width_Char(IdFont)(k) * Fattore \ 2 + 2)
                    End If
                End If
            Next
        End If
        LarghezzaFont = Larg
    End Sub

    '**********************************************************************
    '   Font dei terminali a 65536 colori: Resources\Font\<Nome> - H <h>.txt
    '   (sorgente assembler: per ogni carattere una riga "; CHAR <codice> W <larghezza>"
    '    seguita da <h> righe ".byte 0x..,0x.." con i bit della riga, il più significativo a sinistra)
    '**********************************************************************
    Private Class FontCaricato
        Public Larghezze(255) As Integer
        Public Glifi As New Dictionary(Of Integer, String())
    End Class

    Private FontInMemoria As New Dictionary(Of String, FontCaricato)

    Private Function LeggiFontFile(ByVal IdFont As Integer, ByVal Altezza As Integer) As FontCaricato
        Dim Nome As String = WorkDirectory & "\Resources\Font\" & FontFromCodeToName(IdFont) & " - H " & Altezza.ToString & ".txt"
        Dim Fc As FontCaricato = Nothing
        If FontInMemoria.TryGetValue(Nome, Fc) Then Return Fc
        Fc = New FontCaricato
        Dim Righe As New List(Of String)
        Dim Codice As Integer = -1
        For Each Riga As String In File.ReadAllLines(Nome, System.Text.Encoding.UTF8)
            Dim r As String = Riga.Trim
            If r.StartsWith("; CHAR ") Then
                If Codice >= 0 Then Fc.Glifi(Codice) = Righe.ToArray
                Dim Parti() As String = r.Split(" "c)
                Codice = CInt(Parti(2)) : Fc.Larghezze(Codice) = CInt(Parti(4))
                Righe = New List(Of String)
            ElseIf r.StartsWith(".byte") AndAlso Codice >= 0 Then
                Righe.Add(r.Substring(5).Replace("0x", "").Replace(",", "").Replace(" ", "").Replace(vbTab, ""))
            End If
        Next
        If Codice >= 0 Then Fc.Glifi(Codice) = Righe.ToArray
        FontInMemoria(Nome) = Fc
        Return Fc
    End Function

    ''' <summary>Glyph of character Codice of font IdFont, height Altezza, black on white.</summary>
    Public Function DrawCharFromFile(ByVal IdFont As Integer, ByVal Codice As Integer, ByVal Altezza As Integer) As Bitmap
        Dim Fc As FontCaricato = LeggiFontFile(IdFont, Altezza)
        Dim W As Integer = Math.Max(Fc.Larghezze(Codice), 1)
        Dim Bmp As New Bitmap(W, Math.Max(Altezza, 1))
        Using g As Graphics = Graphics.FromImage(Bmp)
            g.Clear(Color.White)
        End Using
        Dim Righe As String() = Nothing
        If Fc.Glifi.TryGetValue(Codice, Righe) Then
            For y As Integer = 0 To Math.Min(Righe.Length, Altezza) - 1
                For x As Integer = 0 To Math.Min(W, Righe(y).Length * 4) - 1
                    If ((Convert.ToInt32(Righe(y).Substring(x \ 4, 1), 16) >> (3 - x Mod 4)) And 1) = 1 Then Bmp.SetPixel(x, y, Color.Black)
                Next
            Next
        End If
        Return Bmp
    End Function

    ''' <summary>False when the text holds a character that the chosen font cannot show (font > 0 has
    ''' no glyphs above 128 but those of IdChar_Arial_Norv on a CanOpen colour terminal).</summary>
    Public Function ControllaCaratteriSpecialiStandard(ByVal Testo As String, ByVal IdFont As Integer) As Boolean
        If IdFont <= 0 Then Return True
        For Each ch As Char In Testo
            Dim k As Integer = Asc(ch)
            If k > 128 AndAlso Not (Terminale.CanOpen AndAlso Terminale.DisplayColori AndAlso IdChar_Arial_Norv.Contains(k)) Then Return False
        Next
        Return True
    End Function

    '**********************************************************************
    '   Posizioni e immagini degli oggetti
    '**********************************************************************
    ''' <summary>X (FlgX) or Y of the selected object in page units; StartPoint for a new object.</summary>
    Public Function Ricava_XY_Oggetto(ByVal FlgX As Boolean) As Integer
        If OggettiSelezionati IsNot Nothing AndAlso OggettiSelezionati.Length > 0 Then
            Dim Ogg As StrutturaOggetto = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
            If NumColors = 65536 AndAlso Ogg.Tipo = 2 AndAlso Ogg.Testo.ContainsKey(SelLang) AndAlso Ogg.Testo(SelLang).X_Lang >= 0 Then
                Return If(FlgX, Ogg.Testo(SelLang).X_Lang, Ogg.Testo(SelLang).Y_Lang)
            End If
            Return If(FlgX, Ogg.X, Ogg.Y)
        End If
        Return If(FlgX, StartPoint.X, StartPoint.Y)
    End Function

    ''' <summary>X or Y of the selected text of the touch key, or the click point inside the key.</summary>
    Public Function Ricava_XY_TextKey(ByVal FlgX As Boolean) As Integer
        If TextSelezionato >= 0 AndAlso TastoTouchSelezionato IsNot Nothing AndAlso TextSelezionato < TastoTouchSelezionato.TextTouch.Count Then
            Return If(FlgX, TastoTouchSelezionato.TextTouch(TextSelezionato).X, TastoTouchSelezionato.TextTouch(TextSelezionato).Y)
        End If
        Return If(FlgX, StartPoint.X, StartPoint.Y)
    End Function

    ''' <summary>Asks for a picture file; returns its full name or String.Empty on cancel.</summary>
    Public Function RichiestaNomeFileBmpArchivio() As String
        Using Ofd As New OpenFileDialog
            Ofd.Title = ResourcesLang(129)
            Ofd.Filter = "Immagini (*.bmp;*.jpg;*.gif;*.png)|*.bmp;*.jpg;*.jpeg;*.gif;*.png|*.*|*.*"
            If Directory.Exists(WorkDirectory & "\Resources\LibreriaShape") Then Ofd.InitialDirectory = WorkDirectory & "\Resources\LibreriaShape"
            If Ofd.ShowDialog <> DialogResult.OK Then Return String.Empty
            Return Ofd.FileName
        End Using
    End Function

    ''' <summary>Loads FileBmp into ImageLibKer through frmInsertImage (size and position, kept in
    ''' Img_Dim_X/Y) until it fits the page or alarm area from Ref_X,Ref_Y; False on cancel.</summary>
    Public Function ControllaSpazioNecessarioImmagine(ByVal FileBmp As String, ByVal Ref_X As Integer, ByVal Ref_Y As Integer, ByVal FlgShowError As Boolean) As Boolean
        Dim MaxX As Integer = If(SelectView = 0, Terminale.XMax, Terminale.AreaDisponibile(2) * Terminale.Griglia_X)
        Dim MaxY As Integer = If(SelectView = 0, Terminale.YMax, Terminale.AreaDisponibile(3) * Terminale.Griglia_Y)
        Do
            Using Img As Image = Image.FromFile(FileBmp)
                LarghezzaImmagine = Img.Width : AltezzaImmagine = Img.Height
            End Using
            File_LibKer = FileBmp
            Img_Dim_X = Ref_X : Img_Dim_Y = Ref_Y
            Max_Dim_X = MaxX : Max_Dim_Y = MaxY
            FlgOK = False
            frmInsertImage.ShowDialog()
            If Not FlgOK Then Return False
            Ref_X = Img_Dim_X : Ref_Y = Img_Dim_Y
            If ImageLibKer.Width + Ref_X <= MaxX AndAlso ImageLibKer.Height + Ref_Y <= MaxY Then Return True
            If FlgShowError Then
                MessageBox.Show(ResourcesLang(572) & vbCrLf & vbCrLf & "X : " & Ref_X & " + Width  : " & ImageLibKer.Width & " >> Max X : " & MaxX & vbCrLf &
                                "Y : " & Ref_Y & " + Height : " & ImageLibKer.Height & " >> Max Y : " & MaxY, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Loop
    End Function

End Module
