' Edits the image list of the variable at ElencoVariabili(SelectVar) on a working copy, and writes
' back only when the user applies. TmpElencoImg starts as a copy of ImgGrafica, so loaded indexes
' stay valid. New images are encoded as strings by ConvertiBmpPixel and registered through
' TrovaTmpIdImg. ArrPicV and ArrPicF hold those indexes as strings for the main (bit 1) and bit 0
' lists. CaricaImmagini redraws the current picture, using PicElencoImg as a per-index bitmap
' cache. FlgOnLoad stops combo and text events from re-entering while the code itself sets
' controls. SalvaImmagini maps the working indexes back through TrovaIdImmagine and stores the
' size in Ref_0 and Ref_1. Option Compare Text makes every string comparison here
' case-insensitive, both the type names and the encoded image strings.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.IO
Imports System.Drawing.Imaging.ImageFormat

Public Class frmEditObj
    ''' <summary>
    ''' Bitmap last built by ProceduraDisegno; each call replaces it with a new one.
    ''' </summary>
    Private ImgObj As Image
    ''' <summary>
    ''' Position of the shown image in the active list; it becomes -1 when the last image of a list
    ''' is removed.
    ''' </summary>
    Private IdPic As Integer
    ''' <summary>
    ''' Working store of encoded image strings; entries are only appended, never removed, so any
    ''' index held in ArrPicV or ArrPicF stays valid.
    ''' </summary>
    Private TmpElencoImg As String()
    ''' <summary>
    ''' Rendered bitmap cache, kept the same length as TmpElencoImg; Nothing means the index has not
    ''' been drawn yet.
    ''' </summary>
    Private PicElencoImg As Bitmap()
    ''' <summary>
    ''' When True, CaricaImmagini redraws from the encoded string instead of reusing the cache; it
    ''' is set after edits and resizes, and cleared before plain navigation.
    ''' </summary>
    Private FlgLoadImg As Boolean
    ''' <summary>
    ''' Last encoded image string produced by ConvertiBmpPixel, kept only until it is registered.
    ''' </summary>
    Private ConvBmp As String
    ''' <summary>
    ''' Indexes into TmpElencoImg, as strings, for OBJ, ANI_OBJ, MOVING_OBJ and ROTATING_OBJ, or for
    ''' BIT_OBJ while bit 1 is selected.
    ''' </summary>
    Private ArrPicV As String()
    ''' <summary>
    ''' Indexes into TmpElencoImg for BIT_OBJ while bit 0 is selected; CaricaImmagini also shows
    ''' this list for any type not named in the main-list check.
    ''' </summary>
    Private ArrPicF As String()

    ''' <summary>
    ''' Builds the working copy and shows the first image behind a wait window; the steps run in
    ''' order because CreaImmagineVuota needs the size combos already filled.
    ''' </summary>
    Private Sub frmEditObj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        frmWait.Show()
        frmWait.lblMessaggio.Text = ResourcesLang(627) 'ritardo caricamento immagini
        frmWait.Refresh()
        PicImmagini.Image = Nothing
        AggiornaTestiEditObj()

        'Controllo immagini assenti
        Dim Idm As Integer
        ' Both arrays start with the length of ImgGrafica, with the cache empty, so at first a
        ' working index equals its ImgGrafica index.
        Array.Resize(TmpElencoImg, ImgGrafica.Count)
        Array.Resize(PicElencoImg, ImgGrafica.Count)
        For Idm = 0 To ImgGrafica.Count - 1
            TmpElencoImg(Idm) = ImgGrafica(Idm)
            PicElencoImg(Idm) = Nothing
        Next Idm
        'End controllo
        CreaStruttura(frmVariabile.cmbTipoVar.Text = "BIT_OBJ")
        CaricaComboDimensioni()

        ' Setting the combo texts below would fire SelectedIndexChanged; the flag makes
        ' AggiornaDimensioniImmagini return without rescaling anything.
        FlgOnLoad = True
        If frmVariabile.cmbTipoVar.Text = "BIT_OBJ" Then lblBitSelezionato.Text = ResourcesLang(625) & " : " & frmVariabile.cmbBitIndex.Text

        ' A stored size of "0" means none has been saved yet, so the grid size is used; for
        ' example, Ref_0 "0" with Griglia_X 8 gives a width of 8.
        cmbLarghezza.Text = If(ElencoVariabili(SelectVar).Ref_0 = "0", Terminale.Griglia_X.ToString, ElencoVariabili(SelectVar).Ref_0)
        cmbAltezza.Text = If(ElencoVariabili(SelectVar).Ref_1 = "0", Terminale.Griglia_Y.ToString, ElencoVariabili(SelectVar).Ref_1)
        Array.Resize(ArrPicV, ElencoVariabili(SelectVar).ElencoImmaginiV.Count)
        Array.Resize(ArrPicF, ElencoVariabili(SelectVar).ElencoImmaginiF.Count)
        ' An empty slot gets a blank image of the current size, so every entry in the working
        ' lists is a valid index before the first draw.
        For Idm = 0 To ElencoVariabili(SelectVar).ElencoImmaginiV.Count - 1
            ArrPicV(Idm) = ElencoVariabili(SelectVar).ElencoImmaginiV(Idm)
            If ArrPicV(Idm) Is Nothing Then
                ArrPicV(Idm) = CreaImmagineVuota()
            Else
                Dim IdTmp As Integer = TrovaTmpIdImg(ImgGrafica(CInt(ArrPicV(Idm))))
            End If
        Next Idm
        For Idm = 0 To ElencoVariabili(SelectVar).ElencoImmaginiF.Count - 1
            ArrPicF(Idm) = ElencoVariabili(SelectVar).ElencoImmaginiF(Idm)
            If ArrPicF(Idm) Is Nothing Then
                ArrPicF(Idm) = CreaImmagineVuota()
            Else
                Dim IdTmp As Integer = TrovaTmpIdImg(ImgGrafica(CInt(ArrPicF(Idm))))
            End If
        Next Idm
        ' The first image is shown; FlgLoadImg forces it to be drawn, because the cache is empty
        ' at this point.
        IdPic = 0
        FlgOnLoad = False
        FlgLoadImg = True
        CaricaImmagini(IdPic)
        frmWait.Close()
    End Sub

    Private Sub AggiornaTestiEditObj()
        Me.Text = ResourcesLang(266) 'Editor Immagini
        lblTitolo.Text = ResourcesLang(266) 'Editor Immagini
        lblHelp.Text = ResourcesLang(628) 'Doppio Click : Visualizza Immagine in formato dimensione originale !
        lblAvviso.Text = ResourcesLang(624) 'Nessuna Immagine caricata
        tsbAnnulla.Text = ResourcesLang(10) & " [ESC]" 'Annulla
        tsbApplica.Text = ResourcesLang(238) & " [F2]" 'Applica
        tsbInserisci.Text = ResourcesLang(20) & " " & ResourcesLang(129) & " [F3]" 'Inserisci - immagine
        tsbAggiungi.Text = ResourcesLang(21) & " " & ResourcesLang(129) & " [F4]" 'Aggiungi immagine
        tsbSostituisci.Text = ResourcesLang(460) & " " & ResourcesLang(129) & " [F5]" 'Sostituisci - immagine
        tsbRimuovi.Text = ResourcesLang(616) & " " & ResourcesLang(129) & " [F6]" 'Rimuovi - immagine
        tsbEstrai.Text = ResourcesLang(617) & " " & ResourcesLang(129) & " [F7]"  'Estrai - immagine
        btnLeft.Text = ResourcesLang(621) & " [F8]" 'Immagine Precedente
        btnRight.Text = ResourcesLang(622) & " [F9]" 'Immagine Successiva
        rbBit0.Text = ResourcesLang(129) & " Bit = 0" 'Immagini BIT = 0
        rbBit1.Text = ResourcesLang(129) & " Bit = 1" 'Immagini BIT = 1
        GroupBoxObj.Text = ResourcesLang(608) 'Immagine
        GroupBoxProprieta.Text = ResourcesLang(618) 'Proprieta
        lblTotImg.Text = ResourcesLang(619) 'Totale Immagini :
        lblIndImg.Text = ResourcesLang(263) & " " & ResourcesLang(129) & " :" 'Numerazione - Immagine
        lblLarghezza.Text = ResourcesLang(559) & " :" 'Larghezza
        lblAltezza.Text = ResourcesLang(560) & " :" 'Altezza
        lblIniDim.Text = ResourcesLang(1236) 'N.B.: Inizialmente, verranno impostate le dimensioni della PRIMA IMMAGINE INSERITA!
        tsbInserisci.ToolTipText = ResourcesLang(614) 'Inserisce Immagine in posizione attuale
        tsbAggiungi.ToolTipText = ResourcesLang(615) 'Aggiunge immagine in fondo alle immagini precedenti
    End Sub

    ''' <summary>
    ''' Fills the width and height combos with the sizes allowed for the terminal and selects the
    ''' smallest size.
    ''' </summary>
    Public Sub CaricaComboDimensioni()
        ' On a color display any size in steps of one pixel is offered; otherwise sizes must be
        ' multiples of the grid step.
        Dim SmartTestX As Integer = If(Terminale.DisplayColori, 1, Terminale.Griglia_X)
        Dim SmartTestY As Integer = If(Terminale.DisplayColori, 1, Terminale.Griglia_Y)

        cmbLarghezza.Items.Clear()
        cmbAltezza.Items.Clear()
        ' Example: Griglia_X 8 and XMax 128 on a non-color display give 8, 16, …, 128; on a color
        ' display they give 8, 9, …, 128.
        For Idm As Integer = Terminale.Griglia_X To If(Terminale.XMax >= 800, Terminale.XMax \ 1, Terminale.XMax) Step SmartTestX
            cmbLarghezza.Items.Add(Idm)
        Next Idm
        For Idy As Integer = Terminale.Griglia_Y To If(Terminale.YMax >= 480, Terminale.YMax \ 1, Terminale.YMax) Step SmartTestY
            cmbAltezza.Items.Add(Idy)
        Next Idy
        ' Selecting index 0 fires SelectedIndexChanged; the flag keeps that from rescaling the
        ' images.
        FlgOnLoad = True
        cmbLarghezza.SelectedIndex = 0
        cmbAltezza.SelectedIndex = 0
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' FlgBitObj True shows the bit 0 and bit 1 selectors and hides the previous, next, total and
    ''' index controls; False does the reverse.
    ''' </summary>
    Public Sub CreaStruttura(ByVal FlgBitObj As Boolean)
        lblBitSelezionato.Visible = FlgBitObj
        rbBit0.Visible = FlgBitObj
        rbBit1.Visible = FlgBitObj

        btnLeft.Visible = Not FlgBitObj
        btnRight.Visible = Not FlgBitObj
        lblTotImg.Visible = Not FlgBitObj
        txtTotImg.Visible = Not FlgBitObj
        lblIndImg.Visible = Not FlgBitObj
        txtIndImg.Visible = Not FlgBitObj
    End Sub

    ''' <summary>
    ''' Makes a blank 24-bit bitmap at the current combo size, registers its encoding and returns
    ''' the index as a string, so identical blanks share one entry.
    ''' </summary>
    Private Function CreaImmagineVuota() As String
        PicImmagini.Image = Nothing
        PicImmagini.Width = CInt(cmbLarghezza.Text)
        PicImmagini.Height = CInt(cmbAltezza.Text)
        ConvBmp = ConvertiBmpPixel(New Bitmap(PicImmagini.Width, PicImmagini.Height, Imaging.PixelFormat.Format24bppRgb))
        Return TrovaTmpIdImg(ConvBmp).ToString
    End Function

    ''' <summary>
    ''' Copies the working lists back into the variable, resizing its arrays to match, so images
    ''' removed in the editor disappear from the saved lists.
    ''' </summary>
    Public Sub SalvaImmagini()
        Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiV, ArrPicV.Count)
        Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiF, ArrPicF.Count)
        Dim IdTmp As Integer
        ' Each working index goes back through its encoded string, because TrovaIdImmagine works
        ' on the image data, not on the working position.
        For Idm = 0 To ElencoVariabili(SelectVar).ElencoImmaginiV.Count - 1
            IdTmp = TrovaIdImmagine(TmpElencoImg(CInt(ArrPicV(Idm))))
            ElencoVariabili(SelectVar).ElencoImmaginiV(Idm) = IdTmp.ToString
        Next Idm
        For Idm = 0 To ElencoVariabili(SelectVar).ElencoImmaginiF.Count - 1
            IdTmp = TrovaIdImmagine(TmpElencoImg(CInt(ArrPicF(Idm))))
            ElencoVariabili(SelectVar).ElencoImmaginiF(Idm) = IdTmp.ToString
        Next Idm
        ' The combo sizes become the stored size, which the next load reads back through Ref_0 and
        ' Ref_1.
        ElencoVariabili(SelectVar).Ref_0 = cmbLarghezza.Text
        ElencoVariabili(SelectVar).Ref_1 = cmbAltezza.Text
    End Sub

    '*****
    Public Sub CaricaImmagini(ByVal IdView As Integer)
        ' Redraws the current image, updates counters, button states and window size; the flag
        ' guards re-entry, because writing txtIndImg.Text below would otherwise re-enter through
        ' txtIndImg_TextChanged.
        If FlgOnLoad Then Exit Sub
        FlgOnLoad = True
        Dim TmpArrPic As String()
        ' OBJ, ANI_OBJ, MOVING_OBJ, ROTATING_OBJ, and BIT_OBJ with bit 1 checked use ArrPicV;
        ' every other case uses ArrPicF. The same test is repeated in the editing methods so they
        ' all work on the same list.
        If (frmVariabile.cmbTipoVar.Text = "OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ANI_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And rbBit1.Checked) Then
            TmpArrPic = ArrPicV
        Else
            TmpArrPic = ArrPicF
        End If

        txtTotImg.Text = TmpArrPic.Count.ToString
        ' After removing the only image IdView is -1, and the box shows 0 instead.
        txtIndImg.Text = If(IdView < 0, "0", IdView.ToString)
        If TmpArrPic.Count > 0 Then
            ' Previous is enabled only when there is an image before the current one, and Next
            ' only when there is one after it; with one image both are off.
            btnLeft.Enabled = If(TmpArrPic.Count > 1 And IdView > 0, True, False)
            btnRight.Enabled = If(TmpArrPic.Count > 1 And IdView < TmpArrPic.Count - 1, True, False)
            PicImmagini.Width = CInt(cmbLarghezza.Text)
            PicImmagini.Height = CInt(cmbAltezza.Text)
            ' Navigation reuses the cached bitmap; after an edit, or for an index never drawn, the
            ' image is rendered and a copy cached, so later drawing into the box does not alter
            ' the cache.
            If FlgLoadImg = False AndAlso PicElencoImg(CInt(TmpArrPic(IdView))) IsNot Nothing Then
                PicImmagini.Image = CopyBitmap(PicElencoImg(CInt(TmpArrPic(IdView))))
            Else
                PicImmagini.Image = ProceduraDisegno(CInt(TmpArrPic(IdView)), PicImmagini.Width, PicImmagini.Height)
                PicElencoImg(CInt(TmpArrPic(IdView))) = CopyBitmap(CType(PicImmagini.Image, Bitmap))
            End If
        Else
            btnLeft.Enabled = False
            btnRight.Enabled = False
            ' An emptied non-BIT list falls back to the smallest size, so the next image added
            ' sets the size again.
            If frmVariabile.cmbTipoVar.Text <> "BIT_OBJ" Then
                cmbLarghezza.SelectedIndex = 0
                cmbAltezza.SelectedIndex = 0
            End If
        End If
        lblAvviso.Visible = If(TmpArrPic.Count > 0, False, True)
        PicImmagini.Visible = If(TmpArrPic.Count > 0, True, False)
        ' Insert at position needs an existing position, so it is enabled only for non-BIT lists
        ' that hold at least one image.
        tsbInserisci.Enabled = If((frmVariabile.cmbTipoVar.Text <> "BIT_OBJ") And TmpArrPic.Count > 0, True, False)
        If frmVariabile.cmbTipoVar.Text = "BIT_OBJ" Then
            ' A BIT_OBJ list accepts Add only while empty, which keeps one image per bit.
            tsbAggiungi.Enabled = If(TmpArrPic.Count = 0, True, False)
        Else
            tsbAggiungi.Enabled = True
        End If
        tsbSostituisci.Enabled = If(TmpArrPic.Count > 0, True, False)
        tsbRimuovi.Enabled = If(TmpArrPic.Count > 0, True, False)
        tsbEstrai.Enabled = If(TmpArrPic.Count > 0, True, False)
        ViewLabelIniDim()
        ' adattamento dimensioni finestra
        If PicImmagini.Width > 348 AndAlso TmpArrPic.Count > 0 Then
            GroupBoxObj.Width = PicImmagini.Width + 37
            Me.Width = PicImmagini.Width + 286
        Else
            GroupBoxObj.Width = 385
            Me.Width = 634
        End If
        ' The same rule applies to height: above 277 the frame grows with the image, for example
        ' 300 gives 330 and 557. At 277 both formulas give the fixed 307 and 534.
        If PicImmagini.Height > 277 AndAlso TmpArrPic.Count > 0 Then
            GroupBoxObj.Height = PicImmagini.Height + 30
            Me.Height = PicImmagini.Height + 257
        Else
            GroupBoxObj.Height = 307
            Me.Height = 505 + 29
        End If
        Me.CenterToScreen()
        FlgOnLoad = False
    End Sub

    Private Sub AggiornaDimensioniImmagini()
        ' Rescales every image in both lists to the new combo size, then redraws; it returns at
        ' once while the code itself is setting the combos.
        If FlgOnLoad Then Exit Sub
        Dim Idm As Integer
        Dim TmpDate As String
        Dim W As Integer
        Dim H As Integer
        ' Cursore attesa
        frmWait.Show()
        frmWait.lblMessaggio.Text = ResourcesLang(627) 'ritardo caricamento immagini
        frmWait.Refresh()
        W = CInt(cmbLarghezza.Text)
        H = CInt(cmbAltezza.Text)
        If ArrPicV IsNot Nothing Then 'dimensionamento immagini inserite
            For Idm = 0 To ArrPicV.Count - 1
                If ArrPicV(Idm) IsNot Nothing And ArrPicV(Idm) <> String.Empty Then
                    TmpDate = TmpElencoImg(CInt(ArrPicV(Idm)))
                    ' The first five characters of the encoding are read as the stored width and
                    ' the next five as the height. The entry is replaced by its rescaled copy, so
                    ' each later resize starts from the last size.
                    ArrPicV(Idm) = MessaInScalaImmagini(CInt(ArrPicV(Idm)), CInt(TmpDate.Substring(0, 5)), CInt(TmpDate.Substring(5, 5)))
                End If
            Next Idm
        End If
        If ArrPicF IsNot Nothing Then 'dimensionamento immagini inserite
            For Idm = 0 To ArrPicF.Count - 1
                If ArrPicF(Idm) IsNot Nothing And ArrPicF(Idm) <> String.Empty Then
                    TmpDate = TmpElencoImg(CInt(ArrPicF(Idm)))
                    ArrPicF(Idm) = MessaInScalaImmagini(CInt(ArrPicF(Idm)), CInt(TmpDate.Substring(0, 5)), CInt(TmpDate.Substring(5, 5)))
                End If
            Next Idm
        End If

        PicImmagini.Width = CInt(cmbLarghezza.Text)
        PicImmagini.Height = CInt(cmbAltezza.Text)
        ' Forces a redraw because the cached bitmaps have the old size.
        FlgLoadImg = True
        CaricaImmagini(IdPic)
        'chiude cursore attesa
        frmWait.Close()
    End Sub

    ''' <summary>
    ''' Draws a source image at DimX × DimY, stretches it to the combo size, then registers the
    ''' result and returns its index as a string.
    ''' </summary>
    Private Function MessaInScalaImmagini(ByVal IdP As Integer, ByVal DimX As Integer, ByVal DimY As Integer, Optional ByVal SelectImg As Image = Nothing) As String
        Dim W As Integer = CInt(cmbLarghezza.Text)
        Dim H As Integer = CInt(cmbAltezza.Text)
        Dim IdTmp As Integer
        Dim IMorig As Bitmap
        Dim Rect As Rectangle

        PicTmp.Width = DimX
        PicTmp.Height = DimY
        ' A negative IdP means SelectImg, an image loaded from a file, is the source; otherwise
        ' working entry IdP is rendered.
        If IdP < 0 Then
            PicTmp.Image = SelectImg
        Else
            PicTmp.Image = ProceduraDisegno(IdP, DimX, DimY)
        End If
        IMorig = New Bitmap(CType(PicTmp.Image, Bitmap))
        Dim NewImg As New Bitmap(W, H)
        Dim g As Graphics = Graphics.FromImage(NewImg)

        'Ripristinare la Pagina - sfondo grigliato
        g.Clear(My.Settings.BackPagineG)
        g.SmoothingMode = SmoothingMode.None
        ' Nearest-neighbour keeps pixels sharp. For example, 16×16 to 32×32 turns each pixel into
        ' a 2×2 block with no blending.
        g.InterpolationMode = InterpolationMode.NearestNeighbor
        Rect = New Rectangle(0, 0, W, H)
        g.DrawImage(IMorig, Rect, 0, 0, IMorig.Width, IMorig.Height, GraphicsUnit.Pixel)

        ' The encoding is taken before the bitmaps are disposed; PicTmp still points at the
        ' source, which callers clear inside their Using block.
        ConvBmp = ConvertiBmpPixel(NewImg)
        IdTmp = TrovaTmpIdImg(ConvBmp)
        g.Dispose()
        IMorig.Dispose()
        NewImg.Dispose()
        Return (IdTmp.ToString)
    End Function

    ''' <summary>
    ''' Renders the encoded string at IdMappa onto a new W × H bitmap over the page background and
    ''' returns it; the caller receives the same object held in ImgObj.
    ''' </summary>
    Public Function ProceduraDisegno(ByVal IdMappa As Integer, ByVal W As Integer, ByVal H As Integer) As Image
        ImgObj = New Bitmap(W, H)

        Dim g As Graphics = Graphics.FromImage(ImgObj)
        g.SmoothingMode = SmoothingMode.None
        g.InterpolationMode = InterpolationMode.NearestNeighbor
        'Ripristinare la Pagina - sfondo grigliato
        g.Clear(My.Settings.BackPagineG)

        DisegnaImmagineDaMappa(g, TmpElencoImg(IdMappa), 0, 0, 1, -1)

        g.Dispose()
        Return ImgObj
    End Function

    ''' <summary>
    ''' Shortcut keys call the same handlers as the toolbar. F3–F9 act only while their control is
    ''' enabled, so a key cannot bypass the state set by CaricaImmagini.
    ''' </summary>
    Private Sub frmEditObj_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'altri tasti con Alt,Ctrl,Shift
        Select Case e.KeyCode
            Case Keys.Escape
                tsbAnnulla_Click(sender, e)
            Case Keys.F2
                tsbApplica_Click(sender, e)
            Case Keys.F3   'Inserisci 
                If tsbInserisci.Enabled = True Then tsbInserisci_Click(sender, e)
            Case Keys.F4   'Aggiungi
                If tsbAggiungi.Enabled = True Then tsbAggiungi_Click(sender, e)
            Case Keys.F5  'Sostituisci
                If tsbSostituisci.Enabled = True Then tsbSostituisci_Click(sender, e)
            Case Keys.F6  'Rimuovi
                If tsbRimuovi.Enabled = True Then tsbRimuovi_Click(sender, e)
            Case Keys.F7  'Estrai
                If tsbEstrai.Enabled = True Then tsbEstrai_Click(sender, e)
            Case Keys.F8  'Immagine Precedente
                If btnLeft.Enabled = True Then btnLeft_Click(sender, e)
            Case Keys.F9  'Immagine Successiva
                If btnRight.Enabled = True Then btnRight_Click(sender, e)
            Case Keys.F11 'Help
                Dim ErroreMsg As Exception
                Try
                    ' Opens the help topic for this editor; any failure is shown as an error
                    ' message.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ImageEditor.htm")
                Catch ex As Exception
                    ErroreMsg = ex
                    MessageBox.Show(ErroreMsg.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error) 'Errore
                End Try
        End Select
    End Sub

    Private Sub tsbAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAnnulla.Click
        Me.Close()
    End Sub

    Private Sub tsbApplica_Click(sender As Object, e As EventArgs) Handles tsbApplica.Click
        ' Non-BIT types need at least one image in the main list, and BIT_OBJ needs one in each
        ' bit list; the first empty list found stops the save with a warning.
        If frmVariabile.cmbTipoVar.Text <> "BIT_OBJ" And ArrPicV.Count = 0 Then
            MessageBox.Show(ResourcesLang(890), ResourcesLang(891), MessageBoxButtons.OK, MessageBoxIcon.Warning) 'Nessuna immagine inserita!; Attenzione
            Exit Sub
        ElseIf frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And ArrPicV.Count = 0 Then
            MessageBox.Show("BIT 1 : " & ResourcesLang(890), ResourcesLang(891), MessageBoxButtons.OK, MessageBoxIcon.Warning) 'Nessuna immagine inserita!; Attenzione
            Exit Sub
        ElseIf frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And ArrPicF.Count = 0 Then
            MessageBox.Show("BIT 0 : " & ResourcesLang(890), ResourcesLang(891), MessageBoxButtons.OK, MessageBoxIcon.Warning) 'Nessuna immagine inserita!; Attenzione
            Exit Sub
        End If
        'Controllo dimensioni al di fuori dell'areaMax
        For Idp = 0 To PaginaGraph.Count - 1
            ' Checks every OBJ_TOOL or ANI_OBJ_TOOL object on every page that uses this variable.
            ' The new size must still fit the screen from that object's position.
            For Each ElemOgg As StrutturaOggetto In PaginaGraph(Idp).Oggetto
                If (ElemOgg.Tipo = TipoTool.OBJ_TOOL Or ElemOgg.Tipo = TipoTool.ANI_OBJ_TOOL) AndAlso ElemOgg.IdVar = SelectVar Then
                    ' Example: X 100 with width 40 and XMax 128 gives 140 > 128, so the warning
                    ' names the page and object and nothing is saved.
                    If (CInt(cmbLarghezza.Text) + ElemOgg.X > Terminale.XMax OrElse
                        CInt(cmbAltezza.Text) + ElemOgg.Y > Terminale.YMax) Then
                        MessageBox.Show(ResourcesLang(572) & vbCrLf & vbCrLf &
                                    ResourcesLang(15) & " : " & CStr(Idp) & " - " & ResourcesLang(562) & " : " & CStr(ElemOgg.IdObj) & " [" &
                                    NomiTools(PaginaGraph(Idp).Oggetto(ElemOgg.IdObj).Tipo) & "]" & vbCrLf &
                                    "X : " & ElemOgg.X.ToString & " + Width  : " & CInt(cmbLarghezza.Text).ToString & " >> Max X : " & Terminale.XMax.ToString & vbCrLf &
                                    "Y : " & ElemOgg.Y.ToString & " + Height : " & CInt(cmbAltezza.Text).ToString & " >> Max Y : " & Terminale.YMax.ToString, ResourcesLang(112),
                                     MessageBoxButtons.OK, MessageBoxIcon.Warning) 'Non puoi modificare le Dimensioni; Attenzione
                        Exit Sub
                    End If
                End If
            Next ElemOgg
        Next Idp
        'Fine controllo dimensioni
        SalvaImmagini()
        Me.Close()
    End Sub

    Private Sub tsbInserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInserisci.Click
        Inserisci_Immagine(False)
    End Sub

    Private Sub tsbAggiungi_Click(sender As Object, e As EventArgs) Handles tsbAggiungi.Click
        Inserisci_Immagine(True)
    End Sub

    Private Sub tsbSostituisci_Click(sender As Object, e As EventArgs) Handles tsbSostituisci.Click
        Sostituisci_Immagine()
    End Sub

    Private Sub tsbRimuovi_Click(sender As Object, e As EventArgs) Handles tsbRimuovi.Click
        Rimuovi_Immagine()
    End Sub

    Private Sub tsbEstrai_Click(sender As Object, e As EventArgs) Handles tsbEstrai.Click
        Estrai_Immagine()
    End Sub

    Private Sub Inserisci_Immagine(ByVal FlgInFondo As Boolean)
        ' A MOVING_OBJ variable holds a single image, so a second one is refused before the file
        ' dialog opens.
        If frmVariabile.cmbTipoVar.Text = "MOVING_OBJ" And ArrPicV.Count = 1 Then
            MessageBox.Show(ResourcesLang(1450), "MOVING_OBJ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' An empty name means the dialog was cancelled.
        Dim DefaultFileName As String = RichiestaNomeFileBmpArchivio()
        If DefaultFileName = String.Empty Then Exit Sub
        Dim IdTmp As Integer = 0
        Dim TmpArrPic As String()
        If (frmVariabile.cmbTipoVar.Text = "OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ANI_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And rbBit1.Checked) Then
            TmpArrPic = ArrPicV
        Else
            TmpArrPic = ArrPicF
        End If
        ' Size changes made below must not trigger rescaling of the images already in the lists.
        FlgOnLoad = True
        ' The first image, or any image while the size is still the grid default, sets the size
        ' from the file. Otherwise the file is scaled to the current size.
        If (frmVariabile.cmbTipoVar.Text = "OBJ" And TmpArrPic.Count = 0) OrElse
            (frmVariabile.cmbTipoVar.Text = "ANI_OBJ" And TmpArrPic.Count = 0) OrElse
            (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ" And TmpArrPic.Count = 0) OrElse
            (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ" And TmpArrPic.Count = 0) OrElse
            (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And ArrPicV.Count = 0 And ArrPicF.Count = 0) OrElse
            (cmbLarghezza.Text = Terminale.Griglia_X.ToString And cmbAltezza.Text = Terminale.Griglia_Y.ToString) Then
            ' If ControllaSpazioNecessarioImmagine returns False the insert is abandoned, and the
            ' flag is cleared first so later combo changes still rescale.
            If Not ControllaSpazioNecessarioImmagine(DefaultFileName, 0, 0, False) Then
                FlgOnLoad = False
                Exit Sub
            End If
            FlgOnLoad = True
            ' The combos take ImageLibKer's width and height, and the image is encoded unscaled.
            cmbLarghezza.Text = ImageLibKer.Width.ToString
            cmbAltezza.Text = ImageLibKer.Height.ToString
            ConvBmp = ConvertiBmpPixel(ImageLibKer)
            FlgOnLoad = False
            PicImmagini.Width = CInt(cmbLarghezza.Text)
            PicImmagini.Height = CInt(cmbAltezza.Text)
            IdTmp = TrovaTmpIdImg(ConvBmp)
        Else
            ' The file is scaled to the current size; PicTmp.Image is cleared before the Using
            ' block disposes the file image it refers to.
            Using ImgFile As Image = Image.FromFile(DefaultFileName)
                IdTmp = CInt(MessaInScalaImmagini(-1, CInt(cmbLarghezza.Text), CInt(cmbAltezza.Text), ImgFile))
                PicTmp.Image = Nothing
            End Using
        End If

        If (frmVariabile.cmbTipoVar.Text = "OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ANI_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And rbBit1.Checked) Then
            Array.Resize(ArrPicV, ArrPicV.Count + 1)
            ' Add appends and moves to the new last image. Insert shifts entries from IdPic one
            ' place right and puts the new one at IdPic, so [a,b,c] at IdPic 1 becomes [a,x,b,c]
            ' with IdPic still 1.
            If FlgInFondo Then
                ArrPicV(ArrPicV.Count - 1) = IdTmp.ToString
                IdPic = ArrPicV.Count - 1
            Else
                ' The copy runs from the end backwards so no entry is overwritten before it is
                ' moved.
                For Idm As Integer = ArrPicV.Count - 2 To IdPic Step -1
                    ArrPicV(Idm + 1) = ArrPicV(Idm)
                Next Idm
                ArrPicV(IdPic) = IdTmp.ToString
            End If
        Else
            Array.Resize(ArrPicF, ArrPicF.Count + 1)
            If FlgInFondo Then
                ArrPicF(ArrPicF.Count - 1) = IdTmp.ToString
                IdPic = ArrPicF.Count - 1
            Else
                For Idm As Integer = ArrPicF.Count - 2 To IdPic Step -1
                    ArrPicF(Idm + 1) = ArrPicF(Idm)
                Next Idm
                ArrPicF(IdPic) = IdTmp.ToString
            End If
        End If
        FlgOnLoad = False
        FlgLoadImg = True
        CaricaImmagini(IdPic)
    End Sub

    Public Function TrovaTmpIdImg(ByVal StrImg As String) As Integer
        ' Returns the index of an identical encoded string, so duplicates share one entry.
        ' Otherwise it appends the string and an empty cache slot; for example, with 5 entries a
        ' new image gets index 5 and both arrays grow to 6.
        Dim Idi As Integer = TmpElencoImg.Count
        For Idm = 0 To Idi - 1
            If StrImg = TmpElencoImg(Idm) Then
                Return Idm
            End If
        Next
        Idi += 1
        Array.Resize(TmpElencoImg, Idi)
        Array.Resize(PicElencoImg, Idi)
        TmpElencoImg(Idi - 1) = StrImg
        PicElencoImg(Idi - 1) = Nothing
        Return Idi - 1
    End Function

    Private Sub Sostituisci_Immagine()
        Dim DefaultFileName As String = RichiestaNomeFileBmpArchivio()
        If DefaultFileName = String.Empty Then Exit Sub
        ' While the size is still the grid default, the replacement file's own size becomes the
        ' size of the list.
        If cmbLarghezza.Text = Terminale.Griglia_X.ToString And cmbAltezza.Text = Terminale.Griglia_Y.ToString Then
            Using ImgEditor As Bitmap = CType(Image.FromFile(DefaultFileName), Bitmap)
                cmbLarghezza.Text = ImgEditor.Width.ToString
                cmbAltezza.Text = ImgEditor.Height.ToString
            End Using
        End If
        If (frmVariabile.cmbTipoVar.Text = "OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ANI_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And rbBit1.Checked) Then
            ' Replaces only the entry at IdPic with the file scaled to the current size; other
            ' images keep their entries.
            Using ImgFile As Image = Image.FromFile(DefaultFileName)
                ArrPicV(IdPic) = MessaInScalaImmagini(-1, CInt(cmbLarghezza.Text), CInt(cmbAltezza.Text), ImgFile)
                PicTmp.Image = Nothing
            End Using
        Else
            Using ImgFile As Image = Image.FromFile(DefaultFileName)
                ArrPicF(IdPic) = MessaInScalaImmagini(-1, CInt(cmbLarghezza.Text), CInt(cmbAltezza.Text), ImgFile)
                PicTmp.Image = Nothing
            End Using
        End If
        FlgLoadImg = True
        CaricaImmagini(IdPic)
    End Sub

    Private Sub Rimuovi_Immagine()
        ' After confirmation, entries after IdPic shift left and the array shrinks by one.
        ' Example: [a,b,c] with IdPic 2 becomes [a,b] with IdPic 1.
        If MessageBox.Show(ResourcesLang(623),
                            ResourcesLang(616), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then '"Rimuovere lImmagine ?" "Rimuovi - Immagine"
            If (frmVariabile.cmbTipoVar.Text = "OBJ") OrElse
                (frmVariabile.cmbTipoVar.Text = "ANI_OBJ") OrElse
                (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ") OrElse
                (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ") OrElse
                (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And rbBit1.Checked) Then
                For Idm As Integer = IdPic To ArrPicV.Count - 2
                    ArrPicV(Idm) = ArrPicV(Idm + 1)
                Next Idm
                Array.Resize(ArrPicV, ArrPicV.Count - 1)
                ' Removing the last remaining image leaves IdPic at -1, which CaricaImmagini
                ' handles through its empty-list branch. The encoded string stays in TmpElencoImg.
                If IdPic >= ArrPicV.Count Then IdPic -= 1
            Else
                For Idm As Integer = IdPic To ArrPicF.Count - 2
                    ArrPicF(Idm) = ArrPicF(Idm + 1)
                Next Idm
                Array.Resize(ArrPicF, ArrPicF.Count - 1)
                If IdPic >= ArrPicF.Count Then IdPic -= 1
            End If
            FlgLoadImg = True
            CaricaImmagini(IdPic)
        End If
    End Sub

    Private Sub Estrai_Immagine()
        ' Saves the picture currently shown, as drawn at the current size on the page background,
        ' as a BMP file. The chosen folder is remembered in the settings for next time.
        Dim BmpSaveFile As New SaveFileDialog
        BmpSaveFile.InitialDirectory = My.Settings.DirSalvaVarie
        BmpSaveFile.Filter = ResourcesLang(608) & " (*.bmp)|*.bmp" 'Immagine
        BmpSaveFile.FilterIndex = 1
        BmpSaveFile.RestoreDirectory = False
        BmpSaveFile.OverwritePrompt = True
        If BmpSaveFile.ShowDialog() = DialogResult.OK Then
            My.Settings.DirSalvaVarie = IO.Path.GetDirectoryName(BmpSaveFile.FileName)
            My.Settings.Save()
            PicImmagini.Image.Save(BmpSaveFile.FileName, Bmp)
            MessageBox.Show(ResourcesLang(353), ResourcesLang(617), MessageBoxButtons.OK, MessageBoxIcon.Information) 'Salvataggio Immagine completato!
        End If
    End Sub

    ''' <summary>
    ''' The hint that the first image sets the size shows only while nothing is loaded. For BIT_OBJ
    ''' both lists must be empty; other types check only ArrPicV.
    ''' </summary>
    Private Sub ViewLabelIniDim()
        If (frmVariabile.cmbTipoVar.Text = "OBJ" And ArrPicV.Count = 0) OrElse
            (frmVariabile.cmbTipoVar.Text = "ANI_OBJ" And ArrPicV.Count = 0) OrElse
            (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ" And ArrPicV.Count = 0) OrElse
            (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ" And ArrPicV.Count = 0) OrElse
            (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And ArrPicV.Count = 0 And ArrPicF.Count = 0) Then
            lblIniDim.Visible = True
        Else
            lblIniDim.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Steps back one image without going below zero.
    ''' </summary>
    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        If IdPic > 0 Then IdPic -= 1
        ' Plain navigation reuses cached bitmaps, since nothing has changed.
        FlgLoadImg = False
        CaricaImmagini(IdPic)
    End Sub

    ''' <summary>
    ''' Steps forward within the active list, stopping at its last index.
    ''' </summary>
    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        If (frmVariabile.cmbTipoVar.Text = "OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ANI_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And rbBit1.Checked) Then
            If IdPic < ArrPicV.Count - 1 Then IdPic += 1
        Else
            If IdPic < ArrPicF.Count - 1 Then IdPic += 1
        End If
        FlgLoadImg = False
        CaricaImmagini(IdPic)
    End Sub

    ''' <summary>
    ''' Any size change rescales every image in both lists.
    ''' </summary>
    Private Sub cmbLarghezza_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLarghezza.SelectedIndexChanged
        AggiornaDimensioniImmagini()
    End Sub

    Private Sub cmbAltezza_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAltezza.SelectedIndexChanged
        AggiornaDimensioniImmagini()
    End Sub


    ''' <summary>
    ''' Switching bits shows the first image of the other list, from the cache when it is available.
    ''' </summary>
    Private Sub CambiaBitSelezionato(sender As Object, e As EventArgs) Handles rbBit1.CheckedChanged
        IdPic = 0
        FlgLoadImg = False
        CaricaImmagini(IdPic)
    End Sub

    Private Sub txtIndImg_GotFocus(sender As Object, e As EventArgs) Handles txtIndImg.Click, txtIndImg.GotFocus
        txtIndImg.SelectAll()
    End Sub

    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass through. Any other Alt, Ctrl or Shift combination is suppressed, as
    ''' is any key other than digits, edit and arrow keys, or minus.
    ''' </summary>
    Private Sub txtIndImg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIndImg.KeyDown
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub
        'Disabilita CONTROL E SHIFT e ALT
        If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True
        If ((e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) AndAlso
            (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) AndAlso
            e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.Delete AndAlso
            e.KeyCode <> Keys.Home AndAlso e.KeyCode <> Keys.End AndAlso
            e.KeyCode <> Keys.Insert AndAlso e.KeyCode <> Keys.Left AndAlso
            e.KeyCode <> Keys.Right) And e.KeyCode <> Keys.OemMinus Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtIndImg_TextChanged(sender As Object, e As EventArgs) Handles txtIndImg.TextChanged
        ' Clamps the typed index to the active list and shows that image; changes made by the code
        ' itself are ignored through FlgOnLoad.
        If FlgOnLoad Then Exit Sub
        Dim MaxRange As Int64
        ' Clearing the box counts as 0 and raises TextChanged again with that value.
        If txtIndImg.Text = String.Empty Then txtIndImg.Text = "0"
        'esorbita compreso
        If (frmVariabile.cmbTipoVar.Text = "OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ANI_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "MOVING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "ROTATING_OBJ") OrElse
            (frmVariabile.cmbTipoVar.Text = "BIT_OBJ" And rbBit1.Checked) Then
            If ArrPicV Is Nothing Then Exit Sub
            MaxRange = ArrPicV.Count - 1
        Else
            If ArrPicF Is Nothing Then Exit Sub
            MaxRange = ArrPicF.Count - 1
        End If
        Dim Valore As Int64
        ' Text that is not a number, or a negative value, becomes 0, and values above the last
        ' index are capped. With 3 images, "7" becomes 2; with an empty list the cap is -1.
        If Not Int64.TryParse(txtIndImg.Text, Valore) OrElse Valore < 0 Then Valore = 0
        If Valore > MaxRange Then Valore = MaxRange
        ' The corrected value is written back and selected; this raises TextChanged again, which
        ' then sees a matching text and shows the same image.
        If txtIndImg.Text <> Valore.ToString Then
            txtIndImg.Text = Valore.ToString
            txtIndImg.SelectAll()
        End If
        ' Navigation by index reuses the cache like the arrow buttons.
        IdPic = CInt(Valore)
        FlgLoadImg = False
        CaricaImmagini(IdPic)
    End Sub

End Class
