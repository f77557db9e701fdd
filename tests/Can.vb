Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_Programma

''' <summary>Jobs reachable only on a CAN terminal (CAN_320 in Resources\Terminal.cfg: CanOpen, M91, interpreted ladder).</summary>
Public Class Can
    ''' <summary>
    ''' Collects F and every control nested under it, depth first with each parent ahead of its
    ''' children. A search can then reach text boxes and buttons inside panels or tab pages, which
    ''' F.Controls alone would not list.
    ''' </summary>
    Private Shared Function Tutti(F As Control) As List(Of Control)
        Dim L As New List(Of Control) From {F}
        For Each C As Control In F.Controls : L.AddRange(Tutti(C)) : Next
        Return L
    End Function

    ''' <summary>Answers a name prompt (InputBox) with Nome.</summary>
    Private Shared Function Nome(F As Form, Testo As String) As Boolean
        ' Takes the first text box, and the button whose text reads OK once the mnemonic ampersand
        ' is removed, so "&OK" matches too. When either is missing the form is not a name prompt,
        ' and False leaves it to the next handler.
        Dim T = Tutti(F).OfType(Of TextBox).FirstOrDefault()
        Dim B = Tutti(F).OfType(Of Button).FirstOrDefault(Function(X) X.Text.Replace("&", "") = "OK")
        If T Is Nothing OrElse B Is Nothing Then Return False
        T.Text = Testo : B.PerformClick()
        Return True
    End Function

    ' ---- 37. Project options: external variables, CAN nodes, CAN config variables ----

    ''' <summary>An external variable, a CAN node and a CAN config variable added in the project options stay in the project
    ''' through save and open; the CAN tabs show only on this terminal.</summary>
    <Fact>
    Public Sub SchedeCanRestanoNelProgetto()
        Dim R = Programma.Esegui(AddressOf ScenarioSchede)
        Assert.Equal("True|True|True", R("schede"))
        Assert.Equal("PRESSIONE|INVERTER|VELOCITA", R("dopo OK"))
        Assert.Equal("PRESSIONE|INVERTER|VELOCITA", R("riaperto"))
    End Sub

    Public Shared Sub ScenarioSchede()
        ' One name per Add click, taken in click order: the external variable gets PRESSIONE, the
        ' CAN node INVERTER and the config variable VELOCITA. That is also the order in which
        ' Leggi joins them.
        Dim Nomi As New Queue(Of String)({"PRESSIONE", "INVERTER", "VELOCITA"})
        Dim Aperte As Boolean = False
        ' Answers a prompt only once the options dialog has opened and only while names remain.
        ' The Count check keeps Dequeue from throwing on an empty queue when a later form arrives,
        ' and the options dialog itself is left to the handler below.
        Programma.Gestori.Add(Function(F) Aperte AndAlso Not TypeOf F Is LogicPaint.frmOpzioniProgetto AndAlso Nomi.Count > 0 AndAlso Nome(F, Nomi.Dequeue()))
        ' Put at the front of the handler list so the options dialog reaches this handler first.
        ' Aperte makes it act on the first showing only, so any later showing of the options falls
        ' through.
        Programma.Gestori.Insert(0, Function(F)
                                        Dim O = TryCast(F, LogicPaint.frmOpzioniProgetto)
                                        If O Is Nothing OrElse Aperte Then Return False
                                        Aperte = True
                                        ' Reads the visibility of the three CAN tab buttons before
                                        ' anything is added; the test expects all three True on
                                        ' CAN_320.
                                        Programma.Ris("schede", O.CheckButtonVarEsterne.Visible & "|" & O.CheckButtonNodiCAN.Visible & "|" & O.CheckButtonConfCAN.Visible)
                                        ' Each Add click opens a name prompt, which the handler
                                        ' above answers. The project lists therefore hold the
                                        ' three names by the time OK is pressed.
                                        O.btnAggiungiVar.PerformClick()
                                        O.btnAggiungiNodo.PerformClick()
                                        O.btnAggiungiVarConfCan.PerformClick()
                                        O.btnOK.PerformClick()
                                        Return True
                                    End Function)
        ' Creating the project shows the options dialog, so both handlers must already be in the
        ' list before this call.
        Programma.NuovoProgetto("CAN_320")
        ' Joins the names of the external variables, then the CAN nodes, then the config
        ' variables, with "|". With one of each the result is "PRESSIONE|INVERTER|VELOCITA".
        Dim Leggi = Function() String.Join("|", VariabiliEsterne.Select(Function(V) V.Nome).Concat(NodiCAN.Select(Function(N) N.Nome)).Concat(VariabiliConfig.Select(Function(V) V.Nome)))
        Programma.Lavoro = Sub()
                               Programma.Ris("dopo OK", Leggi())
                               ' A GUID in the name keeps separate runs from sharing a file in the
                               ' temporary folder.
                               Dim File As String = Path.Combine(Path.GetTempPath(), "lp_can_" & Guid.NewGuid().ToString("N") & ".lpk")
                               IO.File.WriteAllText(File, String.Empty)
                               SalvaProgetto(File, False, False)
                               ' Emptying the three lists before reopening means the "riaperto"
                               ' names can only come from the saved file.
                               VariabiliEsterne.Clear() : NodiCAN.Clear() : VariabiliConfig.Clear()
                               ApriProgettoEsistente(File, False)
                               IO.File.Delete(File)
                               Programma.Ris("riaperto", Leggi())
                           End Sub
    End Sub

    ' ---- 18/19. Graphic menu (tool 20) and quadrant (tool 21) ----

    ''' <summary>Tool 20 places a menu bar whose keys come from frmMenuGraph; a double-click edits it again. The tools menu
    ''' offers the menu and the quadrant on this terminal.</summary>
    <Fact>
    Public Sub MenuGraficoPostoEModificato()
        Dim R = Programma.Esegui(AddressOf ScenarioMenu)
        Assert.Equal("True|True", R("strumenti"))
        Assert.Equal("20|AVVIO", R("posto"))
        Assert.Equal("20|MARCIA", R("modificato"))
    End Sub

    Public Shared Sub ScenarioMenu()
        ' Captured by the dialog handler, so changing it later changes what the next showing of
        ' frmMenuGraph writes.
        Dim Voce As String = "AVVIO"
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmMenuGraph Then Return False
                                  AddHandler F.VisibleChanged, Sub() If Not F.Visible Then F.Tag = Nothing
                                  Dim G = Tutti(F).OfType(Of DataGridView).First()
                                  ' A grid that lets users add rows keeps one empty new row at its
                                  ' end. A count of 1 means no entry yet, so one is added; a
                                  ' reopened menu already has its row 0, which is overwritten.
                                  If G.Rows.Count > 1 Then G.Rows(0).Cells(0).Value = Voce Else G.Rows.Add(Voce)
                                  Tutti(F).OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
                                  Return True
                              End Function)
        Programma.NuovoProgetto("CAN_320")
        ' Object 0 of the current page is the menu just placed. Leggi returns its type and the
        ' menu text of its first key in the selected language, for example "20|AVVIO" after the
        ' first placement.
        Dim Leggi = Function() PaginaGraph(IdPag).Oggetto(0).Tipo & "|" & PaginaGraph(IdPag).Oggetto(0).KeyTouch(0).TextMenu(SelLang)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Programma.Ris("strumenti", M.tsmToolMenu.Enabled & "|" & M.tsmToolQuadrante.Enabled)
                               M.tsmToolMenu.PerformClick()
                               ' With the menu tool active, a drag on the page places the menu
                               ' bar, and frmMenuGraph opens so its keys can be filled.
                               Pagine.Trascina(20, 40, 120, 60)
                               Programma.Ris("posto", Leggi())
                               ' Set before the double-click so the reopened dialog writes MARCIA
                               ' over AVVIO.
                               Voce = "MARCIA"
                               ' Returns to the cursor tool so the clicks below select and edit
                               ' the bar instead of placing a new object.
                               M.tsmToolCursore.PerformClick()
                               ' Sends down, up, then a double-click with a click count of 2. The
                               ' point is x 30 and 2 units below the object's top Y, both scaled
                               ' by nZoom into picture-box pixels, so it falls inside the bar at
                               ' any zoom.
                               For Each Evento In {"OnMouseDown", "OnMouseUp", "OnMouseDoubleClick"}
                                   Pagine.Mouse(M.picPagineGraph, Evento, CInt(30 * nZoom), CInt(PaginaGraph(IdPag).Oggetto(0).Y * nZoom + 2), If(Evento = "OnMouseDoubleClick", 2, 1))
                               Next
                               Programma.Ris("modificato", Leggi())
                           End Sub
    End Sub

    ' ---- 41. Compile ----

    ''' <summary>Compile of a CAN terminal runs go.bat's CanOpen branch: pages.asm, setup.asm + plc.asm assembled and
    ''' merged into pages.s20 and user.s20 in Sys_Dlc\CAN_320, holding the pages at Page_Addr.</summary>
    <Fact>
    Public Sub CompilaTerminaleCan()
        Dim R = Programma.Esegui(AddressOf ScenarioCompila)
        ' Expects FlgOK True, an empty MsgCompila, and both files present with an S2 record at
        ' 040000.
        Assert.Equal("True||True|True", R("esito"))
    End Sub

    Public Shared Sub ScenarioCompila()
        Programma.NuovoProgetto("CAN_320")
        ' Returns True without acting, so the compile window runs on its own to its end.
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmCompila)
        Programma.Lavoro = Sub()
                               Dim Cartella As String = Path.Combine(WorkDirectory, "Sys_Dlc", "CAN_320")
                               ' Deleting the outputs first means Ha can only find files written
                               ' by this compile.
                               For Each F As String In {"pages.s20", "user.s20"} : IO.File.Delete(Path.Combine(Cartella, F)) : Next
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmCompila.PerformClick()
                               ' In an S2 line, "S2" and the two-digit count fill characters 0-3,
                               ' so characters 4-9 are the 24-bit address. A match on "040000"
                               ' means the file holds data at Page_Addr.
                               Dim Ha = Function(F As String) IO.File.Exists(Path.Combine(Cartella, F)) AndAlso
                                   IO.File.ReadAllLines(Path.Combine(Cartella, F)).Any(Function(L) L.StartsWith("S2") AndAlso L.Substring(4, 6) = "040000")
                               Programma.Ris("esito", FlgOK & "|" & MsgCompila & "|" & Ha("pages.s20") & "|" & Ha("user.s20"))
                           End Sub
    End Sub

    ' ---- 42. Transmit ----

    ''' <summary>Send the application over the serial link (TxApplicationCAN: MENU, clear, Load_Appli_Can records) to the
    ''' stand-in terminal started as CAN_320: its memory at Page_Addr holds the records of user.s20.</summary>
    <Fact>
    Public Sub TrasmettiTerminaleCan()
        Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        L.Start() : Dim Porta As Integer = CType(L.LocalEndpoint, Net.IPEndPoint).Port : L.Stop()
        Dim Cartella As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        Dim Info As New ProcessStartInfo("bash", $"""{Path.GetFullPath(Path.Combine(Cartella, "..", "..", "..", ".."))}/stubs/Terminal/start.sh"" {Porta} ""{Cartella}"" 1 CAN_320 0320") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using T As Process = Process.Start(Info)
            Try
                ' Only waits for the first output line; unlike the ConTerminale helpers, this does
                ' not check its text.
                T.StandardOutput.ReadLine()                         ' the stand-in is up
                ' Set before Esegui so the scenario side can read the port back.
                Environment.SetEnvironmentVariable("LP_PORTA", Porta.ToString)
                Dim R = Programma.Esegui(AddressOf ScenarioTrasmetti, 200)
                Assert.Equal("0102030405060708090A0B0C0D0E0F101112131415161718191A1B1C1D1E1F20", R("terminale"))
            Finally
                T.Kill()
            End Try
        End Using
    End Sub

    Public Shared Sub ScenarioTrasmetti()
        Programma.NuovoProgetto("CAN_320")
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmTrasmetti)
        Programma.Lavoro = Sub()
                               ' The send goes over the serial link on the first COM port; the TCP
                               ' address is set only afterwards, for the read-back.
                               LogicPaint.My.MySettings.Default.SerRem = False
                               LogicPaint.My.MySettings.Default.PortaComPC = 0
                               ' The application as the compile leaves it (24-bit S2 records): section Set_Up, two records at Page_Addr
                               Dim Righe As New List(Of String) From {Record("S0", {0, 0}.Concat("Set_Up".Select(Function(C) AscW(C))).ToArray)}
                               For Blocco As Integer = 0 To 1
                                   ' Record 0 sits at 040000 with bytes 1-16 and record 1 at
                                   ' 040010 with bytes 17-32. Each has count 20 hex: 3 address
                                   ' bytes, 16 data bytes and 1 checksum byte.
                                   Righe.Add(Record("S2", {4, 0, Blocco * 16}.Concat(Enumerable.Range(Blocco * 16 + 1, 16)).ToArray))
                               Next
                               ' End record: Record builds "S804040000F7", with count 4 and
                               ' checksum 255 − 8 = 247.
                               Righe.Add(Record("S8", {4, 0, 0}))
                               IO.File.WriteAllLines(Path.Combine(WorkDirectory, "Sys_Dlc", "CAN_320", "user.s20"), Righe)
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmInviaApplicazione.PerformClick()
                               Terminale.IP_Addr(0) = "127" : Terminale.IP_Addr(1) = "0" : Terminale.IP_Addr(2) = "0" : Terminale.IP_Addr(3) = "1"
                               Terminale.IP_Port = Environment.GetEnvironmentVariable("LP_PORTA")
                               FlgRemote = True
                               SerRem.ConnessioneRemota(False)
                               ' Same frame layout as Flash in Boot.vb: "00q", address 00040000,
                               ' and 10 hex = 16 words. These come back as the 64 hex digits the
                               ' test expects.
                               Dim Risposta As String = SerRem.SendString(ChrW(2) & "00q0004000010" & SerRem.CalcolaCheck("00q0004000010") & ChrW(3))
                               SerRem.ChiudiCom()
                               ' Keeps the payload by dropping one leading and three trailing
                               ' characters of the reply. A reply shorter than four characters is
                               ' kept whole.
                               Programma.Ris("terminale", If(Risposta.Length >= 4, Risposta.Substring(1, Risposta.Length - 4), Risposta))
                           End Sub
    End Sub

    ''' <summary>
    ''' Builds a Motorola S-record line. The count byte covers the data plus the checksum byte, and
    ''' the checksum is 255 minus the byte sum mod 256, because Mod binds tighter than the minus.
    ''' </summary>
    Private Shared Function Record(Tipo As String, Dati As Integer()) As String
        Dim B As Integer() = {Dati.Length + 1}.Concat(Dati).ToArray
        Return Tipo & String.Concat(B.Select(Function(X) X.ToString("X2"))) & (255 - B.Sum() Mod 256).ToString("X2")
    End Function
End Class
