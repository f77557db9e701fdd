Option Compare Text

''' <summary>
''' Dialog shown on double-click. FlgScelta picks which pair of actions is offered: changing or
''' editing the variable, or extracting and loading an image.
''' </summary>
Public Class frmSceltaDoppioClick

#Region "Dichiarazioni Iniziali"

    Private Sub frmSceltaDoppioClick_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Setto l' icona del form con quella del programma
        Me.Icon = SceltaIconaForm()

        ' The two pairs of buttons sit at the same positions, so only one pair may be visible at a
        ' time.
        btnSceltaVar.Visible = FlgScelta
        btnModificaVariabile.Visible = FlgScelta

        btnEstraiImmagine.Visible = Not FlgScelta
        btnCaricaImmagine.Visible = Not FlgScelta

        'Chiamo Funzione che aggiorna le Etichette del Form
        'in caso di cambio lingua
        AggiornaTestiSceltaDoppioClick()
    End Sub

    Private Sub AggiornaTestiSceltaDoppioClick()

        ' The designer captions are replaced by language strings. The key letters are appended
        ' unchanged so they always match the cases in the KeyDown handler.
        Me.Text = ResourcesLang(1022) & " :"
        btnAnnulla.Text = ResourcesLang(10)

        btnModificaVariabile.Text = ResourcesLang(1023) & " [V]"
        btnSceltaVar.Text = ResourcesLang(1024) & " [S]"
        btnEstraiImmagine.Text = ResourcesLang(617) & " " & ResourcesLang(129) & " [E]"
        btnCaricaImmagine.Text = ResourcesLang(609) & " [C]"
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        'Chiudo il form
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form, so these keys reach it even while a button has the focus.
    ''' </summary>
    Private Sub frmSceltaDoppioClick_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Carattere del tasto premuto
        Select Case e.KeyCode
            Case Windows.Forms.Keys.S
                ' Richiamo il tasto
                If btnSceltaVar.Visible Then btnSceltaVar_Click(sender, e)
            Case Windows.Forms.Keys.V
                ' Richiamo il tasto
                If btnModificaVariabile.Visible Then btnModificaVariabile_Click(sender, e)
            Case Windows.Forms.Keys.E
                ' Richiamo il tasto
                If btnEstraiImmagine.Visible Then btnEstraiImmagine_Click(sender, e)
            Case Windows.Forms.Keys.C
                ' Richiamo il tasto
                If btnCaricaImmagine.Visible Then btnCaricaImmagine_Click(sender, e)
            Case Windows.Forms.Keys.Escape
                ' Chiudo il form
                Me.Close()
        End Select
    End Sub


#End Region

#Region "Eventi Form"

    ''' <summary>
    ''' Finally closes this form whether or not the variable form or the list refresh threw.
    ''' </summary>
    Private Sub btnModificaVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificaVariabile.Click
        'Chiamo Form per modificare Variabili se è Attivo
        Try
            'Mostro la Finestra Modifica Variabile
            frmVariabile.ShowDialog()

            'Aggiorno Elenco Variabili se sono state cancellate varie
            'variabili e se ce ne sono di disponibili alla scelta
            MDIMain.AggiornaElencoVariabili()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'ALLA fine chiudo il Form
            Me.Close()
        End Try
    End Sub

    Private Sub btnSceltaVar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSceltaVar.Click
        'Chiamo la Form se è Attiva la Modalità di Visualizzazione Variabile
        'e sono necessarie delle Variabili selezionate
        frmSceltaVariabile.ShowDialog()

        'Alla fine chiudo il Form
        Me.Close()
    End Sub

    Private Sub btnEstraiImmagine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEstraiImmagine.Click
        ' Chiama la finestra di richiesta nome e directory ove salvare il file Bmp
        Dim FileDialog As New SaveFileDialog

        ' The last folder used is stored in settings. It is saved at once, so it is kept even if
        ' drawing or saving the file fails later.
        FileDialog.InitialDirectory = My.Settings.DirSalvaVarie
        FileDialog.Filter = ResourcesLang(608) & " (*.bmp)|*.bmp"
        FileDialog.FilterIndex = 1
        FileDialog.RestoreDirectory = False
        FileDialog.OverwritePrompt = True

        ' Apertura finestra e attesa scelta
        If FileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Aggiorno Nuovo percorso Directory
            My.Settings.DirSalvaVarie = System.IO.Path.GetDirectoryName(FileDialog.FileName)
            My.Settings.Save()

            Dim ElementSel As StrutturaTestoKeyTouch
            Dim ObjSel As StrutturaOggetto

            ' An open touch key form means the selected text of the touch key is exported rather
            ' than a page object.
            If frmMacroPulsante.Visible = True Then
                'Creo alias della struttura
                ElementSel = TastoTouchSelezionato.TextTouch(TextSelezionato)

                ' Dimensiono Picture Box delle Dimensioni dell'Immagine
                PicImmagini.Width = ElementSel.Testo(0).Width
                ' Width comes from the first language entry only. The image id is kept as text in
                ' DimCarattere and turned back into a number below.
                PicImmagini.Height = ElementSel.Height

                PicImmagini.BackgroundImage = ProceduraDisegno(CInt(ElementSel.DimCarattere), PicImmagini.Width, PicImmagini.Height)

            Else

                ' SelectView 0 reads from the graphic page, any other value from the alarm page.
                ' Only the first selected object is used.
                If SelectView = 0 Then
                    'Prendo Riferimento Primo Oggetto Selezionato
                    ObjSel = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))

                Else
                    'Prendo Riferimento Primo Oggetto Selezionato
                    ObjSel = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))

                End If

                ' Dimensiono Picture Box delle Dimensioni dell'Immagine
                PicImmagini.Width = ObjSel.Width
                ' IdVar of an image object holds the image id written by the load action.
                PicImmagini.Height = ObjSel.Height

                ' Riassegno un BackgroundImage alla Picture Box
                PicImmagini.BackgroundImage = ProceduraDisegno(ObjSel.IdVar, PicImmagini.Width, PicImmagini.Height)

            End If

            ' Salvataggio immagine come BMP
            PicImmagini.BackgroundImage.Save(FileDialog.FileName, System.Drawing.Imaging.ImageFormat.Bmp)

            ' Visualizzazione messaggio di avvenuto salvataggio con successo
            MessageBox.Show(ResourcesLang(353), ResourcesLang(617), _
                MessageBoxButtons.OK, MessageBoxIcon.Information)


        End If

        'Alla fine chiudo il Form
        Me.Close()
    End Sub

    'Procedura di Disegno che Crea un Bitmap per Estrarre Immagine da Pulsante
    Public Function ProceduraDisegno(ByVal IdMappa As Integer, ByVal W As Integer, ByVal H As Integer) As Image
        Dim GraphicImage As Image
        Dim object1 As Graphics

        ' A width or height of zero makes the Bitmap constructor throw.
        GraphicImage = New Bitmap(W, H)

        'Disegno le immagini
        object1 = Graphics.FromImage(GraphicImage)
        ' No smoothing and nearest neighbour keep pixel edges exactly as drawn.
        object1.SmoothingMode = Drawing2D.SmoothingMode.None
        object1.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor

        'Pulisco Object.Graphics con Colore Sfondo Normale Pagina
        object1.Clear(My.Settings.BackPagineG)

        ' Richiamo Procedura di Disegno Immagine Vettoriale
        DisegnaImmagineDaMappa(object1, ImgGrafica(IdMappa), 0, 0, 1, IdMappa)

        'Rilascio object1.Graphics
        object1.Dispose()

        ' The Graphics is released, but the bitmap goes to the caller, who owns it.
        Return GraphicImage
    End Function

    Private Sub btnCaricaImmagine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCaricaImmagine.Click
        'Creo dichiarazioni tutte le Variabili
        Dim FileImmagine, bits As String
        Dim IdFile, PosXTouchSel, PosYTouchSel, i As Integer
        Dim ElementSel As StrutturaTestoKeyTouch
        Dim objSel As StrutturaOggetto
        Dim PosXSel As Integer
        Dim PosYSel As Integer

        ' Richiamo Funzione che da la possibilità di scegliere un file
        ' Bmp contenuto all'interno di una cartella sul disco
        ' (Deve contenere il percorso Completo + Nome File)
        FileImmagine = RichiestaNomeFileBmpArchivio()

        'Se FileImmagine è Vuoto ("") allora è stato premuto Annulla
        'e quindi esco dalla Procedura
        If FileImmagine = String.Empty Then
            'Chiudo Form
            Me.Close()
            ' An empty name means the file dialog was cancelled.
            Exit Sub
        End If

        'Se Pulsante Touch è Selezionato adopero
        'una particolare procedura per Inserire Immagine
        If frmMacroPulsante.Visible = True Then
            'Creo alias della struttura
            ElementSel = TastoTouchSelezionato.TextTouch(TextSelezionato)

            'Ottengo Primo Punto di Memorizzazione
            PosXTouchSel = ElementSel.X
            PosYTouchSel = ElementSel.Y

            ' Trasformo L'immagine e la scalo negli Altri Linguaggi della
            ' Dimensione della lingua Principale
            If frmMacroPulsante.ControllaSpazioNecessarioImmaginePulsante(FileImmagine, PosXTouchSel, PosYTouchSel, False) = False Then

                ' Aggiorno la Form del Pulsante
                frmMacroPulsante.DisegnaOggettiKey(frmMacroPulsante.lblBackColor.BackColor, _
                  PaginaGraph(IdPag).ColoreGriglia, False)

                ' After a failed check the key form is redrawn and the procedure returns without
                ' changing the element.
                Exit Sub
            End If

            ' Stabilisco poszione immagine giallo
            ElementSel.X = Img_Dim_X
            ' Img_Dim_X and Img_Dim_Y are read only after the space check has returned True.
            ElementSel.Y = Img_Dim_Y

            ' Stabilisco della Dimensione Immagine del Primo Linguaggio
            ' Nelle altre Lingue per Creare un buon Allineamento
            For i = 0 To Lingue.Count - 1 Step 1
                ' Every language gets the size of the first language's image, so Testo must hold
                ' at least Lingue.Count entries.
                ElementSel.Testo(i).Width = ImageLibKer.Width()
            Next i

            ' Stabilisco della Dimensione Immagine del Primo Linguaggio
            ' Nella variabile che verrà memorizzata il file
            ElementSel.Height = ImageLibKer.Height

            ImageBmp = ImageLibKer

            ' Visualizza finestra di avviso
            frmWait.Show()
            frmWait.lblMessaggio.Text = ResourcesLang(627)
            ' Refresh paints the wait message now, because the conversion below runs on this
            ' thread and blocks painting until it ends.
            frmWait.Refresh()

            'Procedura di Calcolo per Convertire i Pxl in &H ( lunghi 10 hexa)
            bits = ConvertiBmpPixel(ImageBmp)
            IdFile = TrovaIdImmagine(bits)

            ' The id is stored as text, and the extract action reads it back with CInt.
            ElementSel.DimCarattere = CStr(IdFile)

        Else

            If SelectView = 0 Then
                'Prendo Riferimento Primo Oggetto Selezionato
                objSel = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
            Else
                'Prendo Riferimento Primo Oggetto Selezionato
                objSel = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))

            End If

            'Ottengo Primo Punto di Memorizzazione
            PosXSel = objSel.X
            ' Position is taken from the first selected object only.
            PosYSel = objSel.Y

            ' Trasformo L'immagine e la scalo negli Altri Linguaggi della
            ' Dimensione della lingua Principale
            If ControllaSpazioNecessarioImmagine(FileImmagine, PosXSel, PosYSel, False) = False Then
                ' Aggiorno la Form del MDI Principale ove presente l'immagine
                MDIMain.AggiornaElencoOggettiGrafici()
                Exit Sub
            End If

            ' Stabilisco poszione immagine giallo
            objSel.IdVar = -1
            objSel.X = Img_Dim_X
            objSel.Y = Img_Dim_Y

            ' Stabilisco della Dimensione Immagine del Primo Linguaggio
            ' Nella Dimensione Immagine Oggetto
            objSel.Width = ImageLibKer.Width()
            objSel.Height = ImageLibKer.Height

            ImageBmp = ImageLibKer

            ' Visualizza finestra di avviso
            frmWait.Show()
            frmWait.lblMessaggio.Text = ResourcesLang(627)
            frmWait.Refresh()

            'Procedura di Calcolo per Convertire i Pxl in &H ( lunghi 10 hexa)
            bits = ConvertiBmpPixel(ImageBmp)
            IdFile = TrovaIdImmagine(bits)

            ' Aggiorno Id Immagine Oggetto
            objSel.IdVar = IdFile

        End If

        'Chiudo Form Attesa
        frmWait.Close()

        'Alla fine chiudo il Form
        Me.Close()
    End Sub

#End Region

End Class
