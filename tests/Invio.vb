Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Sending a compiled application's pages: the compiled file opens the pages section with its "Pages" record.</summary>
Public Class Invio
    ''' <summary>Compile and send over TCP (KS_667, TxFileDaRemoto): the application goes to the flash, the pages (header
    ''' at Page_Addr 08080000) to the pages memory after the clear of the pages section, not to the flash.</summary>
    <Fact>
    Public Sub PagineInviateDaRemoto()
        Dim R = ConTerminale(AddressOf ScenarioRemoto, "KS_667 0667")
        Assert.Equal("True|06677AB7|FFFFFFFF", R("esito"))
    End Sub

    Public Shared Sub ScenarioRemoto()
        Progetto("KS_667", True)
        Programma.Lavoro = Sub()
                               LogicPaint.My.MyProject.Forms.MDIMain.tsbCompilaInvia.PerformClick()
                               Programma.Ris("esito", FlgOK & "|" & Leggi("08080000"))
                           End Sub
    End Sub

    ''' <summary>Compile and send over the serial link (CAN_320, TxApplicationCAN): the pages (header at Page_Addr 040000)
    ''' reach the pages memory, not only the PLC program of the Set_Up section.</summary>
    <Fact>
    Public Sub PagineInviateCan()
        Dim R = ConTerminale(AddressOf ScenarioCan, "CAN_320 0320")
        Assert.Equal("True|03207AB7|FFFFFFFF", R("esito"))
    End Sub

    Public Shared Sub ScenarioCan()
        Progetto("CAN_320", False)
        Programma.Lavoro = Sub()
                               LogicPaint.My.MyProject.Forms.MDIMain.tsbCompilaInvia.PerformClick()
                               Programma.Ris("esito", FlgOK & "|" & Leggi("00040000"))
                           End Sub
    End Sub

    ''' <summary>The pages memory ("f", written by the pages section) and the flash ("q") at Addr, two words each, read over
    ''' TCP as "pages|flash".</summary>
    Private Shared Function Leggi(Addr As String) As String
        FlgRemote = True
        LogicPaint.SerRem.ConnessioneRemota(False)
        Dim Ris As String = String.Join("|", {"f", "q"}.Select(Function(C)
                                                                   Dim Cmd As String = "00" & C & Addr & "02"
                                                                   Dim Risposta As String = LogicPaint.SerRem.SendString(ChrW(2) & Cmd & LogicPaint.SerRem.CalcolaCheck(Cmd) & ChrW(3))
                                                                   Return If(Risposta.Length >= 4, Risposta.Substring(1, Risposta.Length - 4), Risposta)
                                                               End Function))
        LogicPaint.SerRem.ChiudiCom()
        Return Ris
    End Function

    ''' <summary>Child side: a new project for Modello whose terminal address is the stand-in's, sent over TCP when Remoto
    ''' (else over COM1, the stand-in's pty); compile and transfer windows run to their end, questions get No.</summary>
    Private Shared Sub Progetto(Modello As String, Remoto As Boolean)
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
        Programma.NuovoProgetto(Modello)
        Programma.Gestori.Add(Function(F) TypeOf F Is LogicPaint.frmCompila OrElse TypeOf F Is LogicPaint.frmTrasmetti OrElse TypeOf F Is LogicPaint.frmWait)
        Programma.Gestori.Add(Function(F) Compila.Rispondi(F, DialogResult.No))
    End Sub

    ''' <summary>Parent side: runs the scenario with the stand-in terminal (model and type in Modello) up on a free port.</summary>
    Private Shared Function ConTerminale(Scenario As Action, Modello As String) As Dictionary(Of String, String)
        Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        L.Start() : Dim Porta As Integer = CType(L.LocalEndpoint, Net.IPEndPoint).Port : L.Stop()
        Dim Cartella As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        Dim Info As New ProcessStartInfo("bash", $"""{Cartella}/../../../../stubs/Terminal/start.sh"" {Porta} ""{Cartella}"" 1 {Modello}") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using T As Process = Process.Start(Info)
            Try
                Assert.StartsWith("terminal", T.StandardOutput.ReadLine())
                Environment.SetEnvironmentVariable("LP_PORTA", Porta.ToString)
                Return Programma.Esegui(Scenario, 200)
            Finally
                T.Kill()
            End Try
        End Using
    End Function
End Class
