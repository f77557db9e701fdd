Option Compare Text

' Print page handler of frmPrint: the parts of the project chosen in the dialog, page after page.
Partial Class frmPrint

    ' Lines (String) and pictures (Image) of the job, built when its first page is printed.
    Private Elementi As New List(Of Object)

    ''' <summary>
    ''' Called once per printed or previewed page; the fields i, y, FaseStampa and CntPage carry
    ''' across calls, so each page resumes at the element where the previous one stopped.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' FaseStampa 0 means no job is in progress, so Elementi is rebuilt; setting it to 1 makes
        ' the later pages of the same job reuse that list from index i.
        If FaseStampa = 0 Then
            lblAttendere.Visible = True : lblAttendere.Refresh()
            PreparaStampa()
            lblAttendere.Visible = False
            FaseStampa = 1 : i = 0
        End If
        AreaDisponibile = e.MarginBounds
        ' Mono's print surface places, wraps and measures text in points whatever the page unit, but clips it to its box in the
        ' page unit: in hundredths of an inch each line fell outside its box. There the page is drawn in points scaled to hundredths.
        If Not PrintDocument.PrintController.IsPreview AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.PageUnit = GraphicsUnit.Point : e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        ' Both fonts are created and released on each page.
        Using Carattere As New Font(FontFamily.GenericMonospace, 9), Grassetto As New Font(FontFamily.GenericMonospace, 9, FontStyle.Bold)
            e.Graphics.DrawString(PrintDocument.DocumentName & " - " & CntPage.ToString, Grassetto, Brushes.Black, AreaDisponibile.Left, AreaDisponibile.Top)
            ' The body starts two bold line heights under the header; Inizio keeps that start, so
            ' the later y > Inizio checks tell whether anything has been drawn on this page yet.
            y = CInt(AreaDisponibile.Top + 2 * Grassetto.GetHeight(e.Graphics))
            Dim Inizio As Integer = y
            ' The loop ends when every element is drawn or when one does not fit; i then still
            ' points at that element, so the next page begins with it.
            Do While i < Elementi.Count
                If TypeOf Elementi(i) Is Image Then
                    ' A picture is shrunk to fit the page, and goes to the next page if it does not fit here.
                    Dim Img As Image = CType(Elementi(i), Image)
                    ' The scale uses the whole body height from Inizio, not the space left, so a
                    ' picture always fits on a fresh page. Example: body 650 wide and 900 high,
                    ' picture 1300x600: Min(0.5, 1.5) = 0.5, then Min(1.0, 0.5) = 0.5, and it is
                    ' drawn at 650x300.
                    Dim Scala As Double = Math.Min(1.0, Math.Min(AreaDisponibile.Width / Img.Width, (AreaDisponibile.Bottom - Inizio) / Img.Height))
                    ' Only an element that is not first on the page can be deferred; the first one
                    ' is always drawn, so a page is never left empty while elements remain.
                    If y > Inizio AndAlso y + Img.Height * Scala > AreaDisponibile.Bottom Then Exit Do
                    e.Graphics.DrawImage(Img, AreaDisponibile.Left, y, CSng(Img.Width * Scala), CSng(Img.Height * Scala))
                    ' One text line of space follows each picture.
                    y += CInt(Img.Height * Scala + Carattere.GetHeight(e.Graphics))
                Else
                    ' An empty element becomes a space so that a blank line still measures as one
                    ' line of height.
                    Dim Riga As String = If(CStr(Elementi(i)) = String.Empty, " ", CStr(Elementi(i)))
                    ' The box is limited to the height left on the page, and with LineLimit only
                    ' whole lines count, so Characters_Fitted is below the length when the text
                    ' would be cut at the bottom.
                    DimensioniTesto = e.Graphics.MeasureString(Riga, Carattere, New SizeF(AreaDisponibile.Width, AreaDisponibile.Bottom - y), CustomFormat, Characters_Fitted, Line_Filled)
                    ' A line that would be cut moves to the next page, unless nothing has been
                    ' drawn yet on this one.
                    If y > Inizio AndAlso Characters_Fitted < Riga.Length Then Exit Do
                    ' Title blocks start with LINEA_DIVISORIA and print in bold.
                    e.Graphics.DrawString(Riga, If(Riga.StartsWith(LINEA_DIVISORIA), Grassetto, Carattere), Brushes.Black, New RectangleF(AreaDisponibile.Left, y, AreaDisponibile.Width, DimensioniTesto.Height), CustomFormat)
                    y += CInt(Math.Ceiling(DimensioniTesto.Height))
                End If
                i += 1
            Loop
        End Using
        e.HasMorePages = i < Elementi.Count
        CntPage += 1
        ' Ready for the next preview or print.
        If Not e.HasMorePages Then FaseStampa = 0 : CntPage = 1
    End Sub

    ''' <summary>Fills Elementi with what the check boxes, ranges and languages of the dialog select.</summary>
    Private Sub PreparaStampa()
        ' Clearing stops a new preview or print from appending to the previous job.
        Elementi.Clear()
        ' LineLimit lays out only complete lines.
        CustomFormat = New StringFormat(StringFormatFlags.LineLimit)
        ' Indexes of the checked languages, in list order. If none is checked, pages and alarms
        ' get no entries.
        Dim Lingua As New List(Of Integer)
        For l = 0 To clbLingue.Items.Count - 1
            If clbLingue.GetItemChecked(l) Then Lingua.Add(l)
        Next
        ' A text display prints rows of characters; any other display prints pictures of the pages
        ' and alarms.
        Dim Testuale As Boolean = (Terminale.Display.ToUpper = "TEXT")
        ' Rendering pages and networks changes IdPag, IdAlr, SelLang and SelectView. The editor
        ' state is saved here, together with the selection, and put back at the end.
        SaveI = IdPag : SaveJ = IdAlr : SaveL = SelLang : SaveK = SelectView
        Dim SaveSel() As Integer = OggettiSelezionati
        OggettiSelezionati = {}

        If chkInfoProgetto.Checked Then
            Titolo(ResourcesLang(18))
            Voce("File", FileName) : Voce(ResourcesLang(347), InfoAzienda) : Voce(ResourcesLang(348), InfoStabilimento) : Voce(ResourcesLang(102), InfoProgetto)
            Voce(ResourcesLang(108), InfoVersione) : Voce(ResourcesLang(349), InfoAutore) : Voce(ResourcesLang(350), InfoNote)
        End If
        If chkOpzioniProgetto.Checked Then
            Titolo(ResourcesLang(93))
            With Terminale
                Voce("Terminale", .Nome) : Voce("Display", .Display) : Voce("X x Y", .XMax & " x " & .YMax) : Voce("Col x Row", .NumCols & " x " & .NumRows)
                Voce("PLC", .Plc.ToString) : Voce(ResourcesLang(104), .Programmazione.ToString) : Voce(ResourcesLang(155), .MainCom) : Voce("COM", .Seriali)
                Voce(ResourcesLang(17), String.Join(", ", Lingue))
            End With
        End If

        If chkPagine.Checked AndAlso cmbDaPag.SelectedIndex >= 0 Then
            Titolo(ResourcesLang(143))
            ' The range is inclusive. If the "to" index is below the "from" index, no page is
            ' printed.
            For j = cmbDaPag.SelectedIndex To cmbAPag.SelectedIndex
                For Each k In Lingua
                    Elementi.Add(ResourcesLang(15) & " " & j & " - " & If(Testuale, PaginaText(j).NomePagina, PaginaGraph(j).NomePagina) & " - " & Lingue(k))
                    If Testuale Then
                        AggiungiRighe(PaginaText(j).Testo(k))
                    Else
                        ' AggiungiImmagine draws whatever the current page, language and view are,
                        ' so they must point at page j, language k and view 0 before the call.
                        IdPag = j : SelLang = k : SelectView = 0
                        ' With a colour display the page's own background is used; otherwise the
                        ' setting is used.
                        AggiungiImmagine(If(Terminale.DisplayColori, PaginaGraph(j).ColoreSfondo, My.Settings.BackPagineG))
                    End If
                Next
                If chkMacro.Checked Then
                    Elementi.Add(ResourcesLang(298) & " :")
                    For Each P As StrutturaPulsante In If(Testuale, PaginaText(j).Pulsanti, PaginaGraph(j).Pulsanti)
                        AggiungiMacro(P.Nome, P)
                    Next
                    If Not Testuale Then
                        For Each O As StrutturaOggetto In PaginaGraph(j).Oggetto
                            ' For objects of type 17, only the first KeyTouch entry is listed.
                            If O.Tipo = 17 AndAlso O.KeyTouch.Count > 0 Then AggiungiMacro(O.KeyTouch(0).Nome, O.KeyTouch(0))
                        Next
                    End If
                End If
                ' A blank line separates consecutive pages.
                Elementi.Add(String.Empty)
            Next
        End If

        If chkAllarmi.Checked AndAlso cmbDaAlr.SelectedIndex >= 0 Then
            Titolo(ResourcesLang(144))
            For j = cmbDaAlr.SelectedIndex To cmbAAlr.SelectedIndex
                For Each k In Lingua
                    Elementi.Add(ResourcesLang(16) & " " & j & " - " & If(Testuale, AllarmeText(j).NomeAllarme, AllarmeGraph(j).NomeAllarme) & " - " & Lingue(k))
                    If Testuale Then
                        AggiungiRighe(AllarmeText(j).Testo(k))
                    Else
                        IdAlr = j : SelLang = k : SelectView = 1
                        AggiungiImmagine(If(Terminale.DisplayColori, AllarmeGraph(j).ColoreSfondo, My.Settings.BackAllarmiG))
                    End If
                Next
            Next
        End If

        If chkVariabili.Checked Then
            Titolo(ResourcesLang(470))
            For Each V As StrutturaVariabile In ElencoVariabili
                Elementi.Add(V.Nome.PadRight(START_VAL_VARS) & " " & V.TipoVar.PadRight(START_VAL_VARS) & " " & V.AreaVar & " " & V.IndirizzoVar & " [" & V.Minimo & ".." & V.Massimo & "] " & V.Descrizione)
                ' String lists are added only for STR and BIT_STR variables whose matching box is
                ' checked.
                If (chkVarStringa.Checked AndAlso V.TipoVar = "STR") OrElse (chkVarBitStr.Checked AndAlso V.TipoVar = "BIT_STR") Then
                    For Each k In Lingua
                        ' A checked language beyond the variable's own string languages is
                        ' skipped.
                        If k >= V.LingueStr.Count Then Continue For
                        For m = 0 To V.LingueStr(k).ElencoStringheV.Length - 1
                            ' The indent of START_VAL_VARS + 1 places these lines under the type
                            ' column of the variable line above.
                            Elementi.Add(Space(START_VAL_VARS + 1) & Lingue(k) & " " & m & " : " & V.LingueStr(k).ElencoStringheV(m))
                        Next
                        For m = 0 To V.LingueStr(k).ElencoStringheF.Length - 1
                            Elementi.Add(Space(START_VAL_VARS + 1) & Lingue(k) & " F" & m & " : " & V.LingueStr(k).ElencoStringheF(m))
                        Next
                    Next
                End If
            Next
        End If

        If Terminale.Plc AndAlso chkPlc.Checked Then
            Titolo(GroupBoxPlc.Text)
            ' Outside programming mode the instruction listing is printed line by line; in
            ' programming mode networks are drawn as pictures.
            If Not Terminale.Programmazione Then
                For Each Riga As String In MDIMain.rtbListaIstruzioni.Lines
                    Elementi.Add(Riga)
                Next
            ElseIf cmbDaNet.SelectedIndex >= 0 Then
                For j = cmbDaNet.SelectedIndex To cmbANet.SelectedIndex
                    Elementi.Add("Network " & j & " - " & Network(j).Titolo & " " & Network(j).Commento)
                    AggiungiRete(2, j)
                Next
                If chkFunctionBlock.Checked Then
                    Titolo(ResourcesLang(1003))
                    For j = 0 To FunctionBlock.Count - 1
                        Elementi.Add(FunctionBlock(j).Nome & " - " & FunctionBlock(j).Titolo & " " & FunctionBlock(j).Commento)
                        AggiungiRete(3, j)
                    Next
                End If
            End If
            If chkSimbolico.Checked Then
                Titolo(ResourcesLang(273))
                For Each Op As StrutturaOperandi In ElencoOperandi
                    If Op.Simbolico <> String.Empty Then Elementi.Add(Op.Indirizzo.PadRight(START_VAL_VARS) & " " & Op.Simbolico.PadRight(START_VAL_VARS) & " " & Op.Commento)
                Next
            End If
        End If

        ' Puts back the editor state saved before the preparation.
        IdPag = SaveI : IdAlr = SaveJ : SelLang = SaveL : SelectView = SaveK : OggettiSelezionati = SaveSel
    End Sub

    Private Sub Voce(ByVal Etichetta As String, ByVal Valore As String)
        ' The label is padded to START_VAL_INFO so the colons line up; PadRight does not shorten a
        ' longer label.
        Elementi.Add(Etichetta.PadRight(START_VAL_INFO) & ": " & Valore)
    End Sub

    Private Sub Titolo(ByVal Testo As String)
        ' The title is one element of three lines. It is bold because it starts with
        ' LINEA_DIVISORIA, and it is measured as a single block.
        Elementi.Add(LINEA_DIVISORIA & vbNewLine & Testo & vbNewLine & LINEA_DIVISORIA)
    End Sub

    ''' <summary>Text of a text page or alarm, one row of NumCols characters per line.</summary>
    Private Sub AggiungiRighe(ByVal Testo As String)
        ' The step is NumCols, raised to at least 1. Example: NumCols 20 and 45 characters give r
        ' = 0, 20, 40, so three rows, the last holding 5 characters; Mid is 1-based, hence r + 1.
        For r = 0 To Testo.Length - 1 Step Math.Max(CInt(Terminale.NumCols), 1)
            Elementi.Add("|" & Mid(Testo, r + 1, Terminale.NumCols) & "|")
        Next
    End Sub

    ''' <summary>The current page or alarm (IdPag / IdAlr, SelectView) as the editor draws it, without grid.</summary>
    Private Sub AggiungiImmagine(ByVal Sfondo As Color)
        Dim Img As Bitmap = CType(MDIMain.DisegnaOggetti(Sfondo, Sfondo), Bitmap)
        ' The copy is cropped to the display area, XMax by YMax scaled by nZoom, or to the bitmap
        ' itself if that is smaller.
        Elementi.Add(Img.Clone(New Rectangle(0, 0, Math.Min(Img.Width, CInt(Terminale.XMax * nZoom)), Math.Min(Img.Height, CInt(Terminale.YMax * nZoom))), Img.PixelFormat))
    End Sub

    Private Sub AggiungiMacro(ByVal Nome As String, ByVal P As StrutturaPulsante)
        ' A button with no macro on either action adds no line.
        If P.Macro(0) = "MAC_NULL" AndAlso P.Macro(1) = "MAC_NULL" Then Exit Sub
        Elementi.Add("  " & Nome.PadRight(START_VAL_VARS) & " " & ResourcesLang(296) & ": " & P.Macro(0) & " " & P.PaginaDATA(0) & " " & P.ValoreBit(0) &
                     "  " & ResourcesLang(297) & ": " & P.Macro(1) & " " & P.PaginaDATA(1) & " " & P.ValoreBit(1))
    End Sub

    ''' <summary>Network (SV 2) or function block (SV 3) Id drawn cell by cell with DisegnaNetwork.</summary>
    Private Sub AggiungiRete(ByVal SV As Integer, ByVal Id As Integer)
        Dim Rete As StrutturaNetwork = If(SV = 2, Network(Id), FunctionBlock(Id))
        ' A network with no rows or columns adds no picture, but its title line has already been
        ' added.
        If Rete.Dimensione_X <= 0 OrElse Rete.Dimensione_Y <= 0 Then Exit Sub
        ' SelectView is changed here; PreparaStampa restores it at the end.
        SelectView = SV
        ' The whole network is redrawn in white and black before its cell images are read.
        DisegnaNetwork(Id, 0, 0, Rete.Dimensione_X - 1, Rete.Dimensione_Y - 1, Color.White, Color.Black, False)
        ' Cells use the editor grid's 60x30 size scaled by nZoom. Example: nZoom 1 and a 10x4
        ' network give a 600x120 bitmap.
        Dim W As Integer = CInt(60 * nZoom), H As Integer = CInt(30 * nZoom)
        Dim Img As New Bitmap(W * Rete.Dimensione_X, H * Rete.Dimensione_Y)
        Using g As Graphics = Graphics.FromImage(Img)
            g.Clear(Color.White)
            For r = 0 To Rete.Dimensione_Y - 1
                For c = 0 To Rete.Dimensione_X - 1
                    ' A cell with no image stays white.
                    If Rete.Componenti(r)(c).CompImage IsNot Nothing Then g.DrawImage(Rete.Componenti(r)(c).CompImage, c * W, r * H, W, H)
                Next
            Next
        End Using
        Elementi.Add(Img)
    End Sub

End Class
