Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Graphic and text pages: drawing tools, object editors, variables on pages, typing, print preview.</summary>
Public Class Pagine
    ''' <summary>Text typed into the dialog that asks for one (InputBox, frmInputTesto).</summary>
    Public Shared Testo As String = "ABC"
    Public Shared Si As Boolean = True

    Private Shared Function Tutti(F As Control) As List(Of Control)
        Dim L As New List(Of Control) From {F}
        For Each C As Control In F.Controls : L.AddRange(Tutti(C)) : Next
        Return L
    End Function

    ''' <summary>A mouse press/move/release on a control, as its handlers receive it.</summary>
    Public Shared Sub Mouse(C As Control, Metodo As String, X As Integer, Y As Integer, Optional Clic As Integer = 1)
        C.GetType().GetMethod(Metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {New MouseEventArgs(MouseButtons.Left, Clic, X, Y, 0)})
    End Sub

    ''' <summary>Drags on the page canvas from (X0,Y0) to (X1,Y1), page pixels.</summary>
    Public Shared Sub Trascina(X0 As Integer, Y0 As Integer, X1 As Integer, Y1 As Integer)
        Dim P = LogicPaint.My.MyProject.Forms.MDIMain.picPagineGraph
        Mouse(P, "OnMouseDown", CInt(X0 * nZoom), CInt(Y0 * nZoom))
        Mouse(P, "OnMouseMove", CInt(X1 * nZoom), CInt(Y1 * nZoom))
        Mouse(P, "OnMouseUp", CInt(X1 * nZoom), CInt(Y1 * nZoom))
    End Sub

    ''' <summary>Answers the dialogs as a user accepting them: types Testo into a text prompt, saves a new variable,
    ''' picks the last variable offered, presses Yes (when Si) and OK.</summary>
    Public Shared Function Rispondi(F As Form) As Boolean
        ' A form hidden and shown again within one step of the scenario gets answered again.
        AddHandler F.VisibleChanged, Sub() If Not F.Visible Then F.Tag = Nothing
        If TypeOf F Is LogicPaint.frmInputTesto Then DirectCast(F, LogicPaint.frmInputTesto).txtTesto.Text = Testo
        If TypeOf F Is LogicPaint.frmMenuTendina Then DirectCast(F, LogicPaint.frmMenuTendina).txtTitolo1.Text = Testo
        If TypeOf F Is LogicPaint.frmVariabile Then
            Dim V = DirectCast(F, LogicPaint.frmVariabile)
            If V.txtIndirizzoVar.Visible AndAlso V.txtIndirizzoVar.Text = "" Then V.txtIndirizzoVar.Text = "10"
            V.tsbSalva.PerformClick()
            Return True
        End If
        If TypeOf F Is LogicPaint.frmSceltaVariabile Then
            Dim S = DirectCast(F, LogicPaint.frmSceltaVariabile)
            If S.lwVariabili.Items.Count > 0 Then S.lwVariabili.Items(S.lwVariabili.Items.Count - 1).Selected = True
        End If
        Dim Ok = F.GetType().GetProperty("btnOK", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        If Ok IsNot Nothing Then DirectCast(Ok.GetValue(F), Control).GetType().GetMethod("PerformClick").Invoke(Ok.GetValue(F), Nothing) : Return True
        Dim Pulsanti = Tutti(F).OfType(Of Button)()
        Dim B = Pulsanti.FirstOrDefault(Function(X) X.Text.Replace("&", "") = If(Si, "Yes", "No"))
        If B Is Nothing AndAlso Tutti(F).OfType(Of TextBox).Any() Then
            Tutti(F).OfType(Of TextBox).First().Text = Testo
            B = Pulsanti.FirstOrDefault(Function(X) X.Text.Replace("&", "") = "OK")
        End If
        If B Is Nothing Then Return False
        B.PerformClick()
        Return True
    End Function

    Private Shared Function Oggetti() As List(Of LogicPaint.StrutturaOggetto)
        Return PaginaGraph(IdPag).Oggetto
    End Function

    ''' <summary>Each shape tool adds its object where the mouse drags, and the page image shows it.</summary>
    <Fact>
    Public Sub StrumentiDisegnanoDoveSiTrascina()
        Dim R = Programma.Esegui(AddressOf ScenarioStrumenti)
        Assert.Equal("3:10,10,60,30|4:90,20,40,40|5:160,20,40,40|6:10,50,50,20|7:70,50,50,20|10:130,50,50,20", R("oggetti"))
        Assert.Equal("True|True|True|False", R("pixel"))
    End Sub

    Public Shared Sub ScenarioStrumenti()
        Programma.NuovoProgetto("GTS_240")
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsmToolLinea.PerformClick() : Trascina(10, 10, 60, 30)
                               M.tsmToolCerchioVuoto.PerformClick() : Trascina(110, 40, 122, 56)
                               M.tsmToolCerchioPieno.PerformClick() : Trascina(180, 40, 192, 56)
                               M.tsmToolRettangoloVuoto.PerformClick() : Trascina(10, 50, 60, 70)
                               M.tsmToolRettangoloPieno.PerformClick() : Trascina(70, 50, 120, 70)
                               M.tsmToolCornice.PerformClick() : Trascina(130, 50, 180, 70)
                               Programma.Ris("oggetti", String.Join("|", Oggetti().Select(Function(O) O.Tipo & ":" & O.X & "," & O.Y & "," & O.Width & "," & O.Height)))
                               Dim Img = DirectCast(M.picPagineGraph.Image, Bitmap)
                               Dim Nero = Function(X As Integer, Y As Integer) Img.GetPixel(CInt(X * nZoom), CInt(Y * nZoom)).ToArgb = LogicPaint.My.Settings.ForeColor_BW.ToArgb
                               ' Middle of the line, centre of the filled circle, inside the filled rectangle; inside the empty one.
                               Programma.Ris("pixel", Nero(35, 20) & "|" & Nero(180, 40) & "|" & Nero(95, 60) & "|" & Nero(35, 60))
                           End Sub
    End Sub

    ''' <summary>The text tool asks for the text where it is clicked; a double-click on the text opens the same editor,
    ''' and the changed text replaces it on the page.</summary>
    <Fact>
    Public Sub TestoSiInserisceESiModificaColDoppioClic()
        Dim R = Programma.Esegui(AddressOf ScenarioTesto)
        Assert.Equal("2 ABC 24,16", R("nuovo"))
        Assert.Equal("1 XYZ", R("modificato"))
    End Sub

    Public Shared Sub ScenarioTesto()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(AddressOf Rispondi)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsmToolTesto.PerformClick() : Trascina(25, 17, 25, 17)
                               Dim O = Oggetti()(0)
                               Programma.Ris("nuovo", O.Tipo & " " & O.Testo(SelLang).Testo & " " & O.X & "," & O.Y)
                               M.tsmToolCursore.PerformClick() : Testo = "XYZ"
                               For Each Evento In {"OnMouseDown", "OnMouseUp", "OnMouseDoubleClick"}
                                   Mouse(M.picPagineGraph, Evento, CInt((O.X + 2) * nZoom), CInt((O.Y + 2) * nZoom))
                               Next
                               Programma.Ris("modificato", Oggetti().Count & " " & Oggetti()(0).Testo(SelLang).Testo)
                           End Sub
    End Sub

    ''' <summary>The variable list adds a variable named in the prompt, refuses an empty name (nothing added),
    ''' the variable tool drops it on the page, and deleting it after Yes also takes its object off the page.</summary>
    <Fact>
    Public Sub ElencoVariabiliAggiungeRifiutaNomeVuotoECancella()
        Dim R = Programma.Esegui(AddressOf ScenarioVariabili)
        Assert.Equal("1 VAR_A", R("aggiunta"))
        Assert.Equal("1", R("vuoto"))
        Assert.Equal("11 0 48,24", R("sulla pagina"))
        Assert.Equal("0 0", R("cancellata"))
    End Sub

    Public Shared Sub ScenarioVariabili()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(AddressOf Rispondi)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Testo = "VAR_A" : M.btnAggiungiVar.PerformClick()
                               Programma.Ris("aggiunta", ElencoVariabili.Count & " " & ElencoVariabili(0).Nome)
                               Testo = "" : M.btnAggiungiVar.PerformClick()
                               Programma.Ris("vuoto", ElencoVariabili.Count)
                               M.tsmToolVariabile.PerformClick() : Trascina(50, 25, 50, 25)
                               Dim O = Oggetti()(0)
                               Programma.Ris("sulla pagina", O.Tipo & " " & O.IdVar & " " & O.X & "," & O.Y)
                               M.lwVariabili.Items(0).Selected = True
                               M.btnCancellaVar.PerformClick()
                               Programma.Ris("cancellata", ElencoVariabili.Count & " " & Oggetti().Count)
                           End Sub
    End Sub

    ''' <summary>On a text terminal, typed characters go into the page text at the cursor.</summary>
    <Fact>
    Public Sub PaginaDiTestoPrendeICaratteri()
        Dim R = Programma.Esegui(AddressOf ScenarioTastiera)
        Assert.Equal("Ok", R("inizio"))
    End Sub

    Public Shared Sub ScenarioTastiera()
        Programma.NuovoProgetto("VTM_804")
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               ' Keys reach the text page while its input box has the focus, as after a click on the display.
                               Dim Limite As Date = Now.AddSeconds(5)
                               Do Until M.txtFocus.Focused OrElse Now > Limite
                                   M.Activate() : M.txtFocus.Focus() : Application.DoEvents()
                               Loop
                               For Each C As Char In "Ok"
                                   M.GetType().GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M, {New KeyPressEventArgs(C)})
                               Next
                               Programma.Ris("inizio", PaginaText(IdPag).Testo(SelLang).Substring(0, 2))
                           End Sub
    End Sub

    ''' <summary>In a project with two languages, deleting a variable from a text page (click on it, Delete, Yes) blanks
    ''' its cells in every language and leaves the rest of each language's text its own.</summary>
    <Fact>
    Public Sub VariabileCancellataDallaPaginaInDueLingue()
        Dim R = Programma.Esegui(AddressOf ScenarioVariabileDueLingue)
        Assert.Equal("1 0", R("variabili"))
        Dim Prima = CInt(R("colonne")) + 4
        ' Runs of the page text, "letter count": its own letter up to the variable, the blanked cells, its own letter after.
        Assert.Matches("^I" & Prima & " _\d+ I\d+$", R("italiano"))
        Assert.Equal(R("italiano").Replace("I", "E"), R("inglese"))
    End Sub

    Public Shared Sub ScenarioVariabileDueLingue()
        Programma.NuovoProgetto("VTM_804")
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmRichiesta Then Return False
                                  DirectCast(F, LogicPaint.frmRichiesta).txtRisposta.Text = "English"
                                  DirectCast(F, LogicPaint.frmRichiesta).btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Gestori.Add(AddressOf Rispondi)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Testo = "VAR_A" : M.btnAggiungiVar.PerformClick()
                               M.tsmAggiungiLingua.PerformClick()
                               ' Each language's page text is its own letter (the second language, English, is the one selected).
                               Dim Lunghezza = PaginaText(IdPag).Testo(0).Length
                               PaginaText(IdPag).Testo(0) = New String("I"c, Lunghezza)
                               PaginaText(IdPag).Testo(1) = New String("E"c, Lunghezza)
                               ' A click on a cell of the display moves the cursor there; keys reach the page while its input box has the focus.
                               Dim Cella = Sub(Riga As Integer, Colonna As Integer)
                                               Mouse(M.DisplayPagine, "OnMouseDown", CInt((Colonna * 16 + 2) * nZoom), CInt((Riga * 27 + 2) * nZoom))
                                               Dim Limite As Date = Now.AddSeconds(5)
                                               Do Until M.txtFocus.Focused OrElse Now > Limite
                                                   M.Activate() : M.txtFocus.Focus() : Application.DoEvents()
                                               Loop
                                           End Sub
                               ' Row 1, column 4: Enter places the variable chosen in the list there.
                               Cella(1, 4) : Programma.Premi(M, Keys.Enter)
                               Dim Messe = PaginaText(IdPag).Variabili.Count
                               ' A click on the variable selects it; Delete asks, Yes deletes it.
                               Cella(1, 4) : Programma.Premi(M, Keys.Delete)
                               Programma.Ris("variabili", Messe & " " & PaginaText(IdPag).Variabili.Count)
                               Programma.Ris("colonne", Terminale.NumCols)
                               Dim Tratti = Function(S As String) String.Join(" ", System.Text.RegularExpressions.Regex.Matches(S, "(.)\1*").Cast(Of System.Text.RegularExpressions.Match).Select(Function(X) X.Value(0).ToString.Replace(" ", "_") & X.Length))
                               Programma.Ris("italiano", Tratti(PaginaText(IdPag).Testo(0)))
                               Programma.Ris("inglese", Tratti(PaginaText(IdPag).Testo(1)))
                           End Sub
    End Sub

    ''' <summary>At zoom 50 % (the first zoom entry) the canvas is half the display and an object drawn there
    ''' keeps its page coordinates.</summary>
    <Fact>
    Public Sub ZoomMezzoDimezzaLaTela()
        Dim R = Programma.Esegui(AddressOf ScenarioZoom)
        Assert.Equal("120x64 6:20,20,40,20", R("tela"))
    End Sub

    Public Shared Sub ScenarioZoom()
        Programma.NuovoProgetto("GTS_240")
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tscZoom.SelectedIndex = 0
                               M.tsmToolRettangoloVuoto.PerformClick() : Trascina(20, 20, 60, 40)
                               Dim O = Oggetti()(0)
                               Programma.Ris("tela", M.picPagineGraph.Width & "x" & M.picPagineGraph.Height & " " & O.Tipo & ":" & O.X & "," & O.Y & "," & O.Width & "," & O.Height)
                           End Sub
    End Sub

    ''' <summary>On a 65536-colour terminal the foreground colour picked in the colour table draws the next
    ''' object: a filled rectangle in pure red (RGB565 F800, row 248 of the table).</summary>
    <Fact>
    Public Sub PaginaAColoriDisegnaColColoreScelto()
        Dim R = Programma.Esegui(AddressOf ScenarioColori)
        Assert.Equal("7 FFFF0000 FFFF0000", R("rosso"))
    End Sub

    Public Shared Sub ScenarioColori()
        Programma.NuovoProgetto("KS_667")
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmScelta65536Colori Then Return False
                                  Dim C = DirectCast(F, LogicPaint.frmScelta65536Colori)
                                  If Not C.dgvColori.Visible Then C.btnMoreColors.PerformClick()
                                  C.dgvColori.CurrentCell = C.dgvColori(0, 248)
                                  C.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Mouse(M.lblForeColor, "OnMouseClick", 5, 5)
                               M.tsmToolRettangoloPieno.PerformClick() : Trascina(40, 40, 100, 80)
                               Dim Img = DirectCast(M.picPagineGraph.Image, Bitmap)
                               Programma.Ris("rosso", Oggetti()(0).Tipo & " " & Oggetti()(0).ForeColor.ToArgb.ToString("X") & " " & Img.GetPixel(CInt(70 * nZoom), CInt(60 * nZoom)).ToArgb.ToString("X"))
                           End Sub
    End Sub

    ''' <summary>The drop-down menu tool (KS_667) places one menu bar across the page at the click row, with
    ''' the title typed; a second one on the same page is refused; a double-click edits the title.</summary>
    <Fact>
    Public Sub MenuATendinaUnoPerPaginaEModificabile()
        Dim R = Programma.Esegui(AddressOf ScenarioMenuTendina)
        Assert.Equal("22 0,96,320 ALFA", R("menu"))
        Assert.Contains("menu a tendina!", R("visti"))
        Assert.Equal("1 BETA", R("modificato"))
    End Sub

    Public Shared Sub ScenarioMenuTendina()
        Programma.NuovoProgetto("KS_667")
        Programma.Gestori.Add(AddressOf Rispondi)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Testo = "ALFA" : M.rbMenuTendina.Checked = True : Trascina(50, 100, 50, 100)
                               Dim O = Oggetti()(0)
                               Programma.Ris("menu", O.Tipo & " " & O.X & "," & O.Y & "," & O.Width & " " & O.ItemMenuTendina(0).TextMenu(SelLang))
                               Trascina(50, 150, 50, 150)
                               M.rbCursore.Checked = True : Testo = "BETA"
                               For Each Evento In {"OnMouseDown", "OnMouseUp", "OnMouseDoubleClick"}
                                   Mouse(M.picPagineGraph, Evento, CInt((O.X + 20) * nZoom), CInt((O.Y + 4) * nZoom))
                               Next
                               Programma.Ris("modificato", Oggetti().Count & " " & Oggetti()(0).ItemMenuTendina(0).TextMenu(SelLang))
                           End Sub
    End Sub

    ''' <summary>Cross references list the variable placed on page 0 (name, page).</summary>
    <Fact>
    Public Sub RiferimentiIncrociatiElencanoLaVariabileSullaPagina()
        Dim R = Programma.Esegui(AddressOf ScenarioRiferimenti)
        Assert.Contains("VAR_A|0", R("righe"))
    End Sub

    Public Shared Sub ScenarioRiferimenti()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmRiferimenti Then Return False
                                  Dim G = DirectCast(F, LogicPaint.frmRiferimenti).dgvRiferimenti
                                  Programma.Ris("righe", String.Join(" ", G.Rows.Cast(Of DataGridViewRow).Select(Function(Rg) String.Join("|", Rg.Cells.Cast(Of DataGridViewCell).Skip(3).Take(2).Select(Function(C) C.Value)))))
                                  F.Close()
                                  Return True
                              End Function)
        Programma.Gestori.Add(AddressOf Rispondi)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Testo = "VAR_A" : M.btnAggiungiVar.PerformClick()
                               M.tsmToolVariabile.PerformClick() : Trascina(50, 25, 50, 25)
                               M.tsmRiferimentiIncrociati.PerformClick()
                           End Sub
    End Sub

    ''' <summary>Print sends the pages to the default printer, the PDF queue that .ci/run adds, again after a preview in the
    ''' same dialog (two jobs done; the second PDF takes the first one's name): the PDF it writes holds the job's heading, the text lines (the page's name) and, in the page's picture, the filled rectangle drawn on the page
    ''' (50 x 20 dots, a black box of about 35 x 14 points).</summary>
    <Fact>
    Public Sub StampaLePagine()
        Dim Cartella As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim Inizio As Date = Date.Now.AddSeconds(-1)
        Dim Poppler = Function(Programma As String, Argomenti As String) Process.Start(New ProcessStartInfo(Programma, Argomenti) With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
        Dim Lavori = Function() Poppler("lpstat", "-W completed -o PDF").Split(ControlChars.Lf).Count(Function(L) L.StartsWith("PDF-"))
        Dim Prima As Integer = Lavori()
        Dim R = Programma.Esegui(AddressOf ScenarioStampa)
        Assert.Equal(2, Split(R("visti"), "Stampa inviata alla stampante.").Length - 1)
        Dim Pdf() As String = {}
        For Attesa = 1 To 60
            If Directory.Exists(Cartella) AndAlso Lavori() = Prima + 2 Then Pdf = Directory.GetFiles(Cartella, "*.pdf").Where(Function(F) File.GetLastWriteTime(F) >= Inizio).ToArray()
            If Pdf.Any() Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotEmpty(Pdf)
        Dim Png As String = Path.Combine(Path.GetTempPath(), "lp_stampa_" & Guid.NewGuid().ToString("N"))
        Dim Testo As String = Poppler("pdftotext", "-f 1 -l 1 """ & Pdf.Last() & """ -")
        Assert.StartsWith("Print File KERNEL - 1", Testo)
        Assert.Contains("Pagina 0 - Pag - Italiano", Testo)
        Poppler("pdftoppm", "-r 72 -f 1 -l 1 -png """ & Pdf.Last() & """ """ & Png & """")
        Array.ForEach(Pdf, AddressOf File.Delete)
        Png = Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(Png) & "*.png").Single()
        Using B As New Bitmap(Png)
            Dim Neri = (From Y In Enumerable.Range(0, B.Height), X In Enumerable.Range(0, B.Width) Where B.GetPixel(X, Y).GetBrightness() < 0.1 Select New Point(X, Y)).ToList()
            ' Inside the page's picture (its cyan background), not in the text lines
            Dim Ciano = (From Y In Enumerable.Range(0, B.Height), X In Enumerable.Range(0, B.Width) Let C = B.GetPixel(X, Y) Where C.GetSaturation() > 0.3 AndAlso Math.Abs(C.GetHue() - 180) < 1 Select New Point(X, Y)).ToList()
            Dim Quadro = Rectangle.FromLTRB(Ciano.Min(Function(P) P.X), Ciano.Min(Function(P) P.Y), Ciano.Max(Function(P) P.X), Ciano.Max(Function(P) P.Y))
            Neri = Neri.Where(Function(P) Quadro.Contains(P)).ToList()
            Dim L = Neri.Max(Function(P) P.X) - Neri.Min(Function(P) P.X) + 1, A = Neri.Max(Function(P) P.Y) - Neri.Min(Function(P) P.Y) + 1
            Assert.True(L >= 33 AndAlso L <= 38 AndAlso A >= 13 AndAlso A <= 16 AndAlso Neri.Count = L * A, L & " x " & A & ", " & Neri.Count)
        End Using
        File.Delete(Png)
    End Sub

    Public Shared Sub ScenarioStampa()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F)
                                  If TypeOf F Is LogicPaint.frmPrint Then
                                      With DirectCast(F, LogicPaint.frmPrint)
                                          .btnStampa.PerformClick() : .btnAnteprima.PerformClick() : .btnStampa.PerformClick()
                                      End With
                                      F.Close() : Return True
                                  End If
                                  ' Mono's print dialog, on the default printer
                                  If F.GetType().Name <> "DialogForm" OrElse F.AcceptButton Is Nothing Then Return False
                                  F.AcceptButton.PerformClick()
                                  F.Tag = Nothing ' shown again for the second print
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsmToolRettangoloPieno.PerformClick() : Trascina(10, 10, 60, 30)
                               M.tsmStampa.PerformClick()
                           End Sub
    End Sub

    ''' <summary>The page settings window (View menu) hides and shows again in the pages view; in the alarms view,
    ''' whose second panel the program keeps collapsed, it stays hidden when shown again.</summary>
    <Fact>
    Public Sub FinestraImpostazioniPagine()
        Dim R = Programma.Esegui(AddressOf ScenarioFinestra)
        Assert.Equal("True False|True True", R("pagine") & "|" & R("allarmi"))
    End Sub

    Public Shared Sub ScenarioFinestra()
        Programma.NuovoProgetto("GTS_240")
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Dim Nascosta = Function() CStr(DirectCast(M.SplitContainerDisplay, SplitContainer).Panel2Collapsed)
                               Dim Spenta As String
                               For Each Vista In {"pagine", "allarmi"}
                                   If Vista = "allarmi" Then LogicPaint.Funzioni_Programma.PagineAllarmiPLC(1)
                                   M.tsmImpostazioniPagine.Checked = False : Spenta = Nascosta()
                                   M.tsmImpostazioniPagine.Checked = True
                                   Programma.Ris(Vista, Spenta & " " & Nascosta())
                               Next
                           End Sub
    End Sub

    ''' <summary>Auto-link refuses a project of one page; with two pages it sets the chosen keys to change page:
    ''' the increment key of page 0 goes to page 1, the decrement key of page 1 back to page 0; Remove links, the same
    ''' window shown again, takes them off.</summary>
    <Fact>
    Public Sub AutoLinkCollegaLePagine()
        Dim R = Programma.Esegui(AddressOf ScenarioAutoLink)
        Assert.Equal("Il progetto deve contenere almeno due pagine! MAC_PAGE 1 MAC_PAGE 0", R("link"))
        Assert.Equal("MAC_NULL MAC_NULL", R("rimossi"))
    End Sub

    Public Shared Sub ScenarioAutoLink()
        Programma.NuovoProgetto("VTM_804")
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmLink Then Return False
                                  AddHandler F.VisibleChanged, Sub() If Not F.Visible Then F.Tag = Nothing
                                  Dim L = DirectCast(F, LogicPaint.frmLink)
                                  L.cmbIncrementoPagina.SelectedIndex = 0 : L.cmbDecrementoPagina.SelectedIndex = 1
                                  L.cmbPaginaIniziale.SelectedIndex = 0 : L.cmbPaginaFinale.SelectedIndex = 1
                                  L.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsbAutoLink.PerformClick()
                               Dim Rifiuto = Programma.Visti.Last()
                               M.tsbAggiungi.PerformClick() : M.tsbAutoLink.PerformClick()
                               Dim P0 = PaginaText(0).Pulsanti(0), P1 = PaginaText(1).Pulsanti(1)
                               Programma.Ris("link", Rifiuto & " " & P0.Macro(0) & " " & P0.PaginaDATA(0) & " " & P1.Macro(0) & " " & P1.PaginaDATA(0))
                               M.tsbRimuoviLink.PerformClick()
                               Programma.Ris("rimossi", P0.Macro(0) & " " & P1.Macro(0))
                           End Sub
    End Sub

    ''' <summary>Page options: an empty name is refused; a name, the password flag and the bell bottom right are kept
    ''' (attributes 1 + 48).</summary>
    <Fact>
    Public Sub OpzioniPaginaNomeEAttributi()
        Dim R = Programma.Esegui(AddressOf ScenarioOpzioniPagina)
        Assert.Equal("HOME 49", R("pagina"))
        Assert.Contains("nome", R("visti"))
    End Sub

    Public Shared Sub ScenarioOpzioniPagina()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmOpzioniPagina Then Return False
                                  Dim O = DirectCast(F, LogicPaint.frmOpzioniPagina)
                                  O.txtNomePagina.Text = "" : O.btnOK.PerformClick()
                                  O.txtNomePagina.Text = "HOME" : O.chkPassword.Checked = True : O.chkForzaLed.Checked = False : O.rbBassoDX.Checked = True
                                  O.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               LogicPaint.My.MyProject.Forms.MDIMain.tsbOpzioniPagina.PerformClick()
                               Programma.Ris("pagina", PaginaGraph(IdPag).NomePagina & " " & PaginaGraph(IdPag).Attributi)
                           End Sub
    End Sub

    ''' <summary>The touch-button tool opens the macro editor for the dragged key; its macro stays on the button.</summary>
    <Fact>
    Public Sub PulsanteTouchConMacro()
        Dim R = Programma.Esegui(AddressOf ScenarioTouch)
        Assert.Equal("17:20,20,60,30 MAC_PAGE 1", R("pulsante"))
    End Sub

    Public Shared Sub ScenarioTouch()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmMacroPulsante Then Return False
                                  Dim M = DirectCast(F, LogicPaint.frmMacroPulsante)
                                  M.cmbMacroP.SelectedItem = "MAC_PAGE" : M.txtPaginaDATAP.Text = "1"
                                  M.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsbAggiungi.PerformClick()
                               M.tsmToolPulsanteTouch.PerformClick() : Trascina(20, 20, 80, 50)
                               Dim O = Oggetti().Last()
                               Programma.Ris("pulsante", O.Tipo & ":" & O.X & "," & O.Y & "," & O.Width & "," & O.Height & " " & If(O.KeyTouch.Count > 0, O.KeyTouch(0).Macro(0) & " " & O.KeyTouch(0).PaginaDATA(0), "-"))
                           End Sub
    End Sub

    ''' <summary>Fixed symbols: after Yes the system operands get their names from Languages\Simb_Fissi_ITA.txt.</summary>
    <Fact>
    Public Sub SimboliciFissi()
        Dim R = Programma.Esegui(AddressOf ScenarioFissi)
        Assert.Equal("INIT_ENCODER", R("fisso"))
    End Sub

    Public Shared Sub ScenarioFissi()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(AddressOf Rispondi)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               ElencoOperandi(IdOperandi("SYS_03")).Simbolico = ""
                               M.tsmImpostaSimboliciFissi.PerformClick()
                               Programma.Ris("fisso", ElencoOperandi(IdOperandi("SYS_03")).Simbolico)
                           End Sub
    End Sub

    ''' <summary>Graphic alarms: a rectangle drawn on an added alarm belongs to it, and alarm options rename it.</summary>
    <Fact>
    Public Sub AllarmeGraficoDisegnoEOpzioni()
        Dim R = Programma.Esegui(AddressOf ScenarioAllarmeGrafico)
        Assert.Equal("6 ALLARME1", R("grafico"))
    End Sub

    Public Shared Sub ScenarioAllarmeGrafico()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmOpzioniPagina Then Return False
                                  Dim O = DirectCast(F, LogicPaint.frmOpzioniPagina)
                                  O.txtNomePagina.Text = "ALLARME1" : O.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               PagineAllarmiPLC(1)
                               M.tsbAggiungi.PerformClick()
                               Programma.Ris("numero", AllarmeGraph.Count & " " & IdAlr)
                               M.tsmToolRettangoloVuoto.PerformClick() : Trascina(30, 30, 60, 50)
                               M.tsbOpzioniPagina.PerformClick()
                               Dim A = AllarmeGraph(IdAlr)
                               Programma.Ris("grafico", If(A.Oggetto.Count > 0, A.Oggetto(0).Tipo.ToString, "-") & " " & A.NomeAllarme)
                           End Sub
    End Sub

    ''' <summary>A click selects an object; the width typed in its properties dialog is applied.</summary>
    <Fact>
    Public Sub ProprietaLarghezza()
        Dim R = Programma.Esegui(AddressOf ScenarioProprieta)
        Assert.Equal("80", R("larghezza"))
    End Sub

    Public Shared Sub ScenarioProprieta()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmProprieta Then Return False
                                  Dim P = DirectCast(F, LogicPaint.frmProprieta)
                                  P.txtLarghezzaG.Text = "80" : P.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.tsmToolRettangoloVuoto.PerformClick() : Trascina(10, 10, 50, 30)
                                                              M.tsmToolCursore.PerformClick() : Trascina(12, 12, 12, 12)
                               M.btnLarghezzaG.PerformClick()
                               Programma.Ris("larghezza", Oggetti()(0).Width)
                           End Sub
    End Sub

End Class
