Option Compare Text

Public Class frmInsertImage
    'Nuova Classe Per il ridimensionamento dell'immagine
    '17/02/2013
    'INGRANDIMENTO IMMAGINI
    Dim Ini_Larghezza As Integer                'Larghezza Immagine su Tavola Editor
    Dim Ini_Altezza As Integer                  'Altezza Immagine su Tavola Editor
    Dim Ratio As Double                         'La Proporzione dell'immagine
    Dim FlgAltezzaMaggiore As Boolean           'True se Altezza Maggiore di Larghezza
    Dim MaxLar As Integer                       'Larghezza Massima che l'immagine può essere resa
    Dim MaxAlt As Integer                       'Altezza Massima che l'immagine può essere resa
    Dim Save_Pos_X As Integer
    Dim Save_Pos_Y As Integer

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' FlgOK tells the caller whether to take the new size and image.
        FlgOK = False
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Restituisce Larghezza e Altezza Immagine con Scala Originale 
        'Se è stata impostata una scala diversa la richiama
        FlgOK = True
        LarghezzaImmagine = Ini_Larghezza
        AltezzaImmagine = Ini_Altezza
        ImageLibKer = picImmagine.Image
        ' picImmagine only stretches the display, so ImageLibKer keeps the file's pixel size.
        ' Scaling runs only when the chosen size differs from it.
        If LarghezzaImmagine <> ImageLibKer.Width OrElse _
                           AltezzaImmagine <> ImageLibKer.Height Then
            'Richiama la Routine per salvare l'immagine ingrandita
            MessaInScalaImmagini(ImageLibKer.Width, ImageLibKer.Height, picImmagine.Image)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Redraws SelectImg stretched to the combo sizes and leaves the result in ImageLibKer. DimX
    ''' and DimY only size PicTmp; the drawing uses the image's own size.
    ''' </summary>
    Private Sub MessaInScalaImmagini(ByVal DimX As Integer, ByVal DimY As Integer, Optional ByVal SelectImg As Image = Nothing)
        'Setta a Buon Rapporto l'immagine preopera per le modifiche
        'ByVal DimX = Larghezza dell'immagine originale
        'ByVal DimY = Altezza dell'immagine originale
        Dim Img As Bitmap, newBMP As Bitmap
        Dim RecScal As Rectangle

        Dim Cls_Larg As Integer = cmbLarghezza.Text        'Larghezza Cella
        Dim cls_Alt As Integer = cmbAltezza.Text           'Altezza Cella 

        'Setta la Dimensione Temporanea Immagine da Variare
        PicTmp.Width = DimX         'Larghezza Immagine Originale
        PicTmp.Height = DimY        'Altezza Immagine Originale

        'Setta l'Immagine Originale
        PicTmp.Image = SelectImg

        'Setta l'Imaggine da Variare
        Img = New Bitmap(PicTmp.Image)
        'Setta l'Immagine con la nuova dimensione
        newBMP = New Bitmap(Cls_Larg, cls_Alt)

        Dim g As Graphics = Graphics.FromImage(newBMP)
        'Prepara Immagine Modificata
        g.Clear(My.Settings.BackPagineG)
        g.SmoothingMode = Drawing2D.SmoothingMode.None
        ' Nearest neighbour copies whole pixels, so enlarged images keep hard edges and gain no
        ' blended colours.
        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        RecScal = New Rectangle(0, 0, Cls_Larg, cls_Alt)
        g.DrawImage(Img, RecScal, 0, 0, Img.Width, Img.Height, GraphicsUnit.Pixel)
        g.Dispose()
        Img.Dispose()

        ImageLibKer = newBMP

    End Sub

    Private Sub frmImpostaEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        FlgOnLoad = True
        Me.Text = ResourcesLang(1199)                           'Dimensioni Immagine
        lblTitolo.Text = ResourcesLang(1199)                    'Dimensioni Immagine
        lblLarghezza.Text = ResourcesLang(559)                  'Larghezza 
        lblAltezza.Text = ResourcesLang(560)                    'Altezza 
        lblAltezza.Text = ResourcesLang(560)                    'Altezza 
        chkMantieniProporzioni.Text = ResourcesLang(1252)       'Mantieni Proporzione Immagine
        GroupBoxAnteprima.Text = ResourcesLang(449)             'Anteprima 
        chkMantieniProporzioni.Checked = True                   'Mantieni la Proporzione di Default
        btnAnnulla.Text = ResourcesLang(10)                     'Annulla

        Ini_Larghezza = LarghezzaImmagine
        Ini_Altezza = AltezzaImmagine

        'Salva Inizio Posizione Originale sulla Tavola
        Save_Pos_X = Img_Dim_X
        Save_Pos_Y = Img_Dim_Y

        'Prende la Proporzione Maggiore e la Proporzione tra le 2
        If Ini_Altezza > Ini_Larghezza Then
            FlgAltezzaMaggiore = True
            ' This divides by the shorter side, so a zero side makes Ratio infinite or NaN.
            Ratio = Ini_Altezza / Ini_Larghezza
        Else
            FlgAltezzaMaggiore = False
            Ratio = Ini_Larghezza / Ini_Altezza
        End If


        'Immagine Originale
        Ini_Larghezza = LarghezzaImmagine
        Ini_Altezza = AltezzaImmagine
        picImmagine.Width = Ini_Larghezza
        picImmagine.Height = Ini_Altezza
        picImmagine.Image = Image.FromFile(File_LibKer)
        'Sei la Posizione dell'Immagine Originale è su Tavola Visibile (da tavola)
        rbPosIniziale.Text = ResourcesLang(940) & " = X : " & Save_Pos_X.ToString & " - Y : " & Save_Pos_Y.ToString
        'Sei la Posizione dell'Immagine Originale è su Zero
        rbPosZero.Text = ResourcesLang(1200) & " = X : " & "0" & " - Y : " & "0"

        ' While frmEditObj is shown, the position choice is hidden and the current position is
        ' kept.
        rbPosIniziale.Visible = Not frmEditObj.Visible
        rbPosZero.Visible = Not frmEditObj.Visible
        rbPosIniziale.Checked = True

        FlgOnLoad = False
        CaricaComboDimensioni()
    End Sub

    Sub CaricaComboDimensioni()
        ' Setting the combo Text below raises SelectedIndexChanged. The flag stops those handlers
        ' from recalculating in the middle of the rebuild.
        FlgOnLoad = True
        ' On a JPG-enabled ARM,SERIES_700 terminal, widths are listed from 16 in steps of 16.
        ' Elsewhere they start at Terminale.Griglia_X in steps of 1.
        Dim Griglia_X As Integer = If((FlgEnableJPG AndAlso Terminale.Microprocessore.Contains("ARM,SERIES_700")), 16, 1)
        Dim Griglia_Y As Integer = 1
        cmbLarghezza.Items.Clear()
        cmbAltezza.Items.Clear()

        ' This is the free space from the current position to the board limit. When it is below
        ' the first step, that list stays empty.
        MaxLar = Max_Dim_X - Img_Dim_X
        MaxAlt = Max_Dim_Y - Img_Dim_Y

        ' Shrinks the free box to the image's shape. Ratio is long side over short side, so it is
        ' never below 1. Example: a 100x200 image has Ratio 2; with 300x400 free, 300*2 = 600
        ' exceeds 400, so the width becomes 400/2 = 200 and the limit is 200x400.
        If chkMantieniProporzioni.Checked Then
            'Mantiene le Proporzioni
            If MaxLar < MaxAlt Then
                'La larghezza Massima è Minore sotto la proporzione della loro larghezza
                If FlgAltezzaMaggiore Then
                    'Se l'altezza è maggiore di larghezza 
                    If CInt(MaxLar * Ratio) > MaxAlt Then
                        'torno indeietro e calcolo a ratio la larghezza 
                        MaxLar = MaxAlt / Ratio
                    Else
                        'altrimenti ricalcolo l'altezza 
                        MaxAlt = MaxLar * Ratio
                    End If
                Else
                    ' For a wider image limited by width, MaxLar/Ratio is at most MaxLar, which is
                    ' below MaxAlt, so the height always fits.
                    MaxAlt = MaxLar / Ratio
                End If
            Else
                'La larghezza Massima è Maggiore Ricalcola tutto Cambiando Larghezza
                If FlgAltezzaMaggiore Then
                    ' For a taller image with MaxAlt not above MaxLar, MaxAlt/Ratio is at most
                    ' MaxAlt, so the width always fits.
                    MaxLar = MaxAlt / Ratio
                Else
                    'Se la larghezza è maggiore dell'altezza 
                    If CInt(MaxAlt * Ratio) > MaxLar Then
                        'torno indeietro e calcolo a ratio l'altezza
                        MaxAlt = MaxLar / Ratio
                    Else
                        'altrimenti ricalcolo la larghezza 
                        MaxLar = MaxAlt * Ratio
                    End If
                End If
            End If

        End If

        Dim Cls_Lar As Integer = If((FlgEnableJPG AndAlso Terminale.Microprocessore.Contains("ARM,SERIES_700")), 16, Terminale.Griglia_X)
        For Counter As Integer = Cls_Lar To MaxLar Step Griglia_X
            'assegna valori base ComboLevariCel
            cmbLarghezza.Items.Add(Counter)
        Next
        For Counter As Integer = Terminale.Griglia_Y To MaxAlt Step Griglia_Y
            'Assegna valori base ComboAlvariCe
            cmbAltezza.Items.Add(Counter)
        Next
        lblMaxLar.Text = "MAX " & ResourcesLang(559) & " = " & MaxLar.ToString
        lblMaxAlt.Text = "MAX " & ResourcesLang(560) & " = " & MaxAlt.ToString

        If Ini_Larghezza > MaxLar Then
            Ini_Larghezza = MaxLar
            ' On the same terminal, the clamped width is rounded down to a multiple of 16 and
            ' never goes below 16. Example: a maximum of 250 gives 240.
            If FlgEnableJPG AndAlso Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
                Ini_Larghezza = (Ini_Larghezza \ 16) * 16
                If Ini_Larghezza = 0 Then Ini_Larghezza = 16
            End If
            If chkMantieniProporzioni.Checked Then
                CalcolaProporzione(False)
            End If
        End If
        ' This runs after the width clamp, because deriving the height from the width can push it
        ' past MaxAlt. The width is then derived back from the clamped height.
        If Ini_Altezza > MaxAlt Then
            Ini_Altezza = MaxAlt
            If chkMantieniProporzioni.Checked Then
                CalcolaProporzione(True)
            End If
        End If
        cmbLarghezza.Text = Ini_Larghezza.ToString
        cmbAltezza.Text = Ini_Altezza.ToString
        FlgOnLoad = False
        AggiornaDimensioneImmagine()
    End Sub

    Private Sub cmbAltezza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAltezza.SelectedIndexChanged
        If FlgOnLoad Then Exit Sub
        ' Setting the other combo's Text raises its handler. The flag keeps the two handlers from
        ' calling each other.
        FlgOnLoad = True
        Ini_Altezza = cmbAltezza.Text
        If chkMantieniProporzioni.Checked Then
            CalcolaProporzione(True)
            cmbLarghezza.Text = Ini_Larghezza.ToString
        End If
        AggiornaDimensioneImmagine()
        FlgOnLoad = False
    End Sub

    Private Sub cmbLarghezza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLarghezza.SelectedIndexChanged
        If FlgOnLoad Then Exit Sub
        FlgOnLoad = True
        Ini_Larghezza = cmbLarghezza.Text
        If chkMantieniProporzioni.Checked Then
            CalcolaProporzione(False)
            cmbAltezza.Text = Ini_Altezza.ToString
        End If
        AggiornaDimensioneImmagine()
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' True recomputes the width from the height, False recomputes the height from the width.
    ''' Example: with Ratio 2 on a taller image, a height of 150 gives a width of 75. Math.Round
    ''' rounds halves to the even number.
    ''' </summary>
    Private Sub CalcolaProporzione(ByVal FlgLarghezza As Boolean)
        'Calcola la nuova Proporzione Immagine 
        If FlgLarghezza Then
            If FlgAltezzaMaggiore Then
                Ini_Larghezza = Math.Round(Ini_Altezza / Ratio)
            Else
                Ini_Larghezza = Math.Round(Ini_Altezza * Ratio)
            End If
        Else
            If FlgAltezzaMaggiore Then
                Ini_Altezza = Math.Round(Ini_Larghezza * Ratio)
            Else
                Ini_Altezza = Math.Round(Ini_Larghezza / Ratio)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The preview is left as it is while either combo has no value.
    ''' </summary>
    Private Sub AggiornaDimensioneImmagine()
        If cmbAltezza.Text = String.Empty OrElse _
            cmbLarghezza.Text = String.Empty Then
            Exit Sub
        End If
        Ini_Larghezza = cmbLarghezza.Text
        Ini_Altezza = cmbAltezza.Text
        picImmagine.Width = Ini_Larghezza
        picImmagine.Height = Ini_Altezza

        ' The preview defaults to 320x256, and a larger image grows the group and the form with
        ' it. Example: a width of 400 gives a group of 415 and a form of 666.
        If picImmagine.Width > 320 Then
            GroupBoxAnteprima.Width = picImmagine.Width + 15    'Aggiunge bordi
            Me.Width = picImmagine.Width + 266
        Else
            GroupBoxAnteprima.Width = 335
            Me.Width = 586
        End If
        If picImmagine.Height > 256 Then
            GroupBoxAnteprima.Height = picImmagine.Height + 35  'Aggiunge bordi
            Me.Height = picImmagine.Height + 133
            btnOK.Top = picImmagine.Bottom + 45               'Posizione Sotto
            btnAnnulla.Top = picImmagine.Bottom + 45          'Posizione Sotto
        Else
            GroupBoxAnteprima.Height = 291
            Me.Height = 387
            btnOK.Top = 305
            btnAnnulla.Top = 305
        End If
        Me.CenterToScreen()
    End Sub

    Private Sub chkMantieniProporzioni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMantieniProporzioni.CheckedChanged
        ' Both values stay 0 until Load copies the size, so events raised before then do nothing.
        If Ini_Larghezza = 0 OrElse _
            Ini_Altezza = 0 Then Exit Sub
        CaricaComboDimensioni()
    End Sub

    Private Sub rbPosIniziale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPosIniziale.CheckedChanged
        If Ini_Larghezza = 0 OrElse _
            Ini_Altezza = 0 Then Exit Sub
        ' Changes the shared Img_Dim_X/Y, so the free space and the lists are rebuilt from the
        ' chosen origin. Save_Pos keeps the original so it can be restored.
        If rbPosIniziale.Checked Then
            'Posizione Originale
            Img_Dim_X = Save_Pos_X
            Img_Dim_Y = Save_Pos_Y
        Else
            Img_Dim_X = 0
            Img_Dim_Y = 0
        End If
        CaricaComboDimensioni()
    End Sub

End Class

'''''''''''''''INGRANDIMENTO IMMAGINI'''''''''''''''
