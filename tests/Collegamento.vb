Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.SerRem

' The link tests share the program's working folder (the stand-in's COM1 link) and time-outs: no test runs beside them.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The terminal link jobs against the stand-in terminal (stubs/Terminal), started for each test on a free
''' port with its pty linked as COM1 in the program's working folder; the project's terminal address is 127.0.0.1:port.</summary>
Public Class Collegamento
    ''' <summary>
    ''' Appended to every write frame sent through Chiedi ("00D…" and "00E…"); read frames go
    ''' without it.
    ''' </summary>
    Private Shared ReadOnly EOT As String = ChrW(4)
    Private Shared ReadOnly Cartella As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)

#Region "Helpers"
    ''' <summary>Parent side: runs the scenario with the stand-in up (its port in LP_PORTA), then stops it.</summary>
    Private Shared Function ConTerminale(Scenario As Action, Optional Secondi As Integer = 120) As Dictionary(Of String, String)
        Dim L As New TcpListener(IPAddress.Loopback, 0)
        L.Start() : Dim Porta As Integer = CType(L.LocalEndpoint, IPEndPoint).Port : L.Stop()
        Dim Radice As String = Path.GetFullPath(Path.Combine(Cartella, "..", "..", "..", ".."))
        Dim Info As New ProcessStartInfo("bash", $"""{Radice}/stubs/Terminal/start.sh"" {Porta} ""{Cartella}""") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using T As Process = Process.Start(Info)
            Try
                If Not T.StandardOutput.ReadLine().StartsWith("terminal") Then Throw New Exception("stand-in not started")
                ' Set before Esegui so the scenario side can read the port, both in the options
                ' handler and in Chiedi.
                Environment.SetEnvironmentVariable("LP_PORTA", Porta.ToString)
                Return Programma.Esegui(Scenario, Secondi)
            Finally
                T.Kill()
            End Try
        End Using
    End Function

    ''' <summary>Child side: a new project for Modello (ladder) whose options point the terminal address at the stand-in;
    ''' the message boxes whose text holds one of Conferme get Yes/OK, the others No/Cancel.</summary>
    Private Shared Sub Progetto(Modello As String, Remoto As Boolean, ParamArray Conferme As Integer())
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
        ' Creating the project shows the options dialog, so the handler above has to be registered
        ' before this call.
        Programma.NuovoProgetto(Modello)
        ' A message box is recognised by its private msgbox_buttons field; any other form returns
        ' False and passes on. For example, with Conferme = {304}, a box whose text contains
        ' ResourcesLang(304) gets Yes or OK, and every other YesNo or OKCancel box gets No or
        ' Cancel.
        Programma.Gestori.Add(Function(F)
                                  Dim Campo As FieldInfo = F.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
                                  If Campo Is Nothing Then Return False
                                  Dim Testo As String = CStr(F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F))
                                  ' An empty Conferme makes Any False, so every question is
                                  ' refused.
                                  Dim Si As Boolean = Conferme.Any(Function(C) Testo.Contains(ResourcesLang(C)))
                                  Select Case CType(Campo.GetValue(F), MessageBoxButtons)
                                      Case MessageBoxButtons.YesNo, MessageBoxButtons.YesNoCancel : F.DialogResult = If(Si, DialogResult.Yes, DialogResult.No)
                                      Case MessageBoxButtons.OKCancel : F.DialogResult = If(Si, DialogResult.OK, DialogResult.Cancel)
                                      ' Single-button boxes are always dismissed with OK, whatever
                                      ' their text.
                                      Case Else : F.DialogResult = DialogResult.OK
                                  End Select
                                  Return True
                              End Function)
        ' The program's own progress and font windows run to their end.
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmCompila OrElse TypeOf F Is LogicPaint.frmTrasmetti OrElse TypeOf F Is LogicPaint.frmWait)
    End Sub

    ''' <summary>Answers a file dialog (Mono's dialog form) with Nome.</summary>
    Private Shared Sub File(Nome As String)
        ' Mono's dialog form keeps the FileDialog in a private owner field; forms without it are
        ' not file dialogs. The name goes into the file-name combo and the open/save button is
        ' clicked. Every file dialog in the scenario gets the same name.
        Programma.Gestori.Add(Function(F)
                                  Dim Proprietario As FieldInfo = F.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                                  Dim D = TryCast(Proprietario?.GetValue(F), FileDialog)
                                  If D Is Nothing Then Return False
                                  Dim Tipo As Type = GetType(FileDialog)
                                  CType(Tipo.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(D), ComboBox).Text = Nome
                                  CType(Tipo.GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(D), Button).PerformClick()
                                  Return True
                              End Function)
    End Sub

    ''' <summary>Sends a frame to the stand-in over TCP through the program's SendString and returns the reply payload.</summary>
    Private Shared Function Chiedi(Comando As String) As String
        ' The caller's FlgRemote is saved here and restored in Finally. A read or write from the
        ' test therefore leaves the program's link mode as it was.
        Dim Remoto As Boolean = FlgRemote
        FlgRemote = True
        Try
            ServerAddress = "127.0.0.1" : PortNumber = CInt(Environment.GetEnvironmentVariable("LP_PORTA"))
            ConnessioneRemota(False)
            ' Frame: STX, the command, CalcolaCheck of the command, ETX.
            Dim R As String = SendString(ChrW(2) & Comando & CalcolaCheck(Comando) & ChrW(3))
            ' Drops one leading and three trailing characters of the reply to keep the payload; a
            ' reply under four characters is returned whole.
            Return If(R.Length >= 4, R.Substring(1, R.Length - 4), R)
        Finally
            ' In Finally, so the connection closes even when SendString throws.
            ChiudiCom()
            FlgRemote = Remoto
        End Try
    End Function

    ''' <summary>Lets the message loop run until Fatto holds (at most Secondi).</summary>
    Private Shared Function Attendi(Fatto As Func(Of Boolean), Optional Secondi As Integer = 20) As Boolean
        ' Polls every 50 ms and pumps the message loop with DoEvents, so forms and timers of the
        ' program keep running while the test waits. After the deadline Fatto is checked once
        ' more, and its result is returned.
        Dim Fine As Date = Now.AddSeconds(Secondi)
        Do Until Now > Fine
            If Fatto() Then Return True
            Application.DoEvents() : Threading.Thread.Sleep(50)
        Loop
        Return Fatto()
    End Function

    ''' <summary>A file of the compile (by default the application: user.s20 for an interpreted ladder, else plc.s20) in the system folder: section Sezione of two S3 records of 16 bytes
    ''' at Base (bytes Primo, Primo+1 ...) and the end.</summary>
    Private Shared Sub ScriviApplicazione(Optional Nome As String = Nothing, Optional Sezione As String = "Set_Up", Optional Base As Integer = &H40000, Optional Primo As Integer = 1)
        ' S0 header: address 0000, then the section name as bytes.
        Dim Righe As New List(Of String) From {Record("S0", {0, 0}.Concat(Sezione.Select(Function(C) AscW(C))).ToArray)}
        For Blocco As Integer = 0 To 1
            ' Address bytes are 08, Base >> 16, 00, Blocco*16, so only bits 16-23 of Base count.
            ' With the default Base &H40000 the records sit at 08040000 and 08040010. Their data
            ' is Primo..Primo+15 and Primo+16..Primo+31, and their count is 15 hex (4 + 16 + 1).
            Righe.Add(Record("S3", {8, Base >> 16, 0, Blocco * 16}.Concat(Enumerable.Range(Blocco * 16 + Primo, 16)).ToArray))
        Next
        ' The end record always points at 08040000, whatever Base is.
        Righe.Add(Record("S7", {8, 4, 0, 0}))
        ' With no name given, an interpreted ladder that is not version D gets user.s20, and every
        ' other terminal gets plc.s20.
        Nome = If(Nome, If(Terminale.LadderInterpretato AndAlso Not Terminale.Versione_D, "user.s20", "plc.s20"))
        ' Written in the folder of the terminal's system file, with backslashes turned into
        ' slashes for the Unix path.
        IO.File.WriteAllLines(SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\")).Replace("\", "/") & "/" & Nome, Righe)
    End Sub

    ''' <summary>
    ''' Same S-record builder as in Can.vb: the count covers the data and checksum, and the checksum
    ''' is 255 − (sum Mod 256).
    ''' </summary>
    Private Shared Function Record(Tipo As String, Dati As Integer()) As String
        Dim B As Integer() = {Dati.Length + 1}.Concat(Dati).ToArray
        Return Tipo & String.Concat(B.Select(Function(X) X.ToString("X2"))) & (255 - B.Sum() Mod 256).ToString("X2")
    End Function
#End Region

    ''' <summary>Send application over TCP (ARM): the stand-in's flash holds the records of plc.s20.</summary>
    <Fact>
    Public Sub TrasmettiApplicazioneTcp()
        Dim R = ConTerminale(AddressOf ScenarioTrasmettiTcp, 200)
        ' The 32 bytes 01 to 20 that ScriviApplicazione puts into its two records.
        Assert.Equal("0102030405060708090A0B0C0D0E0F101112131415161718191A1B1C1D1E1F20", R("flash"))
    End Sub

    Public Shared Sub ScenarioTrasmettiTcp()
        ' Remoto True, so the send goes over TCP.
        Progetto("KS_667", True)
        Programma.Lavoro = Sub()
                               ScriviApplicazione()
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmInviaApplicazione.PerformClick()
                               ' "00q", address 08040000, and 10 hex = 16 words: the two records
                               ' just sent.
                               Programma.Ris("flash", Chiedi("00q0804000010"))
                           End Sub
    End Sub

    ''' <summary>Send application twice over the serial link (ARM, 115200), automatic updates off: the same records reach the
    ''' stand-in's flash; only the first send finds the terminal's operating system other than the system file and asks to update it.</summary>
    <Fact>
    Public Sub TrasmettiApplicazioneSeriale()
        Dim R = ConTerminale(AddressOf ScenarioTrasmettiSeriale, 200)
        Assert.Equal("0102030405060708090A0B0C0D0E0F101112131415161718191A1B1C1D1E1F20", R("flash"))
        ' Visti holds every message text seen, joined by "|". Exactly one entry equal to the
        ' update question means only the first send asked it.
        Assert.Equal(1, R("visti").Split("|"c).Count(Function(V) V.Trim() = R("domanda")))
    End Sub

    Public Shared Sub ScenarioTrasmettiSeriale()
        ' 304 is the update question, so it is answered Yes.
        Progetto("KS_667", False, 304)
        Programma.Lavoro = Sub()
                               ScriviApplicazione()
                               Programma.Ris("domanda", ResourcesLang(304))
                               ' Automatic updates are switched off, so the question decides
                               ' whether the system is updated.
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmAggionamentiAutomatici.Checked = False
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmInviaApplicazione.PerformClick()
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmInviaApplicazione.PerformClick()
                               Programma.Ris("flash", Chiedi("00q0804000010"))
                           End Sub
    End Sub

    ''' <summary>Debug online over TCP: the panel shows a register written to the stand-in, and a value written from the
    ''' panel's write cell lands in the stand-in's register; INT_0 shows 8000h and FFFFFFFEh signed, the sign before the zeros.</summary>
    <Fact>
    Public Sub DebugOnline()
        Dim R = ConTerminale(AddressOf ScenarioDebug)
        ' 1234 hex written to register 1000 reads back as 4660 decimal.
        Assert.Equal("4660", R("letto"))
        ' 8000 hex read as a signed 16-bit value gives −32768. FFFFFFFE read as a signed 32-bit
        ' value gives −2, which the panel pads to "-0000000002".
        Assert.Equal("-32768|-0000000002", R("interi"))
        ' 321 typed in the write cell is 141 hex, read back from register 03E8.
        Assert.Equal("0141", R("registro"))
    End Sub

    Public Shared Sub ScenarioDebug()
        Progetto("KS_667", True)
        ' Answers the prompt that the write cell opens, entering 321.
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmRichiesta Then Return False
                                  Dim Q = DirectCast(F, LogicPaint.frmRichiesta)
                                  Q.txtRisposta.Text = "321"
                                  Q.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Dim Riga As Integer = 0, Addr As Integer = 1000
                               ' Three debug rows. Row 0 is a plain register at 1000, row 1 a
                               ' signed word at 1001, and row 2 a signed long at 1002.
                               M.btnAggiungiDebug.PerformClick() : M.btnAggiungiDebug.PerformClick() : M.btnAggiungiDebug.PerformClick()
                               ElencoDebug(Riga).Indirizzo = "DATA" & Separatore & Addr
                               ElencoDebug(1).Indirizzo = "DATA" & Separatore & (Addr + 1) : ElencoDebug(1).Tipo = "INT_0"
                               ElencoDebug(2).Indirizzo = "DATA" & Separatore & (Addr + 2) : ElencoDebug(2).Tipo = "INT_0" : ElencoDebug(2).Dimensione = "LONG_WIDE"
                               LogicPaint.Funzioni_Programma.AggiornaElencoDebug(M.dgvDebugger, Riga)
                               ' Addr.ToString("X4") gives "03E8". The data fills 1000 with 1234,
                               ' 1001 with 8000, and 1002-1003 with FFFFFFFE, since the long spans
                               ' two words.
                               Chiedi("00D" & Addr.ToString("X4") & "1234" & "8000" & "FFFFFFFE" & EOT)
                               M.rbRemoto.Checked = True
                               M.rbDebugON.PerformClick()
                               ' The read loop stores the raw hex before converting it, so the value is taken once.
                               Programma.Ris("letto", If(Attendi(Function() ValueDATA(Riga) = "4660"), "4660", ValueDATA(Riga)))
                               Dim Interi As String = ""
                               ' Waits until both signed values start with + or −, which shows the
                               ' converted text has replaced the raw hex.
                               Attendi(Function()
                                           Interi = ValueDATA(1) & "|" & ValueDATA(2)
                                           Return Interi Like "[+-]*|[+-]*"
                                       End Function)
                               Programma.Ris("interi", Interi)
                               ' OnCellClick is protected, so reflection calls it for column 6 of
                               ' row 0. This opens the write prompt answered by the frmRichiesta
                               ' handler.
                               M.dgvDebugger.GetType().GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M.dgvDebugger, {New DataGridViewCellEventArgs(6, Riga)})
                               Attendi(Function() ValueDATA(Riga) = "321")
                               ' Debug is switched off before Chiedi reads register 03E8 directly.
                               M.rbDebugOFF.PerformClick()
                               Programma.Ris("registro", Chiedi("00d" & Addr.ToString("X4") & "01"))
                           End Sub
    End Sub

    ''' <summary>Read the EEPROM (bytes 0-32) into a .txt, erase it on the stand-in, write bytes 0-16 of the .txt back: the
    ''' words come back; then write bytes 16-32 back: words 8-15 come back at their own address, words 0-7 stay.</summary>
    <Fact>
    Public Sub EEpromLeggiScrivi()
        ' Preloaded words, then all FFFF, then the first half restored, then both halves.
        Dim R = ConTerminale(AddressOf ScenarioEEprom)
        Assert.Equal("11112222333344445555666677778888", R("prima"))
        Assert.Equal("FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF", R("cancellata"))
        Assert.Equal(R("prima"), R("dopo"))
        Assert.Equal(R("prima") & "|9999AAAABBBBCCCCDDDDEEEE00010002", R("dopo_16"))
    End Sub

    Public Shared Sub ScenarioEEprom()
        Progetto("KS_667", False)
        ' A GUID in the name keeps runs from sharing the temporary .txt.
        Dim Nome As String = Path.Combine(Path.GetTempPath(), "eeprom_" & Guid.NewGuid().ToString("N") & ".txt")
        File(Nome)
        ' Read bytes 0-32, write bytes 0-16, write bytes 16-32.
        Dim Intervalli As New Queue(Of String)({"0 32", "0 16", "16 32"})
        Programma.Gestori.Add(Function(F)
                                  Dim E = TryCast(F, LogicPaint.frmEEprom)
                                  If E Is Nothing Then Return False
                                  Dim Intervallo As String() = Intervalli.Dequeue().Split(" "c)
                                  E.cmbWordIniziale.Text = Intervallo(0) : E.cmbWordFinale.Text = Intervallo(1)
                                  ' Only messages after this count are searched, so a completion
                                  ' message from an earlier opening does not end the wait.
                                  Dim Visti As Integer = Programma.Visti.Count
                                  E.btnStart.PerformClick()
                                  ' Waits up to 30 seconds for the message holding
                                  ' ResourcesLang(353).
                                  Attendi(Function() Programma.Visti.Skip(Visti).Any(Function(V) V.Contains(ResourcesLang(353))), 30)
                                  E.Tag = Nothing : E.Close()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               ' "00E", a four-digit word address, then data. Words 0-3 and 4-7
                               ' get four words each, and words 8-15 get eight.
                               Chiedi("00E0000" & "1111222233334444" & EOT) : Chiedi("00E0004" & "5555666677778888" & EOT)
                               Chiedi("00E0008" & "9999AAAABBBBCCCCDDDDEEEE00010002" & EOT)
                               ' "00e", address, count 04: words 0-3 and 4-7 give the 32 hex
                               ' digits of "prima".
                               Programma.Ris("prima", Chiedi("00e000004") & Chiedi("00e000404"))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmLeggiEEprom.PerformClick()
                               ' Sets all 16 words to FFFF, so the writes below are the only
                               ' source of the old values.
                               Chiedi("00E0000" & StrDup(16, "F") & EOT) : Chiedi("00E0004" & StrDup(16, "F") & EOT) : Chiedi("00E0008" & StrDup(32, "F") & EOT)
                               Programma.Ris("cancellata", Chiedi("00e000004") & Chiedi("00e000404"))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmScriviEEprom.PerformClick()
                               Programma.Ris("dopo", Chiedi("00e000004") & Chiedi("00e000404"))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmScriviEEprom.PerformClick()
                               ' Words 8-15 are read apart after a "|", to show the second write
                               ' put them at 0008 and left words 0-7 as they were.
                               Programma.Ris("dopo_16", Chiedi("00e000004") & Chiedi("00e000404") & "|" & Chiedi("00e000804") & Chiedi("00e000C04"))
                           End Sub
    End Sub

    ''' <summary>Receive: the pages sent to the stand-in come back as a project with the same pages.</summary>
    <Fact>
    Public Sub RiceviProgramma()
        Dim R = ConTerminale(AddressOf ScenarioRicevi, 200)
        Assert.Equal("2|CIAO TERMINALE", R("inviato"))
        Assert.Equal(R("inviato"), R("ricevuto"))
    End Sub

    Public Shared Sub ScenarioRicevi()
        Progetto("VTM_804", False)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               ' Pages yields the page count plus the first line of page 1
                               ' trimmed, or an empty text when there is only one page.
                               Dim Pagine = Function() PaginaText.Count & "|" & If(PaginaText.Count > 1, PaginaText(1).Testo(0).Trim(), "")
                               M.tsmAggiungi.PerformClick()
                               ' Page lines are 80 characters wide, so the text is padded.
                               PaginaText(1).Testo(0) = "CIAO TERMINALE".PadRight(80)
                               Programma.Ris("inviato", Pagine())
                               M.tsmCompilaInviaApp.PerformClick()
                               ' The page is removed locally, so page 1 in "ricevuto" can only
                               ' come from the terminal.
                               PaginaText.RemoveAt(1)
                               ' The program hides and disables tsmRicevi for every terminal (Funzioni_Programma.ImpostaInterfacciaDLC.vb:350): its handler runs.
                               M.GetType().GetMethod("Ricevi", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M, {M, EventArgs.Empty})
                               Programma.Ris("ricevuto", Pagine())
                           End Sub
    End Sub

    ''' <summary>Week programs: send one, clear it in the project, read it back from the stand-in.</summary>
    <Fact>
    Public Sub ProgrammiSettimanali()
        Dim R = ConTerminale(AddressOf ScenarioWeek)
        Assert.Equal("1000100|07:30|18:15", R("inviato"))
        Assert.Equal(R("inviato"), R("riletto"))
    End Sub

    Public Shared Sub ScenarioWeek()
        Progetto("KS_667", False, 1181)
        ' Counts the showings of frmWeekProgs: the first sends the program and cancels, the second
        ' loads the values from the terminal and confirms.
        Dim Volta As Integer = 0
        Programma.Gestori.Add(Function(F)
                                  Dim W = TryCast(F, LogicPaint.frmWeekProgs)
                                  If W Is Nothing Then Return False
                                  Volta += 1
                                  ' Tag is cleared before Annulla, as it is elsewhere before the
                                  ' test closes a dialog it has handled.
                                  If Volta = 1 Then W.btnInvia.PerformClick() : W.Tag = Nothing : W.btnAnnulla.PerformClick()
                                  If Volta = 2 Then W.btnCaricaValori.PerformClick() : W.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim Testo = Function() WeekProgs(0).Dow & "|" & WeekProgs(0).OraIniziale & "|" & WeekProgs(0).OraFinale
                               WeekProgs(0).Dow = "1000100" : WeekProgs(0).OraIniziale = "07:30" : WeekProgs(0).OraFinale = "18:15"
                               Programma.Ris("inviato", Testo())
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmWeekProgs.PerformClick()
                               WeekProgs(0) = New LogicPaint.StrutturaWeekProg
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmWeekProgs.PerformClick()
                               Programma.Ris("riletto", Testo())
                           End Sub
    End Sub

    ''' <summary>Date/time over serial and set-defaults over TCP are acknowledged; the stand-in's clock and EEPROM follow.</summary>
    <Fact>
    Public Sub DataOraEDefault()
        Dim R = ConTerminale(AddressOf ScenarioServizio, 180)
        Assert.Contains(R("ok_ora"), R("visti"))
        ' Now.Year in four hex digits, read from register 0022.
        Assert.Equal(Now.Year.ToString("X4"), R("anno"))
        Assert.EndsWith("Operazione completata", R("visti"))
        Assert.Equal("FFFFFFFFFFFFFFFF", R("eeprom"))
    End Sub

    Public Shared Sub ScenarioServizio()
        Progetto("KS_667", False, 377, 1104, 1125)
        Programma.Lavoro = Sub()
                               Programma.Ris("ok_ora", ResourcesLang(375))
                               ' A different value is put in register 0022 first, so the reading
                               ' must come from the date/time job.
                               Chiedi("00D0022" & "07D0" & EOT)
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmImpostaDataOra.PerformClick()
                               Programma.Ris("anno", Chiedi("00d002201"))
                               ' The first four EEPROM words are filled with non-FF data, so the
                               ' all-F reading shows the defaults were set.
                               Chiedi("00E0000" & "1234123412341234" & EOT)
                               ' SerRem True makes the set-default go over TCP, while the
                               ' date/time above went over serial.
                               LogicPaint.My.MySettings.Default.SerRem = True
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmSetDefault.PerformClick()
                               Programma.Ris("eeprom", Chiedi("00e000004"))
                           End Sub
    End Sub

    ''' <summary>Node address (answered 7) and erase flash over serial: the stand-in keeps the address across the RESET and
    ''' gets its flash-erase words 2-3 cleared; both end with the program's success message.</summary>
    <Fact>
    Public Sub IndirizzoNodoECancellaFlash()
        Dim R = ConTerminale(AddressOf ScenarioNodoFlash)
        ' Register 005A holds the node address 7 that was answered, and EEPROM words 2-3 read
        ' 00000000.
        Assert.Equal("0007|00000000", R("terminale"))
        ' Two exact "Operazione completata" entries in Visti: one for the address, one for the
        ' erase.
        Assert.Equal(2, R("visti").Split("|"c).Count(Function(V) V.Trim() = "Operazione completata"))
    End Sub

    Public Shared Sub ScenarioNodoFlash()
        Progetto("KS_667", False, 1299, 1197)
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmRichiesta Then Return False
                                  DirectCast(F, LogicPaint.frmRichiesta).txtRisposta.Text = "7"
                                  DirectCast(F, LogicPaint.frmRichiesta).btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               ' EEPROM word 2 is set non-zero first, so the zeros read afterwards
                               ' show the erase cleared it.
                               Chiedi("00E00020001" & EOT)
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmImpostaNetAddr.PerformClick()
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmEraseFlash.PerformClick()
                               Programma.Ris("terminale", Chiedi("00d005A01") & "|" & Chiedi("00e000202"))
                           End Sub
    End Sub

    ''' <summary>Ethernet mode: the dialog reads EEPROM word 8 and Protocols [P] writes 1 there.</summary>
    <Fact>
    Public Sub ModoEthernet()
        Dim R = ConTerminale(AddressOf ScenarioModoEth)
        Assert.Equal(R("web") & "|" & R("protocolli") & "|0001", R("eth"))
    End Sub

    Public Shared Sub ScenarioModoEth()
        Progetto("KS_667", False)
        Programma.Gestori.Add(Function(F)
                                  Dim E = TryCast(F, LogicPaint.frmModeEth)
                                  If E Is Nothing Then Return False
                                  ' Finds the title label anywhere in the dialog's control tree,
                                  ' searching child controls too.
                                  Dim Titolo = Function() E.Controls.Find("lblTitolo", True)(0).Text
                                  Dim Prima As String = Titolo()
                                  Programma.Premi(E, Keys.P)
                                  ' The title before and after P, and EEPROM word 8 read as one
                                  ' word.
                                  Programma.Ris("eth", Prima & "|" & Titolo() & "|" & Chiedi("00e000801"))
                                  E.Close()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Programma.Ris("web", ResourcesLang(1230) & " " & ResourcesLang(1233))
                               Programma.Ris("protocolli", ResourcesLang(1230) & " " & ResourcesLang(1232))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmModeEth.PerformClick()
                           End Sub
    End Sub

    ''' <summary>Update the operating system over serial (ARM): the stand-in's flash holds the records of the system file
    ''' from 08004000 on.</summary>
    <Fact>
    Public Sub AggiornaSistemaOperativo()
        Dim R = ConTerminale(AddressOf ScenarioSistema, 200)
        Assert.Equal(R("file"), R("sistema"))
    End Sub

    Public Shared Sub ScenarioSistema()
        Progetto("KS_667", False, 304)
        Programma.Lavoro = Sub()
                               Dim Righe As String() = IO.File.ReadAllLines(SysDlcDirectory & Terminale.PathSys.Replace("\", "/"))
                               ' "S3", count "15" and address "080040…" fill characters 0-11, so
                               ' Substring(12, 32) takes the 16 data bytes of the first record at
                               ' 08004000 and above.
                               Programma.Ris("file", Righe.First(Function(L) L.StartsWith("S315080040")).Substring(12, 32))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmAggiornaSistemaOperativo.PerformClick()
                               ' Reads 8 words, 16 bytes, from 08004000 to match the 32 hex digits
                               ' of that record.
                               Programma.Ris("sistema", Chiedi("00q0800400008"))
                           End Sub
    End Sub

    ''' <summary>Check the pages on the terminal (KS_667): right after they are sent the check passes; once the pages.s20
    ''' on the PC differs from what the terminal holds, it fails.</summary>
    <Fact>
    Public Sub ControlloPagine()
        Dim R = ConTerminale(AddressOf ScenarioControlloPagine, 200)
        Assert.Equal("True|False", R("controlli"))
    End Sub

    Public Shared Sub ScenarioControlloPagine()
        Progetto("KS_667", False, 1447)
        Programma.Lavoro = Sub()
                               ' Pages at 08080000: ScriviApplicazione keeps only Base >> 16 = 8
                               ' of &H80000.
                               ScriviApplicazione("pages.s20", "Pages", &H80000)
                               ScriviApplicazione(Nothing, "Pages", &H80000)                    ' the compile merges pages.s20 into the application
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmInviaApplicazione.PerformClick()
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmControlloPagine.PerformClick()
                               ' FlgOK is read right after the check that follows the send.
                               Dim Primo As Boolean = FlgOK
                               ' Primo 2 shifts each byte up by one, so pages.s20 no longer
                               ' matches the terminal.
                               ScriviApplicazione("pages.s20", "Pages", &H80000, 2)
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmControlloPagine.PerformClick()
                               Programma.Ris("controlli", Primo & "|" & FlgOK)
                           End Sub
    End Sub

    ''' <summary>Log download: the stand-in logs DATA 200-201 on each write; the CSV holds one line per record.</summary>
    <Fact>
    Public Sub ScaricaLog()
        Dim R = ConTerminale(AddressOf ScenarioLog)
        Assert.Matches("^TIME,DATA,.*\|\d\d:\d\d,\d\d / \d\d / \d{4},7,0\|\d\d:\d\d,\d\d / \d\d / \d{4},7,9$", R("csv"))
    End Sub

    Public Shared Sub ScenarioLog()
        Progetto("KS_667", False, 1259)
        Dim Nome As String = Path.Combine(Path.GetTempPath(), "log_" & Guid.NewGuid().ToString("N") & ".csv")
        File(Nome)
        Programma.Lavoro = Sub()
                               Chiedi("00D0174" & "00C800C900000020" & EOT)
                               ' Two writes give two records: 200 = 7 while 201 is still 0, then 7
                               ' and 9, which become the "7,0" and "7,9" lines the test matches.
                               Chiedi("00D00C8" & "0007" & EOT) : Chiedi("00D00C9" & "0009" & EOT)
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmDownloadLogEEprom.PerformClick()
                               ' The CSV comes out under the chosen name with "_1" before ".csv".
                               Dim Csv As String = Nome.Substring(0, Nome.Length - 4) & "_1.csv"
                               Programma.Ris("csv", If(IO.File.Exists(Csv), String.Join("|", IO.File.ReadAllLines(Csv)), "none"))
                           End Sub
    End Sub

    ''' <summary>The Ethernet dialog shows the stand-in's registers 124-151, and a new IP written from it lands there.</summary>
    <Fact>
    Public Sub ConfigurazioneEthernet()
        Dim R = ConTerminale(AddressOf ScenarioEthernet)
        Assert.Equal("= 127.  0.  0.  1|= " & R("porta") & "|= 10. 1. 2. 3", R("eth"))
        ' Four words from register 007C (124): 000A 0001 0002 0003, that is 10.1.2.3.
        Assert.Equal("000A000100020003", R("registri"))
    End Sub

    Public Shared Sub ScenarioEthernet()
        Progetto("KS_667", False)
        Programma.Gestori.Add(Function(F)
                                  Dim I = TryCast(F, LogicPaint.frmIP_Address)
                                  If I Is Nothing Then Return False
                                  I.txtIPAddr0.Text = "10" : I.txtIPAddr1.Text = "1" : I.txtIPAddr2.Text = "2" : I.txtIPAddr3.Text = "3"
                                  I.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Gestori.Add(Function(F)
                                  Dim E = TryCast(F, LogicPaint.frmShowConfEth)
                                  If E Is Nothing Then Return False
                                  Dim Prima As String = E.lblValIPAddress.Text & "|" & E.lblValHTTPDPort.Text
                                  E.btnModifica_IP.PerformClick()
                                  ' Double spaces are collapsed before comparing, so "10.  1.  2.
                                  ' 3" becomes "10. 1. 2. 3".
                                  Programma.Ris("eth", Prima & "|" & E.lblValIPAddress.Text.Replace("  ", " "))
                                  E.Close()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Programma.Ris("porta", Environment.GetEnvironmentVariable("LP_PORTA"))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmShowConfEth.PerformClick()
                               Programma.Ris("registri", Chiedi("00d007C04"))
                           End Sub
    End Sub

    ''' <summary>The Wi-Fi dialog, with DATA on, shows the stand-in's IP, mask, gateway, DNS and port.</summary>
    <Fact>
    Public Sub ConfigurazioneWiFi()
        Dim R = ConTerminale(AddressOf ScenarioWiFi)
        ' All spaces are removed before comparing, so only the label values count.
        Assert.Equal("=10.1.2.3|=255.0.0.0|=127.0.0.1|=127.0.0.1|=" & R("porta"), R("wifi").Replace(" ", ""))
    End Sub

    Public Shared Sub ScenarioWiFi()
        Progetto("KS_667", False)
        Programma.Gestori.Add(Function(F)
                                  Dim I = TryCast(F, LogicPaint.frmIP_Address)
                                  If I Is Nothing Then Return False
                                  I.txtIPAddr0.Text = "10" : I.txtIPAddr1.Text = "1" : I.txtIPAddr2.Text = "2" : I.txtIPAddr3.Text = "3"
                                  I.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.Gestori.Add(Function(F)
                                  Dim W = TryCast(F, LogicPaint.frmWiFiConfig)
                                  If W Is Nothing Then Return False
                                  W.rbDATAON.Checked = True
                                  W.btnModifica_IP.PerformClick()
                                  Programma.Ris("wifi", String.Join("|", {W.lblValIPAddress, W.lblValSubnetMask, W.lblValGateway, W.lblValDNSAddress, W.lblValPort}.Select(Function(L) L.Text)))
                                  W.btnAnnulla.PerformClick()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Programma.Ris("porta", Environment.GetEnvironmentVariable("LP_PORTA"))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmConfigurazioneWiFi.PerformClick()
                           End Sub
    End Sub

    ''' <summary>A read or a write that the terminal refuses (NAK: an address past its registers) is an error for the debugger:
    ''' the read gives Read Error and both set the debugger's error flag.</summary>
    <Fact>
    Public Sub RifiutoDaNak()
        Dim R = ConTerminale(AddressOf ScenarioNak)
        Assert.Equal("Read Error|True", R("lettura"))
        Assert.Equal("True", R("scrittura"))
    End Sub

    Public Shared Sub ScenarioNak()
        Progetto("KS_667", True)
        Programma.Lavoro = Sub()
                               ' The remote port is opened directly, since ReadAddress and
                               ' WriteAddress are called without the debugger running.
                               FlgRemote = True : OpenSerRemPort()
                               Programma.Ris("lettura", LogicPaint.My.MyProject.Forms.frmDebug.ReadAddress("99999", "WORD_WIDE") & "|" & FlgErrorDebug)
                               ' The flag is cleared so the write's result is measured on its own.
                               FlgErrorDebug = False
                               LogicPaint.My.MyProject.Forms.frmDebug.WriteAddress("500000", "WORD_WIDE", 5)
                               Programma.Ris("scrittura", FlgErrorDebug)
                               ChiudiCom()
                           End Sub
    End Sub

    ''' <summary>Simulator (KS_667 over TCP): after Avvia (compile and send with the simulator) the debugger lists the simulated
    ''' inputs and the project's debug variable with the stand-in's values, and an input not driven by the simulator is switched there.</summary>
    <Fact>
    Public Sub Simulatore()
        Dim R = ConTerminale(AddressOf ScenarioSimulatore, 200)
        ' 17 rows: the first three are simulator inputs, and the last is the project's DATA.1000
        ' with 4660, that is 1234 hex.
        Assert.Equal("17|INP.00=1;INP.01=0;INP.02=1|DATA.1000=4660", R("debugger"))
        Assert.Equal("0007", R("ingressi"))
    End Sub

    Public Shared Sub ScenarioSimulatore()
        Progetto("KS_667", True)
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmSimul Then Return False
                                  ' btnAvvia_Click is private, so reflection runs it; the form is
                                  ' closed once the compile and send with the simulator are done.
                                  F.GetType().GetMethod("btnAvvia_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
                                  F.Close()
                                  Return True
                              End Function)
        Programma.Gestori.Add(Function(F)
                                  Dim D = TryCast(F, LogicPaint.frmDebug)
                                  If D Is Nothing Then Return False
                                  ' Rows are read as column 1 = column 5, for example "INP.00=1".
                                  Dim Righe = Function() D.dgvDebugger.Rows.Cast(Of DataGridViewRow).Select(Function(Rg) Rg.Cells(1).Value & "=" & Rg.Cells(5).Value).ToList()
                                  Attendi(Function() Righe().LastOrDefault() = "DATA.1000=4660")
                                  Programma.Ris("debugger", Righe().Count & "|" & String.Join(";", Righe().Take(3)) & "|" & Righe().Last())
                                  ' A click on column 6 of row 1 switches INP.01, an input the
                                  ' simulator does not drive.
                                  D.dgvDebugger.GetType().GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(D.dgvDebugger, {New DataGridViewCellEventArgs(6, 1)})
                                  Attendi(Function() Righe()(1) = "INP.01=1")
                                  D.Close()
                                  Return True
                              End Function)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               M.btnAggiungiDebug.PerformClick()
                               ElencoDebug(0).Indirizzo = "DATA" & Separatore & 1000
                               ' 03E8 is 1000, given 1234 hex. 4E20 is given 0005, which sets
                               ' INP.00 and INP.02, matching the "1" values the test expects.
                               Chiedi("00D03E8" & "1234" & EOT) : Chiedi("00D4E20" & "0005" & EOT)
                               M.rbRemoto.Checked = True
                               M.tsmSimulatore.PerformClick()
                               ' With INP.01 switched on, bit 1 joins bits 0 and 2, so 0005
                               ' becomes 0007.
                               Programma.Ris("ingressi", Chiedi("00d4E2001"))
                           End Sub
    End Sub
End Class
