' Renders the editing preview of the selected touch key and handles the form events that change
' it. DisegnaOggettiKey clears the shared ImgKey bitmap and draws one of two things into it. In
' text mode it draws the grid, the text and image items of TastoTouchSelezionato, and selection
' handles. In image mode it only switches which picture box is visible. Nearly every handler
' (colour pickers, image load, clear or export, combo and mode changes, deletion, double-click
' editing) ends by calling it to repaint. Loaded images are stretched, turned into a map string,
' then redrawn by ProceduraDisegno. Option Compare Text makes string tests such as Modo = "IMAGE"
' case-insensitive.
Option Compare Text

Imports System.Drawing.Imaging
Imports LogicPaint.Variabili_Costanti
Imports System.IO

Partial Public Class frmMacroPulsante
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Declarations"

#End Region

#Region "Oggetti Su Scheda"

    ''' <summary>
    ''' Repaints ImgKey and shows it in PicTesto. BackColor and GridColor are ignored on a
    ''' monochrome terminal. FlgEscludiTesti skips text rectangles and labels, but IMAGE items are
    ''' still drawn. Text items get their Height and Width written back into the model, and the hit
    ''' test and the handles rely on those values.
    ''' </summary>
    Sub DisegnaOggettiKey(ByVal BackColor As Color, ByVal GridColor As Color, ByVal FlgEscludiTesti As Boolean)
        Dim r As Integer, C As Integer, H As Integer, W As Integer, Ht As Integer
        Dim PenBlue As Pen
        Dim gP As Graphics
        Dim BrSelText As Brush
        Dim ListaObjGrafici As List(Of GraphItem)
        Dim LabelTmp As ColorLabel
        Dim nZoom As Double
        Dim nForeColor, nBackColor As Color

        ' With no selected key nothing is drawn, and PicTesto keeps whatever image it had.
        If TastoTouchSelezionato Is Nothing Then Exit Sub

        If Not Terminale.DisplayColori Then
            BackColor = My.Settings.BackPagineG
            GridColor = My.Settings.GrigliaPagineG
        End If

        'imposto il colore di sfondo tasto da disegnare
        BrSelText = Brushes.Aquamarine
        PenBlue = Pens.Blue

        'Creo il bitmap di sfondo
        SetImageBackground(BackColor)
        ' gP draws on ImgKey after SetImageBackground has run. Only the Graphics is disposed at
        ' the end; the bitmap stays as PicTesto.Image.
        gP = Graphics.FromImage(ImgKey)

        ' No antialiasing and nearest-neighbour scaling keep single pixels sharp when the zoom
        ' enlarges them.
        gP.SmoothingMode = Drawing2D.SmoothingMode.None
        gP.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor


        gP.Clear(BackColor)
        ' In 65536-colour mode with the shape-background option, PicImmagineR is drawn from the
        ' origin and stretched to the bitmap size times the global zoom, under everything else.
        If NumColors = 65536 Then
            'disegno l'immagine nascosta se la forma è shape sfondo
            If rbShapeSfondo.Checked Then
                gP.DrawImage(PicImmagineR.Image, CInt(0 * Variabili_Costanti.nZoom), CInt(0 * Variabili_Costanti.nZoom), CInt(ImgKey.Width * Variabili_Costanti.nZoom), CInt(ImgKey.Height * Variabili_Costanti.nZoom))
            End If
        End If

        ' Text-button mode draws the editable items. Otherwise only the image picture boxes are
        ' shown.
        If rbPulsanteTesto.Checked Then
            'disegno i testi

            nZoom = Variabili_Costanti.nZoom

            PicTesto.Visible = True
            PicImmagineP.Visible = False
            PicImmagineR.Visible = False

            'disegno la griglia
            DisegnaGriglia(gP, ImgKey.Height, ImgKey.Width, GridColor, nZoom)

            ' Labels are collected here and drawn after the loop, so no later background rectangle
            ' can paint over an earlier label's text.
            ListaObjGrafici = New List(Of GraphItem)
            ListaObjGrafici.Clear()

            For r = 0 To TastoTouchSelezionato.TextTouch.Count - 1
                With TastoTouchSelezionato.TextTouch(r)

                    ' Monochrome mapping: a black foreground becomes ForeColor_BW on BackPagineG,
                    ' and any other foreground gets the inverse pair.
                    If Not Terminale.DisplayColori Then
                        nForeColor = If(.Testo(SelLang).ForeColor.ToArgb = Color.Black.ToArgb, My.Settings.ForeColor_BW, My.Settings.BackPagineG)
                        nBackColor = If(.Testo(SelLang).ForeColor.ToArgb = Color.Black.ToArgb, My.Settings.BackPagineG, My.Settings.ForeColor_BW)
                    Else
                        nForeColor = .Testo(SelLang).ForeColor
                        nBackColor = .Testo(SelLang).BackColor
                    End If

                    ' For IMAGE items, DimCarattere holds an index into ImgGrafica, and an empty
                    ' value skips the item. For example, "3" draws ImgGrafica(3) at (X*zoom,
                    ' Y*zoom), with the shared transparency flag and lblForeColor's colour set
                    ' just before.
                    If .Modo = "IMAGE" Then
                        If .DimCarattere <> String.Empty AndAlso CInt(.DimCarattere) >= 0 Then
                            FlgTraspColor = True
                            ColoreTrasparente = lblForeColor.BackColor
                            DisegnaImmagineDaMappa(gP, ImgGrafica(CInt(.DimCarattere)), CInt(.X * Variabili_Costanti.nZoom), CInt(.Y * Variabili_Costanti.nZoom), Variabili_Costanti.nZoom, CInt(.DimCarattere))
                        End If
                    Else
                        If Not FlgEscludiTesti Then
                            ' In 65536 mode with a driver font, the computed height is used as is.
                            ' Otherwise it is scaled by the digit at position 2 of DimCarattere,
                            ' then integer-halved. For example, a base height of 8 with "012"
                            ' gives 8*2\2 = 8, and with "014" gives 16.
                            If NumColors = 65536 AndAlso .Testo(SelLang).FontText > 0 Then
                                'SERVE PER I FONT DRIVER GRAFICI
                                AltezzaFont = CalcolaAltezzaTesto(.Testo(SelLang).FontText, .DimCarattere, 2)
                            Else
                                AltezzaFont = CalcolaAltezzaTesto(.Testo(SelLang).FontText, .DimCarattere, 2) * CInt(.DimCarattere.Substring(2, 1)) \ 2
                            End If

                            ' CalcolaLarghezzaTesto returns its result through the shared
                            ' LarghezzaFont, so it must run before the next lines read that field.
                            ' Its width factor is the digit at position 1 of DimCarattere.
                            CalcolaLarghezzaTesto(.Testo(SelLang).Testo, .Testo(SelLang).FontText, CInt(.DimCarattere.Substring(1, 1)), 2)
                            .Height = AltezzaFont

                            .Testo(SelLang).Width = LarghezzaFont
                            'rettangoli bottoni
                            If NumColors = 65536 Then
                                ' In 65536 mode, a background equal to lblForeColor's colour
                                ' counts as transparent and is not filled. The same test below
                                ' turns label colours into Color.Transparent.
                                If nBackColor.ToArgb <> lblForeColor.BackColor.ToArgb Then
                                    Using br As New SolidBrush(nBackColor)
                                        gP.FillRectangle(br, CInt(.X * nZoom), CInt(.Y * nZoom), CInt(.Testo(SelLang).Width * nZoom), CInt(.Height * nZoom))
                                    End Using
                                End If
                            Else
                                Using br As New SolidBrush(nBackColor)
                                    gP.FillRectangle(br, CInt(.X * nZoom), CInt(.Y * nZoom), CInt(.Testo(SelLang).Width * nZoom), CInt(.Height * nZoom))
                                End Using
                            End If

                            'scrittura etichette
                            LabelTmp = New ColorLabel(.Testo(SelLang).Testo)
                            ' The label copies its text, size code, colours and font from the
                            ' item, and is placed at the zoomed item origin.
                            LabelTmp.Flg_Text = True
                            LabelTmp.Dimension = .DimCarattere
                            If NumColors = 65536 Then
                                LabelTmp.ForeColor = If(.Testo(SelLang).ForeColor.ToArgb <> lblForeColor.BackColor.ToArgb, .Testo(SelLang).ForeColor, Color.Transparent)
                                LabelTmp.BackColor = If(.Testo(SelLang).BackColor.ToArgb <> lblForeColor.BackColor.ToArgb, .Testo(SelLang).BackColor, Color.Transparent)
                            Else
                                LabelTmp.ForeColor = If(Terminale.DisplayColori, .Testo(SelLang).ForeColor, nForeColor)
                                LabelTmp.BackColor = If(Terminale.DisplayColori, .Testo(SelLang).BackColor, nBackColor)
                            End If

                            LabelTmp.Font = .Testo(SelLang).FontText
                            LabelTmp.Location = New Point(CInt(.X * nZoom), CInt(.Y * nZoom))
                            ListaObjGrafici.Add(LabelTmp)
                        End If

                    End If
                End With
            Next

            'disegno le etichette 
            For Each obj As GraphItem In ListaObjGrafici
                obj.Draw(gP)
            Next

            ' Draws eight handles around the selected item: four corners and four edge midpoints.
            ' Each is a 4-pixel dot centred by subtracting rw/2. For example, X=10, W=40 and zoom
            ' 2 put the top-middle dot at (10+20)*2-2 = 58.
            For r = 0 To TastoTouchSelezionato.TextTouch.Count - 1
                With TastoTouchSelezionato.TextTouch(r)
                    If TextSelezionato = r Then
                        Dim rw As Integer = 4
                        C = .X
                        H = .Y
                        W = .Testo(SelLang).Width
                        Ht = .Height
                        'disegno puntini guida
                        gP.FillEllipse(BrSelText, CInt(((C * nZoom) - (rw / 2))), CInt(((H * nZoom) - (rw / 2))), rw, rw)
                        gP.DrawEllipse(PenBlue, CInt(((C * nZoom) - (rw / 2))), CInt(((H * nZoom) - (rw / 2))), rw, rw)
                        gP.FillEllipse(BrSelText, CInt((((C + (W / 2)) * nZoom) - (rw / 2))), CInt(((H * nZoom) - (rw / 2))), rw, rw)
                        gP.DrawEllipse(PenBlue, CInt((((C + (W / 2)) * nZoom) - (rw / 2))), CInt(((H * nZoom) - (rw / 2))), rw, rw)
                        gP.FillEllipse(BrSelText, CInt((((C + W) * nZoom) - (rw / 2))), CInt(((H * nZoom) - (rw / 2))), rw, rw)
                        gP.DrawEllipse(PenBlue, CInt((((C + W) * nZoom) - (rw / 2))), CInt(((H * nZoom) - (rw / 2))), rw, rw)

                        gP.FillEllipse(BrSelText, CInt(((C * nZoom) - (rw / 2))), CInt((((H + (Ht / 2)) * nZoom) - (rw / 2))), rw, rw)
                        gP.DrawEllipse(PenBlue, CInt(((C * nZoom) - (rw / 2))), CInt((((H + (Ht / 2)) * nZoom) - (rw / 2))), rw, rw)
                        gP.FillEllipse(BrSelText, CInt((((C + W) * nZoom) - (rw / 2))), CInt((((H + (Ht / 2)) * nZoom) - (rw / 2))), rw, rw)
                        gP.DrawEllipse(PenBlue, CInt((((C + W) * nZoom) - (rw / 2))), CInt((((H + (Ht / 2)) * nZoom) - (rw / 2))), rw, rw)

                        gP.FillEllipse(BrSelText, CInt(((C * nZoom) - (rw / 2))), CInt((((H + Ht) * nZoom) - (rw / 2))), rw, rw)
                        gP.DrawEllipse(PenBlue, CInt(((C * nZoom) - (rw / 2))), CInt((((H + Ht) * nZoom) - (rw / 2))), rw, rw)
                        gP.FillEllipse(BrSelText, CInt((((C + (W / 2)) * nZoom) - (rw / 2))), CInt((((H + Ht) * nZoom) - (rw / 2))), rw, rw)
                        gP.DrawEllipse(PenBlue, CInt((((C + (W / 2)) * nZoom) - (rw / 2))), CInt((((H + Ht) * nZoom) - (rw / 2))), rw, rw)
                        gP.FillEllipse(BrSelText, CInt((((C + W) * nZoom) - (rw / 2))), CInt((((H + Ht) * nZoom) - (rw / 2))), rw, rw)
                        gP.DrawEllipse(PenBlue, CInt((((C + W) * nZoom) - (rw / 2))), CInt((((H + Ht) * nZoom) - (rw / 2))), rw, rw)
                        Exit For
                    End If
                End With
            Next

            'scorro rettangoli
            AggiornaScrollBar()

        Else
            ' Combo index 0 shows PicImmagineP and any other index shows PicImmagineR.
            PicTesto.Visible = False
            VScrollBarKey.Visible = False
            HScrollBarKey.Visible = False

            PicImmagineP.Visible = If(cmbImmaginePR.SelectedIndex = 0, True, False)
            PicImmagineR.Visible = If(cmbImmaginePR.SelectedIndex = 0, False, True)
        End If

        If NumColors = 65536 Then
            lblHelp.Text = "Zoom = 100 %"
            lblHelp.Visible = True
        Else
            ' Outside 65536 mode the help label is visible only for image buttons, and its text is
            ' left unchanged.
            lblHelp.Visible = rbPulsanteImmagine.Checked
        End If

        PicTesto.Image = ImgKey

        PicTesto.Refresh()

        'libero risorse memoria
        gP.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes the selected item. It repaints first so the handles show which item the prompt
    ''' refers to, then asks for confirmation unless FlgForceDel is set. TextSelezionato must be a
    ''' valid index when this is called. It ends with no selection and a fresh repaint.
    ''' </summary>
    Sub CancellaOggettoGraph(ByVal FlgForceDel As Boolean)

        'disegno pagina
        DisegnaOggettiKey(lblBackColor.BackColor,
                          PaginaGraph(IdPag).ColoreGriglia, False)

        ' IMAGE items get a generic prompt, and text items get a prompt that quotes their text in
        ' the current language.
        If TastoTouchSelezionato.TextTouch(TextSelezionato).Modo = "IMAGE" Then
            If Not FlgForceDel AndAlso MessageBox.Show(ResourcesLang(571), ResourcesLang(23), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        Else
            If Not FlgForceDel AndAlso MessageBox.Show(ResourcesLang(631) & " [ " & TastoTouchSelezionato.TextTouch(TextSelezionato).Testo(SelLang).Testo & " ]", ResourcesLang(23), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        Dim mSel As Integer
        mSel = TextSelezionato

        'elimino la cornice
        TastoTouchSelezionato.TextTouch.RemoveAt(mSel)

        'rinumero le cornici
        Dim i As Integer

        ' Items whose IdText is above the removed index move down by one. For example, removing
        ' index 1 from IdText 0,1,2,3 leaves 0,2,3, which becomes 0,1,2.
        For i = 0 To TastoTouchSelezionato.TextTouch.Count - 1
            If TastoTouchSelezionato.TextTouch(i).IdText > mSel Then
                TastoTouchSelezionato.TextTouch(i).IdText -= 1
            End If
        Next

        TextSelezionato = -1

        'disegno la pagina di oggetti
        DisegnaOggettiKey(lblBackColor.BackColor,
                          PaginaGraph(IdPag).ColoreGriglia, False)
        lblPosition.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Creates a new bitmap the size of PicImmagineP, fills it with BackPagineG and draws the map
    ''' string at the origin, unzoomed, with -1 in place of an image index. The new bitmap replaces
    ''' the ImgKey field and is also the object returned.
    ''' </summary>
    Public Function ProceduraDisegno(ByVal Mappa As String) As Drawing.Image

        ImgKey = New Bitmap(PicImmagineP.Width, PicImmagineP.Height)

        Dim g As Graphics = Graphics.FromImage(ImgKey)


        g.SmoothingMode = Drawing2D.SmoothingMode.None
        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor

        g.Clear(My.Settings.BackPagineG)

        DisegnaImmagineDaMappa(g, Mappa, 0, 0, 1, -1)

        g.Dispose()
        Return ImgKey

    End Function

#Region "Sfondo"

    ''' <summary>
    ''' FlgOK is cleared first, so the colour is applied only when the picker sets it. In 65536 mode
    ''' Scelta65536Colori returns the choice. Otherwise ColorSelect is seeded with the current
    ''' colour before frmSceltaColore opens, and the result is read back from it.
    ''' </summary>
    Private Sub lblForeColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblForeColor.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblForeColor.BackColor)
            Else
                ColorSelect = lblForeColor.BackColor
                frmSceltaColore.ShowDialog()
            End If

            If FlgOK Then
                lblForeColor.BackColor = ColorSelect

                'disegno la pagina di oggetti
                DisegnaOggettiKey(lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the text colour. The repaint then uses the newly chosen background.
    ''' </summary>
    Private Sub lblBackColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBackColor.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblBackColor.BackColor)
            Else
                ColorSelect = lblBackColor.BackColor
                frmSceltaColore.ShowDialog()
            End If

            If FlgOK Then
                lblBackColor.BackColor = ColorSelect

                'disegno la pagina di oggetti
                DisegnaOggettiKey(lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow again. The new colour is stored only on lblBorderColor, and the repaint that
    ''' follows does not read it.
    ''' </summary>
    Private Sub lblBorderColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBorderColor.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblBorderColor.BackColor)
            Else
                ColorSelect = lblBorderColor.BackColor
                frmSceltaColore.ShowDialog()
            End If

            If FlgOK Then
                lblBorderColor.BackColor = ColorSelect

                'disegno la pagina di oggetti
                DisegnaOggettiKey(lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
            End If
        End If
    End Sub

#End Region

#Region "Immagini"

    ''' <summary>
    ''' An empty file name means the dialog was cancelled. Combo index 0 loads into PicImmagineP and
    ''' marks FlgChangeImg(0); any other index loads into PicImmagineR and marks FlgChangeImg(1).
    ''' </summary>
    Private Sub btnCaricaImmagine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaricaImmagine.Click

        Dim NomeFile As String
        'definisce il controllo di dialogo file
        NomeFile = RichiestaNomeFileBmpArchivio()
        If NomeFile = String.Empty Then Exit Sub

        Dim Mappa As String

        If Me.cmbImmaginePR.SelectedIndex = 0 Then
            FlgChangeImg(0) = True

            Using ImgFile As Image = Image.FromFile(NomeFile)
                Mappa = MessaInScalaImmagini(ImgFile)
                ' PicTmp.Image was set to the file image inside MessaInScalaImmagini. Clearing it
                ' before the Using block disposes that image keeps PicTmp from holding a disposed
                ' image.
                PicTmp.Image = Nothing
            End Using
            PicImmagineP.Image = ProceduraDisegno(Mappa)
        Else
            FlgChangeImg(1) = True

            Using ImgFile As Image = Image.FromFile(NomeFile)
                Mappa = MessaInScalaImmagini(ImgFile)
                PicTmp.Image = Nothing
            End Using

            PicImmagineR.Image = ProceduraDisegno(Mappa)

        End If


        'disegno pagina
        DisegnaOggettiKey(lblBackColor.BackColor,
                          PaginaGraph(IdPag).ColoreGriglia, False)

    End Sub

    ''' <summary>
    ''' Stretches the image to exactly PicImmagineP's size without keeping its proportions. For
    ''' example, a 200×100 source in a 100×100 box is halved horizontally only. Transparent areas
    ''' show BackPagineG, and the result is returned as the map string from ConvertiBmpPixel.
    ''' </summary>
    Public Function MessaInScalaImmagini(ByVal SelectedImg As Drawing.Image) As String

        Dim newBmp As Bitmap
        Dim g As Graphics
        Dim R As Rectangle

        Dim Mappa As String

        PicTmp.Width = PicImmagineP.Width
        PicTmp.Height = PicImmagineP.Height

        PicTmp.Image = SelectedImg

        ' Copying into a new Bitmap lets any Image type be drawn, and the copy is disposed once
        ' the map has been built.
        Dim bmp1 As Bitmap = New Bitmap(CType(PicTmp.Image, Drawing.Bitmap))

        newBmp = New Bitmap(PicImmagineP.Width, PicImmagineP.Height)

        g = Graphics.FromImage(newBmp)

        g.Clear(My.Settings.BackPagineG)

        g.SmoothingMode = Drawing2D.SmoothingMode.None
        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        R = New Rectangle(0, 0, PicImmagineP.Width, PicImmagineP.Height)
        g.DrawImage(bmp1, R, 0, 0, bmp1.Width, bmp1.Height, GraphicsUnit.Pixel)

        Mappa = ConvertiBmpPixel(newBmp)

        g.Dispose()
        bmp1.Dispose()
        newBmp.Dispose()

        Return Mappa

    End Function

    Private Sub btnCancellaImmagine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancellaImmagine.Click
        ' Only an explicit Yes continues; No and Cancel both leave the image unchanged.
        If MessageBox.Show(ResourcesLang(632), ResourcesLang(610), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        If Me.cmbImmaginePR.SelectedIndex = 0 Then
            FlgChangeImg(0) = True
            ' The cleared image is a blank bitmap in BackPagineG, and the change flag is set as it
            ' is for a loaded image.
            PicImmagineP.Image = GetBlankImage(New Size(PicImmagineP.Width, PicImmagineP.Height), My.Settings.BackPagineG)
        Else
            FlgChangeImg(1) = True
            PicImmagineR.Image = GetBlankImage(New Size(PicImmagineR.Width, PicImmagineR.Height), My.Settings.BackPagineG)
        End If

        'disegno la pagina di oggetti
        DisegnaOggettiKey(lblBackColor.BackColor,
                          PaginaGraph(IdPag).ColoreGriglia, False)

    End Sub

    ''' <summary>
    ''' Repaints so the image-mode branch swaps which picture box is visible.
    ''' </summary>
    Private Sub cmbImmaginePR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbImmaginePR.SelectedIndexChanged
        'disegno pagina
        DisegnaOggettiKey(lblBackColor.BackColor,
                          PaginaGraph(IdPag).ColoreGriglia, False)

    End Sub

    ''' <summary>
    ''' Saves the image chosen in the combo as BMP. The chosen folder is stored in the settings
    ''' before saving, so the next dialog opens there.
    ''' </summary>
    Private Sub btnEstraiImmagine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEstraiImmagine.Click
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.InitialDirectory = My.Settings.DirSalvaVarie
        saveFileDialog1.Filter = ResourcesLang(608) & " (*.bmp)|*.bmp"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = False
        saveFileDialog1.OverwritePrompt = True

        If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.DirSalvaVarie = System.IO.Path.GetDirectoryName(saveFileDialog1.FileName)
            My.Settings.Save()

            If Me.cmbImmaginePR.SelectedIndex = 0 Then
                PicImmagineP.Image.Save(saveFileDialog1.FileName, ImageFormat.Bmp)
            Else
                PicImmagineR.Image.Save(saveFileDialog1.FileName, ImageFormat.Bmp)
            End If

            MessageBox.Show(ResourcesLang(353), ResourcesLang(617), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Seleziona Pulsante o Testo"
    ''' <summary>
    ''' Handles only rbPulsanteImmagine's change. Both toolboxes are toggled from the current
    ''' Checked values of the two option buttons before repainting.
    ''' </summary>
    Private Sub CambioTipoPulsante(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPulsanteImmagine.CheckedChanged
        gbStrumentiTesto.Visible = rbPulsanteTesto.Checked
        gbStrumentiImmagine.Visible = rbPulsanteImmagine.Checked
        DisegnaOggettiKey(lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)

    End Sub

#End Region

#End Region

#Region "Forma Pulsante"

    ''' <summary>
    ''' 2, 4 and 5 select their own shape. Every other value, including 0, 1 and 3, falls back to
    ''' rbRoundKey.
    ''' </summary>
    Private Sub ScegliFormaPulsante(ByVal Forma As Integer)
        Select Case Forma
            Case 2
                rbRecta.Checked = True
            Case 4
                rbWinkey.Checked = True
            Case 5
                rbRoundRecta.Checked = True
            Case Else
                rbRoundKey.Checked = True

        End Select

    End Sub

#End Region

#Region "Click Bottoni"

    ''' <summary>
    ''' Each tool button's Tag becomes ToolKey, and only the newly checked button acts, not the one
    ''' being unchecked. Tool 0 uses the default cursor. Tool n loads Resources\Cursori\n.ico under
    ''' WorkDirectory, and a missing file throws here.
    ''' </summary>
    Private Sub CambioToolSelezionato(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTesto.CheckedChanged, rbCancella.CheckedChanged, rbCursore.CheckedChanged, rbImmagine.CheckedChanged

        Dim mCur As Cursor
        Dim rb As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Dim fi As FileStream

        rb = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonRadioButton)

        If rb.Checked Then
            ToolKey = CInt(rb.Tag)

            If ToolKey = 0 Then
                mCur = Cursors.Default
            Else
                ' The stream is closed once the Cursor has been built from it.
                fi = New FileStream(WorkDirectory & "\Resources\Cursori\" & ToolKey.ToString & ".ico", FileMode.Open)
                mCur = New Cursor(fi)
                fi.Close()
            End If

            PicTesto.Cursor = mCur


        End If
    End Sub

    ''' <summary>
    ''' A left double-click in cursor mode (ToolKey 0) opens an editor for the first item under the
    ''' pointer, then repaints. Any exception is shown in a message box instead of escaping the
    ''' handler.
    ''' </summary>
    Private Sub PicImmagini_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicTesto.MouseDoubleClick

        Dim r As Integer
        Dim nConta As Integer

        Try
            ' The clip is reset before the button check, so even a right double-click releases it.
            Cursor.Clip = New Rectangle
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            nConta = TastoTouchSelezionato.TextTouch.Count

            If ToolKey = 0 Then
                'cerco il testo selezionato
                'verifica selezione del text rectangle
                For r = 0 To nConta - 1
                    ' The bounds are strict, so a click exactly on an item's edge misses it. For
                    ' example, X=10, Width=40 and zoom 2 accept e.X from 21 to 99. Overlapping
                    ' items resolve to the lowest index.
                    If e.X > CInt(TastoTouchSelezionato.TextTouch(r).X * nZoom) And e.X < CInt((TastoTouchSelezionato.TextTouch(r).X + TastoTouchSelezionato.TextTouch(r).Testo(SelLang).Width) * nZoom) And
                        e.Y > CInt(TastoTouchSelezionato.TextTouch(r).Y * nZoom) And e.Y < CInt((TastoTouchSelezionato.TextTouch(r).Y + TastoTouchSelezionato.TextTouch(r).Height) * nZoom) Then
                        TextSelezionato = r
                        ' IMAGE items open frmSceltaDoppioClick after FlgScelta and FiltroVar are
                        ' reset. Text items set FlgTextTouch and open frmInputTesto.
                        If TastoTouchSelezionato.TextTouch(r).Modo = "IMAGE" Then
                            FlgScelta = False
                            FiltroVar = String.Empty
                            frmSceltaDoppioClick.ShowDialog()
                            mEdge = Variabili_Costanti.EDGEENUM.None
                        Else
                            FlgTextTouch = True
                            frmInputTesto.ShowDialog()
                        End If

                        DisegnaOggettiKey(lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
                        Exit For
                    End If
                Next

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
