' Lets the user pick the pair of bitmaps for a button, either a numbered shape from the library
' folder under WorkDirectory or two custom files, and shows both in preview boxes. Load fills the
' list, then either shows the images frmMacroPulsante already holds or loads the library pair for
' ShapeSelezionata. After that, list selection and the load buttons call CaricaImmagine to swap
' the previews. The chosen paths go into the shared ShapeBmp_P and ShapeBmp_R, and the list index
' goes into ShapeSelezionata, with -1 meaning custom. FlgOK tells the caller whether OK or Annulla
' closed the form, and FlgOnLoad is held True during Load so the list handler ignores the initial
' selection.
Option Compare Text
Public Class frmLibreriaShape

    ''****************************************************************************************************
    ''' <summary>
    ''' ''' COMANDO ANNULLA
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        ' Clearing both paths as well as FlgOK means a caller that reads the paths after a cancel
        ' finds no image chosen, even if the user loaded or selected one before cancelling.
        ShapeBmp_P = String.Empty
        ShapeBmp_R = String.Empty

        FlgOK = False
        Me.Close()
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' ''' COMANDO OK
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The paths stay as last set by AggiornaAnteprime or the load buttons; if nothing was
        ' picked since AggiornaTesti cleared them at load, both remain empty.
        FlgOK = True
        Me.Close()
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' Cambio selezione immagini
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub rbImgEsistenti_CheckedChanged(sender As Object, e As EventArgs) Handles rbImgEsistenti.CheckedChanged
        ' Visibility follows the radio state: the list for library images, the load buttons for
        ' custom ones.
        ListBoxShape.Visible = rbImgEsistenti.Checked
        btnCaricaImmagineP.Visible = rbImgPersonalizzate.Checked
        btnCaricaImmagineR.Visible = rbImgPersonalizzate.Checked
        ' Custom mode is recorded as -1 in ShapeSelezionata, the same value Load tests to decide
        ' which mode to open in. Switching back to the library reuses the current list index but
        ' does not reload the previews.
        If rbImgPersonalizzate.Checked Then
            ShapeSelezionata = -1
        ElseIf ListBoxShape.SelectedIndex >= 0 Then
            ShapeSelezionata = ListBoxShape.SelectedIndex
        End If
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' Carica PULSANTE OFF
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub btnCaricaImmagineP_Click(sender As Object, e As EventArgs) Handles btnCaricaImmagineP.Click
        ' An empty name means no file was chosen, so nothing changes.
        Dim nomeFile As String = RichiestaNomeFileBmpArchivio()
        If nomeFile = String.Empty Then Exit Sub

        ShapeBmp_P = nomeFile
        ' The file picked for P is shown in PicAnteprima_ON; CaricaImmagine copies it so the file
        ' is not kept open and disposes the old preview unless it belongs to frmMacroPulsante.
        PicAnteprima_ON.Image = CaricaImmagine(ShapeBmp_P, PicAnteprima_ON.Image)
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' Carica PULSANTE ON
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub btnCaricaImmagineR_Click(sender As Object, e As EventArgs) Handles btnCaricaImmagineR.Click
        Dim nomeFile As String = RichiestaNomeFileBmpArchivio()
        If nomeFile = String.Empty Then Exit Sub

        ShapeBmp_R = nomeFile
        ' Mirror of the P handler: the R file is stored in ShapeBmp_R and shown in
        ' PicAnteprima_OFF.
        PicAnteprima_OFF.Image = CaricaImmagine(ShapeBmp_R, PicAnteprima_OFF.Image)
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' Estrai PULSANTE OFF
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub btnEstraiImmagineP_Click(sender As Object, e As EventArgs) Handles btnEstraiImmagineP.Click
        Dim objStreamWriterDS As New System.Windows.Forms.SaveFileDialog
        With objStreamWriterDS
            ' The last folder used for saving is offered first and, after a confirmed save,
            ' replaced by the folder of the chosen file and persisted at once.
            .InitialDirectory = My.Settings.DirSalvaVarie
            .Filter = ResourcesLang(608) & " (*.bmp)|*.bmp" 'File
            .FilterIndex = 1
            .RestoreDirectory = False
            .OverwritePrompt = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                My.Settings.DirSalvaVarie = System.IO.Path.GetDirectoryName(.FileName)
                My.Settings.Save()

                ' Writes whatever the ON preview currently shows, whether a library copy, a custom
                ' file or frmMacroPulsante's image, as a BMP; OverwritePrompt has already asked
                ' before replacing an existing file.
                PicAnteprima_ON.Image.Save(.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                MessageBox.Show(ResourcesLang(353), ResourcesLang(617), MessageBoxButtons.OK, MessageBoxIcon.Information)    'Immagine salvata con successo!!!"   'Estrai Immagine (PULSANTE PREMUTO)
            End If
        End With
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' ''' Estrai PULSANTE ON
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub btnEstraiImmagineR_Click(sender As Object, e As EventArgs) Handles btnEstraiImmagineR.Click
        Dim objStreamWriterDS2 As New System.Windows.Forms.SaveFileDialog
        With objStreamWriterDS2
            .InitialDirectory = My.Settings.DirSalvaVarie
            .Filter = ResourcesLang(608) & " (*.bmp)|*.bmp" 'File
            .FilterIndex = 1
            .RestoreDirectory = False
            .OverwritePrompt = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                My.Settings.DirSalvaVarie = System.IO.Path.GetDirectoryName(.FileName)
                My.Settings.Save()

                ' Same as the P export, but saves the OFF preview.
                PicAnteprima_OFF.Image.Save(.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                MessageBox.Show(ResourcesLang(353), ResourcesLang(617), MessageBoxButtons.OK, MessageBoxIcon.Information)    'Immagine salvata con successo!!!"   'Estrai Immagine (PULSANTE RILASCIATO)
            End If
        End With
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' ''' Premuto tasto funzione
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub frmLibreriaShape_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F1 and F3 load images only in custom mode, matching when those buttons are visible;
            ' F2 and F4 export in either mode.
            Case Keys.F1 : If Me.rbImgPersonalizzate.Checked Then btnCaricaImmagineP_Click(sender, e)
            Case Keys.F2 : btnEstraiImmagineP_Click(sender, e)
            Case Keys.F3 : If Me.rbImgPersonalizzate.Checked Then btnCaricaImmagineR_Click(sender, e)
            Case Keys.F4 : btnEstraiImmagineR_Click(sender, e)
        End Select
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' Form Load
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub frmLibreriaShape_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim fileEs As Boolean = False
        Dim percorso As String = String.Empty
        Dim Num As Integer = 1

        'Imposto Icona Form
        Me.Icon = SceltaIconaForm()
        'Aggiorno Testi
        AggiornaTesti()
        'Primo Ingresso, variabile inizializzazione componenti
        FlgOnLoad = True
        'Resetto la listbox
        ListBoxShape.Items.Clear()
        'Carico le immagini sulla ListBoxShape
        Do
            ' Probes 001_on.bmp, 002_on.bmp and so on, adding one list entry per file and stopping
            ' at the first missing number, so a gap hides every later file: with 001 and 002
            ' present and 003 absent, the list holds two entries. Only the _on file is checked
            ' here, not the matching _off file that AggiornaAnteprime also loads.
            percorso = WorkDirectory & "\Resources\LibreriaShape\" & Num.ToString.PadLeft(3, "0"c) & "_on.bmp"
            fileEs = IO.File.Exists(percorso)
            If fileEs Then
                ListBoxShape.Items.Add(ResourcesLang(599) & " n." & Num.ToString.PadLeft(3, "0"c)) 'Immagine
                Num = Num + 1
            End If
        Loop While fileEs
        'Carico l'anteprima della PRIMA immagine
        If ShapeSelezionata < 0 Then
            ' With no library shape chosen, the form opens in custom mode and shows the images
            ' frmMacroPulsante already holds; they are assigned, not copied, which is why
            ' CaricaImmagine never disposes them.
            rbImgPersonalizzate.Checked = True
            ' FlgOnLoad is still True, so this selection does not run AggiornaAnteprime or
            ' overwrite ShapeSelezionata.
            ListBoxShape.SelectedIndex = 0
            'Creo immagine interna alla Couche SHAPE
            Me.PicAnteprima_OFF.Image = frmMacroPulsante.PicImmagineR.Image
            Me.PicAnteprima_ON.Image = frmMacroPulsante.PicImmagineP.Image
        Else
            rbImgEsistenti.Checked = True
            ' ShapeSelezionata is used directly as the list index, so it has to be below the
            ' number of library files found above.
            ListBoxShape.SelectedIndex = ShapeSelezionata
            'Carico le anteprime dall'archivio di risorse
            AggiornaAnteprime()
        End If
        'Primo INSERIMENTO
        FlgOnLoad = False
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' ''' Aggiornamento Testi
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub AggiornaTesti()
        Me.Text = ResourcesLang(1210)                                                       ' Libreria Shapes 
        Me.lblShape.Text = ResourcesLang(1194)                                              ' Scegli la Forma del Pulsante 
        Me.lblAnteprima_ON.Text = ResourcesLang(129) & " " & ResourcesLang(296)             ' Pulsante Premuto 
        Me.lblAnteprima_OFF.Text = ResourcesLang(129) & " " & ResourcesLang(297)            ' Pulsante Rilasciato 
        Me.btnAnnulla.Text = ResourcesLang(10)                                              ' Annulla 
        Me.rbImgEsistenti.Text = ResourcesLang(1237)                                        ' Immagini Esistenti
        Me.rbImgPersonalizzate.Text = ResourcesLang(1238)                                   ' Immagini Personalizzate 
        Me.btnCaricaImmagineP.Text = ResourcesLang(609) & " [F_1]"                          ' Carica Immagine 
        Me.btnEstraiImmagineP.Text = ResourcesLang(617) & " " & ResourcesLang(129) & " [F_2]"   ' Estrai Immagine Pulsante
        Me.btnCaricaImmagineR.Text = ResourcesLang(609) & " [F_3]"                          ' Carica Immagine  
        Me.btnEstraiImmagineR.Text = ResourcesLang(617) & " " & ResourcesLang(129) & " [F_4]"   ' Estrai Immagine Pulsante

        'Impostazioni per sicurezza
        ShapeBmp_P = String.Empty
        ShapeBmp_R = String.Empty
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' Selezione Shape
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub ListBoxShape_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxShape.SelectedIndexChanged
        'Verifico lo stato del flag
        If FlgOnLoad OrElse ListBoxShape.SelectedIndex < 0 Then Exit Sub
        'Salvo la selezione
        ShapeSelezionata = ListBoxShape.SelectedIndex
        'Aggiorno l'anteprima
        AggiornaAnteprime()
    End Sub
    ''****************************************************************************************************
    ''' <summary>
    ''' Funzione Aggiorna Anteprime
    ''' </summary>
    ''' <remarks></remarks>
    ''****************************************************************************************************
    Private Sub AggiornaAnteprime()
        ' The list index maps to a file number one higher, padded to three digits: index 0 gives
        ' 001 and index 11 gives 012. The _on file goes into ShapeBmp_R and the OFF preview, the
        ' _off file into ShapeBmp_P and the ON preview.
        ShapeBmp_R = WorkDirectory & "\Resources\LibreriaShape\" & CInt(ListBoxShape.SelectedIndex + 1).ToString.PadLeft(3, "0"c) & "_on.bmp"
        Me.PicAnteprima_OFF.Image = CaricaImmagine(ShapeBmp_R, Me.PicAnteprima_OFF.Image)

        ShapeBmp_P = WorkDirectory & "\Resources\LibreriaShape\" & CInt(ListBoxShape.SelectedIndex + 1).ToString.PadLeft(3, "0"c) & "_off.bmp"
        Me.PicAnteprima_ON.Image = CaricaImmagine(ShapeBmp_P, Me.PicAnteprima_ON.Image)
    End Sub

    ''' <summary>
    ''' Returns an independent copy of the bitmap at percorso and disposes precedente, the image it
    ''' is about to replace.
    ''' </summary>
    Private Function CaricaImmagine(percorso As String, precedente As Image) As Image
        Dim nuova As Image
        ' Image.FromFile keeps the file open for the life of the image; copying it into a new
        ' Bitmap and disposing the original inside Using releases the file right away. A missing
        ' or unreadable file raises an exception here, before precedente is touched.
        Using img As Image = Image.FromFile(percorso)
            nuova = New Bitmap(img)
        End Using
        ' The old preview is disposed only when it is not one of frmMacroPulsante's images, since
        ' Load puts those very objects into the preview boxes and disposing them would break that
        ' form's picture boxes.
        If precedente IsNot Nothing AndAlso precedente IsNot frmMacroPulsante.PicImmagineP.Image AndAlso precedente IsNot frmMacroPulsante.PicImmagineR.Image Then precedente.Dispose()
        Return nuova
    End Function
End Class
