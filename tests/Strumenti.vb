Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Page editor tools not tried in Pagine: rounded rectangles, image, image list, bars, graph, gauge, quadrant.</summary>
Public Class Strumenti
    Private Shared Immagine As String

    ''' <summary>A bitmap 24x16 (black top-left quarter) in a folder of its own; Mono's file dialog is set to open in
    ''' the folder above, which holds no picture (its thumbnail thread deadlocks when the dialog closes at once).</summary>
    Public Shared Sub CreaImmagine()
        Dim Cartella = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "lp_img_" & Guid.NewGuid().ToString("N"), "img")).FullName
        Immagine = Path.Combine(Cartella, "q.bmp")
        Using B As New Bitmap(24, 16)
            Using G = Graphics.FromImage(B) : G.Clear(Color.White) : G.FillRectangle(Brushes.Black, 0, 0, 8, 8) : End Using
            B.Save(Immagine, Imaging.ImageFormat.Bmp)
        End Using
        Type.GetType("System.Windows.Forms.MWFConfig, System.Windows.Forms").GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", Path.GetDirectoryName(Cartella)})
    End Sub

    ''' <summary>Answers as a user placing new objects: the file dialog gets the bitmap, an empty variable choice adds
    ''' a variable (an OBJ one gets the bitmap in the image editor first), the rest as Pagine.Rispondi.</summary>
    Public Shared Function Rispondi(F As Form) As Boolean
        Dim D = TryCast(F.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(F), FileDialog)
        If D IsNot Nothing Then
            CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(D), ComboBox).Text = Immagine
            CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(D), Button).PerformClick()
            Return True
        End If
        Dim S = TryCast(F, LogicPaint.frmSceltaVariabile)
        If S IsNot Nothing AndAlso S.lwVariabili.Items.Count = 0 Then
            AddHandler F.VisibleChanged, Sub() If Not F.Visible Then F.Tag = Nothing
            S.btnAggiungiVar.PerformClick()
            Return True
        End If
        Dim V = TryCast(F, LogicPaint.frmVariabile)
        If V IsNot Nothing AndAlso V.cmbTipoVar.Text = "OBJ" AndAlso ElencoVariabili(SelectVar).ElencoImmaginiV.Count = 0 Then V.tsbEditorImmagini.PerformClick()
        Dim E = TryCast(F, LogicPaint.frmEditObj)
        If E IsNot Nothing Then E.tsbAggiungi.PerformClick() : E.tsbApplica.PerformClick() : Return True
        Return Pagine.Rispondi(F)
    End Function

    ''' <summary>On CAN_320 (every tool enabled) each tool adds its object with its type at the dragged place (image
    ''' and image list at the bitmap's size), and the page image shows it there.</summary>
    <Fact>
    Public Sub StrumentiPonganoOggettiDoveSiTrascina()
        Dim R = Programma.Esegui(AddressOf ScenarioStrumenti)
        Assert.Equal("8:16,16,48,24 9:96,16,48,24 12:176,16,24,16 13:16,56,24,16 14:96,56,48,24 15:176,56,48,24 16:16,96,48,24 18:96,96,48,24 21:176,96,48,24", R("oggetti"))
        Assert.Equal("True True True True True True True True True", R("disegnati"))
    End Sub

    Public Shared Sub ScenarioStrumenti()
        Programma.NuovoProgetto("CAN_320")
        CreaImmagine()
        Programma.Gestori.Add(AddressOf Rispondi)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Dim Voci = {M.tsmToolRettangoloArrotondatoVuoto, M.tsmToolRettangoloArrotondatoPieno, M.tsmToolImmagine, M.tsmToolListaImmagini,
                                           M.tsmToolHIstogramma, M.tsmToolVIstogramma, M.tsmToolGrafico, M.tsmToolTachimetro, M.tsmToolQuadrante}
                               For N = 0 To Voci.Length - 1
                                   Dim X = 16 + (N Mod 3) * 80, Y = 16 + (N \ 3) * 40
                                   Pagine.Testo = "V" & N
                                   Voci(N).PerformClick() : Pagine.Trascina(X, Y, X + 48, Y + 24)
                               Next
                               Dim Oggetti = PaginaGraph(IdPag).Oggetto
                               Programma.Ris("oggetti", String.Join(" ", Oggetti.Select(Function(O) O.Tipo & ":" & O.X & "," & O.Y & "," & O.Width & "," & O.Height)))
                               Dim Img = DirectCast(M.picPagineGraph.Image, Bitmap)
                               Dim Pixel = Function(X As Integer, Y As Integer) Img.GetPixel(CInt(X * nZoom), CInt(Y * nZoom)).ToArgb
                               ' The filled one and the images inside (an image's white part: the colour page is black), the others on their left edge.
                               Programma.Ris("disegnati", String.Join(" ", Oggetti.Select(Function(O) Pixel(O.X + If(O.Tipo = 9 OrElse O.Tipo = 12 OrElse O.Tipo = 13, 10, 0), O.Y + 4) <> Pixel(300, 230))))
                           End Sub
    End Sub
End Class
