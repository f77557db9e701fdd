Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Modem jobs (menu Gestione modem) against the modem stand-in on COM&lt;n&gt; in the program's folder,
''' which calls the terminal stand-in on 127.0.0.1 when the program dials.</summary>
Public Class GestioneModem

    ''' <summary>Parent side: the terminal and modem stand-ins on a free port and free COM numbers; the modem's log.</summary>
    Private Class Banco
        Implements IDisposable
        Private ReadOnly Cartella As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
        Private ReadOnly Processi As New List(Of Process)
        Private ReadOnly Collegamenti As New List(Of String)
        Private ReadOnly Registro As New StringBuilder

        Public Sub New(Optional ConModem As Boolean = True)
            Dim Radice As String = Path.GetFullPath(Path.Combine(Cartella, "..", "..", "..", ".."))
            Dim L As New TcpListener(IPAddress.Loopback, 0) : L.Start()
            Dim Porta As Integer = CType(L.LocalEndpoint, IPEndPoint).Port : L.Stop()
            Dim Usati As String() = Directory.GetFileSystemEntries(Cartella, "COM*").Select(Function(F) Path.GetFileName(F)).ToArray()
            Dim Liberi As Integer() = Enumerable.Range(2, 63).Where(Function(N) Not Usati.Contains("COM" & N)).OrderBy(Function(N) Guid.NewGuid()).Take(2).ToArray()
            Avvia(Path.Combine(Radice, "stubs", "Terminal", "start.sh") & " " & Porta & " . " & Liberi(1) & " GTS_240 0010", "COM" & Liberi(1))
            Dim T As New TcpClient
            For I As Integer = 1 To 600
                Try : T.Connect(IPAddress.Loopback, Porta) : Exit For : Catch ex As SocketException : Threading.Thread.Sleep(100) : End Try
            Next
            T.Close()
            If ConModem Then Avvia(Path.Combine(Radice, "stubs", "Modem", "start.sh") & " . " & Liberi(0) & " " & Porta, "COM" & Liberi(0))
            Environment.SetEnvironmentVariable("LP_MODEM_COM", Liberi(0).ToString())
        End Sub

        Private Sub Avvia(Comando As String, Collegamento As String)
            Dim P As New Process With {.StartInfo = New ProcessStartInfo("bash", Comando) With {
                .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True, .WorkingDirectory = Cartella}}
            AddHandler P.ErrorDataReceived, Sub(s, e)
                                                SyncLock Registro : Registro.AppendLine(e.Data) : End SyncLock
                                            End Sub
            P.Start() : P.BeginErrorReadLine() : P.BeginOutputReadLine()
            Processi.Add(P) : Collegamenti.Add(Path.Combine(Cartella, Collegamento))
            For I As Integer = 1 To 600
                If Directory.GetFileSystemEntries(Cartella, Collegamento).Length > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
        End Sub

        ''' <summary>What the modem logged: the commands it got and what it did.</summary>
        Public ReadOnly Property Log As String
            Get
                SyncLock Registro : Return Registro.ToString() : End SyncLock
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each P As Process In Processi
                If Not P.HasExited Then P.Kill()
                P.WaitForExit(5000)
            Next
            For Each C As String In Collegamenti : File.Delete(C) : Next
        End Sub
    End Class

    ' ---------------------------------------------------------------- child side helpers
    Private Const TELEFONO As String = "0551234567"

    ''' <summary>A new GTS_240 project whose options put a modem of the given type ("GSM", index 1; "ANALOG", index 0) on
    ''' COM_0, or none ("") with the Telit GPRS modem enabled; the PC port is the stand-in's COM number.</summary>
    Private Shared Sub ProgettoConModem(Tipo As String, Lavoro As Action)
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmOpzioniProgetto Then Return False
                                  Dim O = DirectCast(F, LogicPaint.frmOpzioniProgetto)
                                  O.cmbModem.Text = If(Tipo = "", "No Modem", "COM_0")
                                  If Tipo <> "" Then O.cmbTipoModem.SelectedIndex = If(Tipo = "GSM", 1, 0)
                                  O.chkModemGPRS.Checked = True
                                  O.btnOK.PerformClick()
                                  Return True
                              End Function)
        Programma.NuovoProgetto("GTS_240")
        Programma.Lavoro = Sub()
                               LogicPaint.My.Settings.PortaComPC = CInt(Environment.GetEnvironmentVariable("LP_MODEM_COM")) - 1
                               LogicPaint.My.Settings.ModemNumber = TELEFONO
                               Lavoro()
                           End Sub
    End Sub

    ''' <summary>frmModem answered with a number typed in: Chiama when it is enabled, else Annulla.</summary>
    Private Shared Sub Numero(Testo As String)
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmModem Then Return False
                                  Dim M = DirectCast(F, LogicPaint.frmModem)
                                  M.txtNumero.Text = Testo
                                  Programma.Ris("chiama", M.btnChiama.Enabled)
                                  If M.btnChiama.Enabled Then M.btnChiama.PerformClick() Else M.btnAnnulla.PerformClick()
                                  Return True
                              End Function)
    End Sub

    ''' <summary>A message box answered with the button of the given result (Mono's message box has Yes with no result).</summary>
    Private Shared Sub Rispondi(Risultato As DialogResult)
        Programma.Gestori.Add(Function(F)
                                  Dim B = Controlli(F).OfType(Of Button)().FirstOrDefault(Function(C) C.DialogResult = Risultato OrElse C.Text = Risultato.ToString())
                                  If B Is Nothing Then Return False
                                  B.PerformClick()
                                  Return True
                              End Function)
    End Sub

    Private Shared Function Controlli(C As Control) As IEnumerable(Of Control)
        Return C.Controls.Cast(Of Control)().SelectMany(Function(F) {F}.Concat(Controlli(F)))
    End Function

    ''' <summary>Lets the program's timers run for a while (the debugger's polling thread fills the grid).</summary>
    Private Shared Sub Attendi(Secondi As Double)
        Dim Fine As Date = Now.AddSeconds(Secondi)
        Do While Now < Fine : Application.DoEvents() : Threading.Thread.Sleep(20) : Loop
    End Sub

    Private Shared ReadOnly Property Principale As LogicPaint.MDIMain
        Get
            Return LogicPaint.My.MyProject.Forms.MDIMain
        End Get
    End Property

    Private Shared Function StatoModem() As String
        Return Principale.tssModem.Text & "|" & FlgModemConnesso
    End Function

    ' ---------------------------------------------------------------- GSM modem

    ''' <summary>Connessione modem dials the number from the settings (offered in frmModem) and the status strip shows the
    ''' modem connected.</summary>
    <Fact>
    Public Sub ConnessioneGSMComponeIlNumeroEMostraConnesso()
        Using B As New Banco
            Dim R = Programma.Esegui(AddressOf ScenarioConnessione)
            Assert.Equal(TELEFONO, R("numero"))
            Assert.Equal("COM_0-GSM : Modem connesso!|True", R("stato"))
            Assert.Contains("modem < ATD" & TELEFONO, B.Log)
            Assert.Contains("dialling " & TELEFONO, B.Log)
        End Using
    End Sub

    Public Shared Sub ScenarioConnessione()
                Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmModem Then Return False
                                  Dim M = DirectCast(F, LogicPaint.frmModem)
                                  Programma.Ris("numero", M.txtNumero.Text)
                                  M.btnChiama.PerformClick()
                                  Return True
                              End Function)
        ProgettoConModem("GSM", Sub()
                               Principale.tsmModem.PerformClick()
                               Programma.Ris("stato", StatoModem())
                           End Sub)
    End Sub

    ''' <summary>Over the connected modem the online debugger reads a register of the terminal (DATA 124 = 127, the first
    ''' byte of its IP address); the second Connessione modem click hangs up and the status strip shows it.</summary>
    <Fact>
    Public Sub DebugSulModemGSMEDisconnessione()
        Using B As New Banco
            Dim R = Programma.Esegui(AddressOf ScenarioDebugGSM)
            Assert.Equal("127", R("valore"))
            Assert.Equal("COM_0-GSM : Modem disconnesso!|False", R("stato"))
            Assert.Contains("modem: hung up", B.Log)
            Assert.DoesNotContain("no carrier", B.Log)
        End Using
    End Sub

    Public Shared Sub ScenarioDebugGSM()
                Numero(TELEFONO)
        ProgettoConModem("GSM", Sub()
                               Principale.tsmModem.PerformClick()
                               ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA" & Separatore & "124"})
                               AggiornaElencoDebug(Principale.dgvDebugger, -1)
                               Principale.AccendiDebugger()
                               Attendi(4)
                               Programma.Ris("valore", Principale.dgvDebugger.Item(5, 0).Value)
                               Principale.SpegniDebugger(False)
                               Attendi(1.5)
                               Principale.tsmModem.PerformClick()
                               Programma.Ris("stato", StatoModem())
                           End Sub)
    End Sub

    ''' <summary>frmModem refuses a dial with no number: Chiama stays disabled, Annulla leaves the modem untouched.</summary>
    <Fact>
    Public Sub SenzaNumeroNonCompone()
        Using B As New Banco
            Dim R = Programma.Esegui(AddressOf ScenarioSenzaNumero)
            Assert.Equal("False", R("chiama"))
            Assert.Equal("COM_0-GSM : Modem disconnesso!|False", R("stato"))
            Assert.DoesNotContain("modem <", B.Log)
        End Using
    End Sub

    Public Shared Sub ScenarioSenzaNumero()
                Numero("")
        ProgettoConModem("GSM", Sub()
                               Principale.tsmModem.PerformClick()
                               Programma.Ris("stato", StatoModem())
                           End Sub)
    End Sub

    ''' <summary>With no modem on the port the connection fails with the port's message and the modem stays disconnected.</summary>
    <Fact>
    Public Sub SenzaModemSullaPortaMessaggioDiErrore()
        Using B As New Banco(ConModem:=False)
            Dim R = Programma.Esegui(AddressOf ScenarioSenzaModem)
            Assert.Equal("COM_0-GSM : Modem disconnesso!|False", R("stato"))
            Assert.Matches("\| frmModem \| [^|]+$", R("visti"))          ' the port's error, shown after frmModem
        End Using
    End Sub

    Public Shared Sub ScenarioSenzaModem()
                Numero(TELEFONO)
        ProgettoConModem("GSM", Sub()
                               Principale.tsmModem.PerformClick()
                               Programma.Ris("stato", StatoModem())
                           End Sub)
    End Sub

    ' ---------------------------------------------------------------- analog modem

    ''' <summary>The analog modem is set up, dials, runs frmDebug over the line (it shows the terminal's register) and
    ''' hangs up when frmDebug is closed.</summary>
    <Fact>
    Public Sub ModemAnalogicoDebugEAggancio()
        Using B As New Banco
            Dim R = Programma.Esegui(AddressOf ScenarioAnalogico)
            Assert.Equal("127", R("valore"))
            Assert.EndsWith("frmModem | frmDebug", R("visti"))
            Assert.Contains("modem < AT&A1&B1&C0&D0&H0&I0&K1&M4&N0&P0&R1&S0&T5&U0&Y1", B.Log)
            Assert.Contains("modem: hung up", B.Log)
        End Using
    End Sub

    Public Shared Sub ScenarioAnalogico()
                Numero(TELEFONO)
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmDebug Then Return False
                                  Dim D = DirectCast(F, LogicPaint.frmDebug)
                                  D.AccendiDebugger()
                                  Attendi(4)
                                  Programma.Ris("valore", D.dgvDebugger.Item(5, 0).Value)
                                  D.SpegniDebugger()
                                  D.Close()
                                  Return True
                              End Function)
        ProgettoConModem("ANALOG", Sub()
                               ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA" & Separatore & "124"})
                               Principale.tsmModem.PerformClick()
                           End Sub)
    End Sub

    ' ---------------------------------------------------------------- GPRS modem (Telit) and its scripts

    ''' <summary>GPRS debug: with Debugger Modem GPRS on, Connessione modem dials (ATE1, ATD), the debugger reads the
    ''' terminal's register through the modem, and the next click escapes with +++ and hangs up.</summary>
    <Fact>
    Public Sub DebugGPRS()
        Using B As New Banco
            Dim R = Programma.Esegui(AddressOf ScenarioGPRS)
            Assert.Equal("Modem GPRS : Modem connesso!|True", R("connesso"))
            Assert.Equal("127", R("valore"))
            Assert.Equal("Modem GPRS : Modem disconnesso!|False", R("stato"))
            Assert.Contains("modem < ATE1", B.Log)
            Assert.Contains("modem: hung up", B.Log)
        End Using
    End Sub

    Public Shared Sub ScenarioGPRS()
                Numero(TELEFONO)
        ProgettoConModem("", Sub()
                               Principale.tsmDebugGPRS.PerformClick()
                               Principale.tsmModem.PerformClick()
                               Programma.Ris("connesso", StatoModem())
                               ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA" & Separatore & "124"})
                               AggiornaElencoDebug(Principale.dgvDebugger, -1)
                               Principale.AccendiDebugger()
                               Attendi(4)
                               Programma.Ris("valore", Principale.dgvDebugger.Item(5, 0).Value)
                               Principale.tsmModem.PerformClick()
                               Programma.Ris("stato", StatoModem())
                           End Sub)
    End Sub

    ''' <summary>Configurazione modem writes ConfigModem.bin from the dialog's fields and downloads it to the modem
    ''' (AT#WSCRIPT, the file's bytes, AT#STARTMODESCR), which then lists it back to AT#LSCRIPT.</summary>
    <Fact>
    Public Sub ConfigurazioneModemScriveEScaricaConfigModem()
        Using B As New Banco
            Dim R = Programma.Esegui(AddressOf ScenarioConfigurazione)
            Dim Righe As String() = R("file").Split("|"c)
            Assert.Equal("GPRS_APN=Vodafone", Righe(0))
            Assert.Equal("FTP_Server=ftp.example", Righe(3))
            Assert.Equal("NomeFileScript=main.py", Righe(7))
            Assert.Contains("#LSCRIPT: ""ConfigModem.bin""," & R("lunghezza"), R("elenco"))
            Assert.Contains("modem < AT#STARTMODESCR=1,40", B.Log)
            Assert.Contains("Configurazione scaricata correttamente!", R("visti"))
        End Using
    End Sub

    Public Shared Sub ScenarioConfigurazione()
                Rispondi(DialogResult.Yes)
        Programma.Gestori.Add(Function(F)
                                  If Not TypeOf F Is LogicPaint.frmConfigModem Then Return False
                                  Dim C = DirectCast(F, LogicPaint.frmConfigModem)
                                  C.cmbGPRS_APN.SelectedItem = "Vodafone"
                                  C.txtFTP_Server.Text = "ftp.example"
                                  C.txtNomeFile.Text = "main.py"
                                  C.btnDownloadConfig.PerformClick()
                                  C.Close()
                                  Return True
                              End Function)
        ProgettoConModem("", Sub()
                               Dim Bin As String = Path.Combine(WorkDirectory, "ConfigModem.bin")
                               File.Delete(Bin)
                               Principale.tsmConfigModem.PerformClick()
                               Programma.Ris("file", String.Join("|", File.ReadAllLines(Bin)))
                               Programma.Ris("lunghezza", New FileInfo(Bin).Length)
                               File.Delete(Bin)
                               SerRem.WaitModemStartReg()
                               Programma.Ris("elenco", Risposta)
                               LogicPaint.My.MyProject.Forms.frmTrasmetti.Termina()
                           End Sub)
    End Sub

    ''' <summary>Download script sends the chosen .py file with AT#WSCRIPT and selects it with AT#ESCRIPT; the modem then
    ''' lists it back with its size.</summary>
    <Fact>
    Public Sub DownloadScriptElencatoDalModem()
        Using B As New Banco
            Dim R = Programma.Esegui(AddressOf ScenarioScript)
            Assert.Contains("#LSCRIPT: ""prova.py"",35", R("elenco"))
            Assert.Contains("modem < AT#ESCRIPT=""prova.py""", B.Log)
        End Using
    End Sub

    Public Shared Sub ScenarioScript()
        Dim Script As String = Path.Combine(Path.GetTempPath(), "prova.py")
        File.WriteAllText(Script, "import MDM" & vbLf & "print('modem ok')" & vbLf & "#fine" & vbLf)
        Rispondi(DialogResult.Yes)
        Programma.Gestori.Add(Function(F)
                                  Dim Apri = Controlli(F).OfType(Of Button)().FirstOrDefault(Function(C) C.Text = "Open")
                                  If Apri Is Nothing Then Return False
                                  Controlli(F).OfType(Of ComboBox)().First(Function(C) C.Text = "").Text = Script
                                  Apri.PerformClick()
                                  Return True
                              End Function)
        ProgettoConModem("", Sub()
                               Principale.tsmModemScript.PerformClick()
                               SerRem.WaitModemStartReg()
                               Programma.Ris("elenco", Risposta)
                               LogicPaint.My.MyProject.Forms.frmTrasmetti.Termina()
                           End Sub)
    End Sub
End Class
