Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.SerRem

''' <summary>Boot loader update over serial against the stand-in terminal, whose pty is COM1 in the program's
''' working folder: the ARM ROM boot loader (KS_667) and the legacy loader (GTS_240); the legacy operating system update.</summary>
Public Class Boot
    Private Shared ReadOnly Cartella As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)

    ''' <summary>Parent side: runs the scenario with the stand-in up (its port in LP_PORTA, its model Modello), then stops it.</summary>
    Private Shared Function ConTerminale(Scenario As Action, Modello As String, Tipo As String) As Dictionary(Of String, String)
        Dim L As New TcpListener(IPAddress.Loopback, 0)
        L.Start() : Dim Porta As Integer = CType(L.LocalEndpoint, IPEndPoint).Port : L.Stop()
        Dim Radice As String = Path.GetFullPath(Path.Combine(Cartella, "..", "..", "..", ".."))
        Dim Info As New ProcessStartInfo("bash", $"""{Radice}/stubs/Terminal/start.sh"" {Porta} ""{Cartella}"" 1 {Modello} {Tipo}") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using T As Process = Process.Start(Info)
            Try
                If Not T.StandardOutput.ReadLine().StartsWith("terminal") Then Throw New Exception("stand-in not started")
                Environment.SetEnvironmentVariable("LP_PORTA", Porta.ToString)
                Return Programma.Esegui(Scenario, 240)
            Finally
                T.Kill()
            End Try
        End Using
    End Function

    ''' <summary>Child side: a new project for Modello on COM1 (terminal address 127.0.0.1:LP_PORTA), the boot question answered Yes, the other message boxes OK,
    ''' the transfer window left to run to its end.</summary>
    Private Shared Sub Progetto(Modello As String)
        Programma.Gestori.Add(Function(F)
                                  Dim O = TryCast(F, LogicPaint.frmOpzioniProgetto)
                                  If O Is Nothing Then Return False
                                  O.txtIPAddr0.Text = "127" : O.txtIPAddr1.Text = "0" : O.txtIPAddr2.Text = "0" : O.txtIPAddr3.Text = "1"
                                  O.txtPorta.Text = Environment.GetEnvironmentVariable("LP_PORTA")
                                  O.btnOK.PerformClick()
                                  LogicPaint.My.MySettings.Default.SerRem = False
                                  LogicPaint.My.MySettings.Default.PortaComPC = 0
                                  Return True
                              End Function)
        Programma.NuovoProgetto(Modello)
        Programma.Gestori.Add(Function(F)
                                  If F.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing Then Return TypeOf F Is LogicPaint.frmTrasmetti
                                  F.DialogResult = DialogResult.Yes
                                  Return True
                              End Function)
    End Sub

    ''' <summary>Reads Parole words of the stand-in's flash from Indirizzo over TCP through the program's SendString.</summary>
    Private Shared Function Flash(Indirizzo As String, Parole As Integer) As String
        FlgRemote = True
        Try
            ConnessioneRemota(False)
            Dim C As String = "00q" & Indirizzo & Parole.ToString("X2")
            Dim R As String = SendString(ChrW(2) & C & CalcolaCheck(C) & ChrW(3))
            Return If(R.Length >= 4, R.Substring(1, R.Length - 4), R)
        Finally
            ChiudiCom()
            FlgRemote = False
        End Try
    End Function

    ''' <summary>Update the boot on KS_667 (STM32 ROM boot loader, 8E1): the stand-in's flash holds the boot file's records
    ''' from 08000000 on, and the program reports success.</summary>
    <Fact>
    Public Sub AggiornaBootARM()
        Dim R = ConTerminale(AddressOf ScenarioARM, "KS_667", "0667")
        Assert.Equal(R("file"), R("flash"))
        Assert.EndsWith(R("ok"), R("visti"))
    End Sub

    Public Shared Sub ScenarioARM()
        Progetto("KS_667")
        Programma.Lavoro = Sub()
                               Dim Righe As String() = IO.File.ReadAllLines(SysDlcDirectory & Terminale.PathBoot.Replace("\", "/"))
                               Programma.Ris("file", String.Concat(Righe.Where(Function(L) L.StartsWith("S3")).Select(Function(L) L.Substring(12, L.Length - 14))))
                               Programma.Ris("ok", ResourcesLang(325))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmAggiornaBoot.PerformClick()
                               Programma.Ris("flash", Flash("08000000", 144))
                           End Sub
    End Sub

    ''' <summary>Update the boot on GTS_240 (H8 boot mode, 9600 8N1, bytes above 7F under the 8-bit locale): the stand-in's
    ''' flash holds the boot file's records from 0 on, and the program reports success.</summary>
    <Fact>
    Public Sub AggiornaBootLegacy()
        Dim R = ConTerminale(AddressOf ScenarioLegacy, "GTS_240", "0240")
        Assert.Equal(R("file"), R("flash"))
        Assert.EndsWith(R("ok"), R("visti"))
    End Sub

    Public Shared Sub ScenarioLegacy()
        Progetto("GTS_240")
        Programma.Lavoro = Sub()
                               Dim Righe As String() = IO.File.ReadAllLines(SysDlcDirectory & Terminale.PathBoot.Replace("\", "/"))
                               Programma.Ris("file", String.Concat(Righe.Where(Function(L) L.StartsWith("S2")).Select(Function(L) L.Substring(10, L.Length - 12))))
                               Programma.Ris("ok", ResourcesLang(325))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmAggiornaBoot.PerformClick()
                               Programma.Ris("flash", Flash("00000000", 144))
                           End Sub
    End Sub

    ''' <summary>Update the operating system on GTS_240 (legacy "SYS" transfer, 19200 8N1, raw packets): the stand-in's flash
    ''' holds the system file's first record.</summary>
    <Fact>
    Public Sub AggiornaSistemaOperativoLegacy()
        Dim R = ConTerminale(AddressOf ScenarioSistemaLegacy, "GTS_240", "0240")
        Assert.Equal(R("file"), R("flash"))
        Assert.EndsWith(R("ok"), R("visti"))
    End Sub

    Public Shared Sub ScenarioSistemaLegacy()
        Progetto("GTS_240")
        Programma.Lavoro = Sub()
                               Dim Righe As String() = IO.File.ReadAllLines(SysDlcDirectory & Terminale.PathSys.Replace("\", "/"))
                               Programma.Ris("file", Righe.First(Function(L) L.StartsWith("S2")).Substring(10, 32))
                               Programma.Ris("ok", ResourcesLang(325))
                               LogicPaint.My.MyProject.Forms.MDIMain.tsmAggiornaSistemaOperativo.PerformClick()
                               Programma.Ris("flash", Flash("00000000", 8))
                           End Sub
    End Sub
End Class
