Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_Grafiche

''' <summary>Compiling a project (pages.s20 through the toolchain stand-in in Sys_Dlc), the size check and the HTML pages.</summary>
Public Class Compila
    ''' <summary>Compile on a new project with two pages writes pages.s20 (in WorkDirectory for a terminal without PLC, in
    ''' Sys_Dlc\model for a PLC, assembled and merged by go.bat) and reports success; page 0 holds a new WORD variable,
    ''' placed with Enter on a text terminal and with the variable tool on a graphic one, where it also holds a graph
    ''' placed with the graph tool (on a new GRAPH variable), a line and a touch key.</summary>
    <Theory>
    <InlineData("VTM_804", "pages.s20")>
    <InlineData("GTS_240", "Sys_Dlc/GTS_240/pages.s20 Sys_Dlc/GTS_240/plc.s20")>
    <InlineData("KS_667", "Sys_Dlc/KS_667/pages.s20 Sys_Dlc/KS_667/user.s20")>
    <InlineData("CAN_320", "Sys_Dlc/CAN_320/pages.s20 Sys_Dlc/CAN_320/user.s20")>
    Public Sub CompilaNuovoProgettoConDuePagine(Modello As String, Files As String)
        Environment.SetEnvironmentVariable("LP_TERM", Modello)
        Environment.SetEnvironmentVariable("LP_FILES", Files)
        Dim R = Programma.Esegui(AddressOf ScenarioCompila)
        Assert.Equal(If(Modello = "VTM_804", "1", "4") & "|2|True||frmCompila", R("esito"))
        ' Page 0's header points at its table of the two page variables and at its touch key count, the key at its texts
        If Modello <> "VTM_804" Then Assert.Equal("02 01 True", R("pagina")) : Assert.Equal("1 True", R("allarmi"))
        ' Each file is new and holds data records at the terminal's page (pages.s20) or program (plc/user.s20) address
        For Each F As String In Files.Split(" "c)
            Assert.Equal("True", R(F))
        Next
    End Sub

    Public Shared Sub ScenarioCompila()
        Programma.NuovoProgetto(Environment.GetEnvironmentVariable("LP_TERM"))
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmCompila)
        Programma.Gestori.Add(AddressOf Strumenti.Rispondi) : Strumenti.CreaImmagine()
        Programma.Lavoro = Sub()
                               Dim Files As String() = Environment.GetEnvironmentVariable("LP_FILES").Split(" "c)
                               For Each F As String In Files : File.Delete(Path.Combine(WorkDirectory, F)) : Next
                               MDIMain.btnAggiungiVar.PerformClick()
                               If Terminale.Display <> "TEXT" Then
                                   MDIMain.tsmToolVariabile.PerformClick() : Pagine.Trascina(50, 25, 50, 25) : MDIMain.tsmToolGrafico.PerformClick() : Pagine.Trascina(100, 60, 180, 110) : MDIMain.tsmToolLinea.PerformClick() : Pagine.Trascina(10, 120, 60, 120)
                                   MDIMain.tsmToolPulsanteTouch.PerformClick() : Pagine.Trascina(200, 20, 260, 50)
                               Else
                                   ' A click on row 1, column 4 of the display, then Enter places the variable there.
                                   Pagine.Mouse(MDIMain.DisplayPagine, "OnMouseDown", CInt(66 * nZoom), CInt(29 * nZoom))
                                   Do Until MDIMain.txtFocus.Focused : MDIMain.Activate() : MDIMain.txtFocus.Focus() : Application.DoEvents() : Loop
                                   Programma.Premi(MDIMain, Keys.Enter)
                               End If
                               MDIMain.tsmAggiungi.PerformClick()
                               ' Two new alarms, the first with an image
                               If Terminale.Display <> "TEXT" Then PagineAllarmiPLC(1) : MDIMain.tsbAggiungi.PerformClick() : MDIMain.tsmToolImmagine.PerformClick() : Pagine.Trascina(20, 20, 20, 20) : MDIMain.tsbAggiungi.PerformClick()
                               MDIMain.tsmCompila.PerformClick()
                               Programma.Ris("esito", If(Terminale.Display = "TEXT", PaginaText(0).Variabili.Count, PaginaGraph(0).Oggetto.Count) & "|" & PaginaCount() & "|" & FlgOK & "|" & MsgCompila & "|" & Programma.Visti.Last)
                               For Each F As String In Files
                                   Dim Indirizzo As String = If(F.Contains("pages"), Terminale.Page_Addr, Terminale.Memoria(0))
                                   Programma.Ris(F, File.Exists(Path.Combine(WorkDirectory, F)) AndAlso
                                       File.ReadAllLines(Path.Combine(WorkDirectory, F)).Any(Function(L) Regex.IsMatch(L, "^S[123][0-9A-F]{2}0*" & Indirizzo.TrimStart("0"c))))
                               Next
                               If Terminale.Display = "TEXT" Then Exit Sub
                               ' Compiled page 0: the bytes PtrVars and PtrKeyS point at, and the text pointer table that the touch key's image pointer should lead to.
                               Dim C = LogicPaint.My.MyProject.Forms.frmCompila
                               Dim P = CType(GetType(LogicPaint.frmCompila).GetField("PaginaS20", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(C), List(Of LogicPaint.StrutturaPaginaS20))(0)
                               Dim S = C.TrovaDimensionePaginaGrafica(0), Org = Convert.ToInt32(P.ORG, 16)
                               ' The alarms are written back to back: the last one's pointer leads past the one before it, as written
                               Dim Campo = Function(Nome As String) GetType(LogicPaint.frmCompila).GetField(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(C)
                               Dim A = CType(Campo("AllarmeS20"), List(Of LogicPaint.StrutturaAllarmeS20))
                               Dim N = A.Count - 1, Ptr = CType(Campo("ArrayListS20"), LogicPaint.StrutturaArrayListS20).PtrAlrm
                               Programma.Ris("allarmi", A(N - 1).Oggetto.Count & " " & (Convert.ToInt32(Ptr(N), 16) - Convert.ToInt32(Ptr(N - 1), 16) = A(N - 1).Dimensione))
                               Programma.Ris("pagina", S.Substring((Convert.ToInt32(P.PtrVars, 16) - Org) * 2, 2) & " " & S.Substring((Convert.ToInt32(P.PtrKeyS, 16) - Org) * 2, 2) & " " &
                                   (S.Substring((Convert.ToInt32(P.Oggetto(3).KeyTouch(0).ImagePointer(0), 16) - Org) * 2, 8) = P.Oggetto(3).KeyTouch(0).PtrKeyText(0)))
                           End Sub
    End Sub

    ''' <summary>The size check (answered Yes: compile first) shows the program size read from the compiled plc.s20 and the
    ''' page size against the terminal's memory (GTS_240: 128 KB program, 256 KB pages); the program figure follows the
    ''' program: one rung of the instruction list, then two.</summary>
    <Fact>
    Public Sub ControllaDimensioneSegueIlProgramma()
        Dim R = Programma.Esegui(AddressOf ScenarioDimensione)
        Assert.Matches("^[1-9]\d* / 131072 Byte +\| *[1-9]\d* / 262144 Byte", R("1"))
        Dim Uno As Integer = CInt(R("1").Split(" "c)(0)), Due As Integer = CInt(R("2").Split(" "c)(0))
        Assert.True(Due > Uno, Uno & " / " & Due)
        Assert.Equal("True", R("ok"))
    End Sub

    Public Shared Sub ScenarioDimensione()
        Programma.Gestori.Add(Function(F)
                                  If TypeOf F Is LogicPaint.frmNuovo Then DirectCast(F, LogicPaint.frmNuovo).cmbProgrammazione.SelectedIndex = 1
                                  Return False
                              End Function)
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F)
                                  If TypeOf F Is LogicPaint.frmCompila Then Return True
                                  If TypeOf F Is LogicPaint.frmControllaDimensione Then
                                      Dim D = DirectCast(F, LogicPaint.frmControllaDimensione)
                                      Programma.Ris(CStr(Programma.Visti.Where(Function(V) V = D.Name).Count), D.lblDimProgramma.Text & "|" & D.lblDimPagine.Text)
                                      D.btnChiudi.PerformClick()
                                      D.Tag = Nothing                 ' the dialog is reused: answered again when it opens again
                                      Return True
                                  End If
                                  Return Rispondi(F, DialogResult.Yes)
                              End Function)
        Programma.Lavoro = Sub()
                               Dim Rung As String() = {"LD INP_00", "AND INP_01", "OUT OUT_00"}
                               For Each Lista In {Rung, Rung.Concat({"LD INP_02", "AND INP_03", "OUT OUT_01"})}
                                   MDIMain.rtbListaIstruzioni.Text = String.Join(vbLf, Lista.Concat({"END", "SBR INITIALIZE", "ENDSBR"}))
                                   MDIMain.tsmControllaDimensione.PerformClick()
                               Next
                               Programma.Ris("ok", FlgOK)
                           End Sub
    End Sub

    ''' <summary>A ladder rung whose contact is open to the right stops the compile before the toolchain, with the
    ''' network, row and column in the error box.</summary>
    <Fact>
    Public Sub LadderConErroreFermaLaCompilazione()
        Dim R = Programma.Esegui(AddressOf ScenarioLadderErrato)
        Assert.Equal("False|Net.0 : 'Programma principale' : componente non collegato - Riga : 0 - Colonna : 0 !|False", R("esito"))
        Assert.EndsWith("| frmCompila | " & R("esito").Split("|"c)(1), R("visti"))
    End Sub

    Public Shared Sub ScenarioLadderErrato()
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmCompila)
        Programma.Lavoro = Sub()
                               Dim Plc As String = Path.Combine(SysDlcDirectory, "GTS_240", "plc.plc")
                               File.Delete(Plc)
                               With Network(0).Componenti(0)(0)
                                   .Strumento = 1 : .Indirizzo = "INP_00" : .Contact_Left = True : .Contact_Right = True
                               End With
                               MDIMain.tsmCompila.PerformClick()
                               Programma.Ris("esito", FlgOK & "|" & MsgCompila & "|" & File.Exists(Plc))
                           End Sub
    End Sub

    ''' <summary>An instruction list the PLC compiler rejects: the compiler's error file names the line, and the
    ''' compile reports that line.</summary>
    <Fact>
    Public Sub ErroreDelCompilatorePlcRiportaLaRiga()
        Dim R = Programma.Esegui(AddressOf ScenarioListaErrata)
        Assert.Equal("False|Errore! plc.plc(2): FOO OUT_01 : unknown instruction 'FOO'", R("esito"))
    End Sub

    Public Shared Sub ScenarioListaErrata()
        ' New project with instruction-list programming (second choice of frmNuovo)
        Programma.Gestori.Add(Function(F)
                                  If TypeOf F Is LogicPaint.frmNuovo Then DirectCast(F, LogicPaint.frmNuovo).cmbProgrammazione.SelectedIndex = 1
                                  Return False
                              End Function)
        Programma.NuovoProgetto("GTS_240")
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmCompila)
        Programma.Lavoro = Sub()
                               MDIMain.rtbListaIstruzioni.Text = String.Join(vbLf, {"LD INP_00", "FOO OUT_01", "END", "SBR INITIALIZE", "ENDSBR"})
                               MDIMain.tsmCompila.PerformClick()
                               Programma.Ris("esito", FlgOK & "|" & MsgCompila)
                           End Sub
    End Sub

    ''' <summary>Pages whose images don't fit the terminal's page memory (KS_667: three 320x240 65536-colour images,
    ''' 460 KB, in 384 KB): the linker's error is the compile's error.</summary>
    <Fact>
    Public Sub PagineOltreLaMemoriaSonoUnErrore()
        Dim R = Programma.Esegui(AddressOf ScenarioMemoria, 300)
        Assert.Matches("^False\|Errore! .*h8300-hms-ld: region rom is full \(pages.s20 section .text\)$", R("esito"))
    End Sub

    Public Shared Sub ScenarioMemoria()
        Programma.NuovoProgetto("KS_667")
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmCompila)
        Programma.Lavoro = Sub()
                               For I As Integer = 0 To 2
                                   If I > 0 Then MDIMain.tsmAggiungi.PerformClick()
                                   Dim Ogg As New StrutturaOggetto With {.Tipo = 12, .Modo = "DEL", .Width = 320, .Height = 240,
                                       .IdVar = TrovaIdImmagine(ConvertiBmpPixel(New Bitmap(320, 240).Pulita(Color.FromArgb(I * 40, 90, 200))))}
                                   PaginaGraph(PaginaGraph.Count - 1).Oggetto.Add(Ogg)
                               Next
                               MDIMain.tsmCompila.PerformClick()
                               Programma.Ris("esito", FlgOK & "|" & MsgCompila)
                           End Sub
    End Sub

    ''' <summary>A colour terminal below 65536 colours (CAN_320, 256): the colour table opens from the menu and gives each
    ''' colour its 8-bit code, the code the compile writes for that colour's pixels (a red 4x1 image in pages.s20). The
    ''' image, the page's last object, gets the address of its compiled picture as its pointer.</summary>
    <Fact>
    Public Sub TabellaColoriACodici8Bit()
        Dim R = Programma.Esegui(AddressOf ScenarioColori)
        Assert.Equal("B4|True", R("tabella") & "|" & R("compilata"))
        Assert.NotEqual("00000000", R("puntatore").Split("|"c)(0))
        Assert.Equal(R("puntatore").Split("|"c)(1), R("puntatore").Split("|"c)(0))
        Assert.Equal("frmSceltaIniziale | frmNuovo | frmOpzioniProgetto |  | frmCompila", R("visti"))   ' no error box on the way
    End Sub

    Public Shared Sub ScenarioColori()
        Programma.NuovoProgetto("CAN_320")
        Programma.Gestori.Add(Function(F)
                                  If TypeOf F Is LogicPaint.frmCompila Then Return True
                                  If Not TypeOf F Is LogicPaint.frmTabellaColori Then Return False
                                  Dim Righe = F.Controls.OfType(Of DataGridView).First().Rows.Cast(Of DataGridViewRow)
                                  Programma.Ris("tabella", Righe.First(Function(Riga) CStr(Riga.Cells(1).Value) = "255, 0, 0").Cells(2).Value)
                                  F.Close()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Programma.Ris("tabella", "-")
                               MDIMain.tsmTabellaColori.PerformClick()
                               PaginaGraph(0).Oggetto.Add(New StrutturaOggetto With {.Tipo = 12, .Modo = "DEL", .Width = 4, .Height = 1,
                                   .IdVar = TrovaIdImmagine(ConvertiBmpPixel(New Bitmap(4, 1).Pulita(Color.Red)))})
                               MDIMain.tsmCompila.PerformClick()
                               Dim Righe = File.ReadAllLines(Path.Combine(SysDlcDirectory, "CAN_320", "pages.s20")).Where(Function(L) L.StartsWith("S2"))
                               Programma.Ris("compilata", String.Concat(Righe.Select(Function(L) L.Substring(10, L.Length - 12))).Contains("00040001B4B4B4B4"))
                               Dim Img = PaginaGraph(0).Oggetto.Last()
                               Programma.Ris("puntatore", Img.ptrObjPagina & "|" & ImgCompilate(Img.IdVar).ORG.PadLeft(8, "0"c))
                           End Sub
    End Sub

    ''' <summary>HTML pages: Create writes index.html (with the table's title) under Html\fs, Compile turns Html\fs into
    ''' Html\Obj\fsdata.s20 (makefsdata, cc1, as, ld, elf2mot), which holds the page.</summary>
    <Fact>
    Public Sub PagineHtmlCreateECompilate()
        Dim R = Programma.Esegui(AddressOf ScenarioHtml)
        Assert.Equal("True|True|Compilazione completata", R("esito"))
    End Sub

    Public Shared Sub ScenarioHtml()
        Programma.NuovoProgetto("KS_667")
        Programma.Gestori.Add(AddressOf PagineHtml)
        Programma.Lavoro = Sub()
                               Dim S20 As String = Path.Combine(WorkDirectory, "Html", "Obj", "fsdata.s20")
                               File.Delete(S20)
                               MDIMain.tsmCreaPagineHTML.PerformClick()
                               Dim Indice As String = Path.Combine(WorkDirectory, "Html", "fs", "index.html")
                               Dim Creata As Boolean = File.Exists(Indice) AndAlso File.ReadAllText(Indice).Contains("<title>Caldaia nord</title>")
                               MDIMain.tsmCompilaPagineHTML.PerformClick()
                               Programma.Ris("esito", Creata & "|" & (File.Exists(S20) AndAlso Dati(S20).Contains("<title>Caldaia nord</title>")) & "|" & Programma.Visti.Last)
                           End Sub
    End Sub

    ''' <summary>HTML pages created and compiled, then sent over TCP (FlgTx=6): the stand-in's flash holds fsdata.s20.</summary>
    <Fact>
    Public Sub PagineHtmlInviateAlTerminale()
        Dim R = ConTerminale(AddressOf ScenarioHtmlInvia)
        Assert.Equal("True", R("ok"))
        Assert.Equal(R("compilato"), R("flash"))
    End Sub

    Public Shared Sub ScenarioHtmlInvia()
        ProgettoRemoto()
        Programma.Gestori.Add(AddressOf PagineHtml)
        Programma.Lavoro = Sub()
                               MDIMain.tsmCreaPagineHTML.PerformClick()
                               MDIMain.tsmCompilaPagineHTML.PerformClick()
                               MDIMain.tsmTxPagineHTML.PerformClick()
                               Programma.Ris("ok", FlgOK)
                               PrimoRecord(Path.Combine(WorkDirectory, "Html", "Obj", "fsdata.s20"))
                           End Sub
    End Sub

    ''' <summary>Font manager, Send fonts [F1] over the serial link (KS_667): the fonts compiled by go_font.bat reach the
    ''' stand-in's flash (the font area at 080E0000, led by the Fonts record), after the user confirms the fonts question.</summary>
    <Fact>
    Public Sub InviaFontAlTerminale()
        Dim R = ConTerminale(AddressOf ScenarioFont)
        Assert.Equal("True", R("ok"))
        Assert.StartsWith("080E0000|466F6E7473", R("compilato"))
        Assert.Equal(R("compilato"), R("flash"))
    End Sub

    Public Shared Sub ScenarioFont()
        ProgettoRemoto(False)
        Programma.Gestori.Add(Function(F)
                                  Dim G = TryCast(F, LogicPaint.frmGestioneFont)
                                  If G Is Nothing Then Return Rispondi(F, DialogResult.Yes)
                                  ' The manager also opens when the project is made: closed there, answered again from the menu
                                  If Programma.Visti.Where(Function(V) V = G.Name).Count = 1 Then G.Tag = Nothing Else G.btnInviaFont.PerformClick() : Programma.Ris("ok", FlgOK)
                                  G.btnEsci.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               MDIMain.tsmGestioneFont.PerformClick()
                               PrimoRecord(Path.Combine(SysDlcDirectory, "KS_667", "user_font.s20"))
                           End Sub
    End Sub

    ''' <summary>Input simulator over TCP (KS_667): INP_00 driven by the simulator, on in step 1; Start compiles with the
    ''' step table in simul.asm and sends the program, whose SIMULATION table the stand-in's flash then holds; the debugger opens.</summary>
    <Fact>
    Public Sub SimulatoreInviaLaTabella()
        Dim R = ConTerminale(AddressOf ScenarioSimulatore)
        Assert.Equal("True|True", R("ok"))
        Assert.Equal("0001|0000000100000000", R("simulazione"))
    End Sub

    Public Shared Sub ScenarioSimulatore()
        ProgettoRemoto()
        Programma.Gestori.Add(Function(F)
                                  If TypeOf F Is LogicPaint.frmDebug Then Programma.Ris("debug", True) : F.Close() : Return True
                                  If Not TypeOf F Is LogicPaint.frmSimul Then Return Rispondi(F, DialogResult.No)
                                  Dim Griglia = F.Controls.OfType(Of DataGridView).First()
                                  Griglia(1, 0).Value = True : Griglia(3, 0).Value = True
                                  Dim Pulsanti = F.Controls.OfType(Of FlowLayoutPanel).First().Controls.OfType(Of Button)
                                  Pulsanti.Last().PerformClick()                  ' Start
                                  Programma.Ris("ok", FlgOK & "|" & Programma.Visti.Contains("frmDebug"))
                                  Pulsanti.First().PerformClick()                 ' Close
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               MDIMain.tsmSimulatore.PerformClick()
                               Dim Mappa As String = File.ReadAllText(Path.Combine(SysDlcDirectory, "KS_667", "plc.map"))
                               Dim Indirizzo As String = Regex.Match(Mappa, "0x0*([0-9a-f]{8})\s+SIMUL_CFG").Groups(1).Value.ToUpper
                               FlgRemote = True
                               LogicPaint.SerRem.ConnessioneRemota(False)
                               ' SIMUL_CFG: inputs, steps, masks of 000..063 (the first holds the driven inputs), then SIMULATION, a word per step
                               Dim Maschera As String = Chiedi("00q" & (Convert.ToInt64(Indirizzo, 16) + 4).ToString("X8") & "01")
                               Dim Passi As String = Chiedi("00q" & (Convert.ToInt64(Indirizzo, 16) + 12).ToString("X8") & "04")
                               LogicPaint.SerRem.ChiudiCom()
                               Programma.Ris("simulazione", Maschera & "|" & Passi)
                           End Sub
    End Sub

    ''' <summary>Answers the HTML dialogs: table 0 edited with the title "Caldaia nord" and created; message boxes get Yes.</summary>
    Private Shared Function PagineHtml(F As Form) As Boolean
        If TypeOf F Is LogicPaint.frmNumTabHTML Then
            Dim H = DirectCast(F, LogicPaint.frmNumTabHTML)
            H.btnModificaTab_0.PerformClick()
            H.btnCrea.PerformClick()
            H.btnEsci.PerformClick()
        ElseIf TypeOf F Is LogicPaint.frmCreaPagineHTML Then
            Dim C = DirectCast(F, LogicPaint.frmCreaPagineHTML)
            C.txtTitoloHTML.Text = "Caldaia nord"
            C.btnEsci.PerformClick()
        Else
            Return Rispondi(F, DialogResult.Yes)
        End If
        Return True
    End Function

    ''' <summary>Parent side: runs the scenario with the stand-in terminal up on a free port (LP_PORTA), then stops it.</summary>
    Private Shared Function ConTerminale(Scenario As Action) As Dictionary(Of String, String)
        Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        L.Start() : Dim Porta As Integer = CType(L.LocalEndpoint, Net.IPEndPoint).Port : L.Stop()
        Dim Cartella As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        Dim Info As New ProcessStartInfo("bash", $"""{Cartella}/../../../../stubs/Terminal/start.sh"" {Porta} ""{Cartella}""") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using T As Process = Process.Start(Info)
            Try
                T.StandardOutput.ReadLine()                                 ' waits until the stand-in is up
                Environment.SetEnvironmentVariable("LP_PORTA", Porta.ToString)
                Return Programma.Esegui(Scenario, 200)
            Finally
                T.Kill()
            End Try
        End Using
    End Function

    ''' <summary>Child side: a new KS_667 project whose terminal address is the stand-in's, sent over TCP (else over COM1,
    ''' the stand-in's pty); the program's compile and transfer windows run to their end.</summary>
    Private Shared Sub ProgettoRemoto(Optional Remoto As Boolean = True)
        Programma.Gestori.Add(Function(F)
                                  Dim O = TryCast(F, LogicPaint.frmOpzioniProgetto)
                                  If O Is Nothing Then Return False
                                  O.txtIPAddr0.Text = "127" : O.txtIPAddr1.Text = "0" : O.txtIPAddr2.Text = "0" : O.txtIPAddr3.Text = "1"
                                  O.txtPorta.Text = Environment.GetEnvironmentVariable("LP_PORTA")
                                  O.btnOK.PerformClick()
                                  LogicPaint.My.MySettings.Default.SerRem = Remoto
                                  LogicPaint.My.MySettings.Default.PortaComPC = 0
                                  Return True
                              End Function)
        Programma.NuovoProgetto("KS_667")
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmCompila OrElse TypeOf F Is LogicPaint.frmTrasmetti OrElse TypeOf F Is LogicPaint.frmWait)
    End Sub

    ''' <summary>Reports the address and data of the first S3 record of File ("compilato") and the same words read back from
    ''' the stand-in's flash over TCP ("flash").</summary>
    Private Shared Sub PrimoRecord(Nome As String)
        Dim Rec As String = File.ReadAllLines(Nome).First(Function(X) X.StartsWith("S3"))
        Dim Dati As String = Rec.Substring(12, (Rec.Length - 14) And Not 3)
        Programma.Ris("compilato", Rec.Substring(4, 8) & "|" & Dati)
        FlgRemote = True
        LogicPaint.SerRem.ConnessioneRemota(False)
        Programma.Ris("flash", Rec.Substring(4, 8) & "|" & Chiedi("00q" & Rec.Substring(4, 8) & (Dati.Length \ 4).ToString("X2")))
        LogicPaint.SerRem.ChiudiCom()
    End Sub

    ''' <summary>Sends a frame on the open TCP link through the program's SendString and returns the reply's payload.</summary>
    Private Shared Function Chiedi(Comando As String) As String
        Dim Risposta As String = LogicPaint.SerRem.SendString(ChrW(2) & Comando & LogicPaint.SerRem.CalcolaCheck(Comando) & ChrW(3))
        Return If(Risposta.Length >= 4, Risposta.Substring(1, Risposta.Length - 4), Risposta)
    End Function

    Private Shared ReadOnly Property MDIMain As LogicPaint.MDIMain
        Get
            Return LogicPaint.My.MyProject.Forms.MDIMain
        End Get
    End Property

    Private Shared Function PaginaCount() As Integer
        Return If(Terminale.Display = "TEXT", PaginaText.Count, PaginaGraph.Count)
    End Function

    ''' <summary>Clicks the button of a message box that gives Risposta.</summary>
    Public Shared Function Rispondi(F As Form, Risposta As DialogResult) As Boolean
        Dim B As Button = F.Controls.OfType(Of Button).FirstOrDefault(Function(X) X.Text.Replace("&", "") = Risposta.ToString)
        If B Is Nothing Then Return False
        B.PerformClick()
        Return True
    End Function

    ''' <summary>The data bytes of an S-record file as text.</summary>
    Private Shared Function Dati(Nome As String) As String
        Dim B As New List(Of Byte)
        For Each L As String In File.ReadAllLines(Nome).Where(Function(X) X.StartsWith("S3"))
            For I As Integer = 12 To L.Length - 3 Step 2 : B.Add(Convert.ToByte(L.Substring(I, 2), 16)) : Next
        Next
        Return System.Text.Encoding.ASCII.GetString(B.ToArray)
    End Function
End Class

Friend Module Immagini
    <Runtime.CompilerServices.Extension>
    Function Pulita(B As Bitmap, C As Color) As Bitmap
        Using G As Graphics = Graphics.FromImage(B) : G.Clear(C) : End Using
        Return B
    End Function
End Module
