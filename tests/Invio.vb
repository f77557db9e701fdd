Imports System.Windows.Forms
Imports LogicPaint.Variabili_Costanti

''' <summary>Sending a compiled application's pages: the compiled file opens the pages section with its "Pages" record.</summary>
Public Class Invio
    ''' <summary>Compile and send over TCP (KS_667, TxFileDaRemoto): the application (led by its Set_Up record at 08040000)
    ''' goes to the flash, the pages (header at Page_Addr 08080000) to the pages memory after the clear of the pages
    ''' section, not to the flash.</summary>
    <Fact>
    Public Sub PagineInviateDaRemoto()
        Dim R = ConTerminale(AddressOf ScenarioRemoto, "KS_667 0667")
        Assert.Equal("True|5365745F|06677AB7|FFFFFFFF", R("esito"))
    End Sub

    Public Shared Sub ScenarioRemoto()
        Progetto("KS_667", True)
        Programma.Lavoro = Sub()
                               LogicPaint.My.MyProject.Forms.MDIMain.tsbCompilaInvia.PerformClick()
                               Programma.Ris("esito", FlgOK & "|" & Leggi("q08040000", "f08080000", "q08080000"))
                           End Sub
    End Sub

    ''' <summary>Compile and send pages only / PLC only, as each model shows them, over the serial link: pages only puts
    ''' the pages (Page_Addr) and not the program (Memoria(0)) into the pages memory ("f"), PLC only then puts the program
    ''' and not the pages into the flash ("q"); "-" where the model hides the item.</summary>
    <Theory>
    <InlineData("VTM_804 0804", "-", "-")>
    <InlineData("GTS_240 0010", "00107AB7|FFFFFFFF", "-")>
    <InlineData("CAN_320 0320", "03207AB7|FFFFFFFF", "5365745F|FFFFFFFF")>
    Public Sub SoloPagineOSoloPlc(Modello As String, Pagine As String, Plc As String)
        Environment.SetEnvironmentVariable("LP_TERM", Modello.Split(" "c)(0))
        Dim R = ConTerminale(AddressOf ScenarioSolo, Modello)
        Assert.Equal(Pagine & "/" & Plc, R("pagine") & "/" & R("plc"))
    End Sub

    Public Shared Sub ScenarioSolo()
        Progetto(Environment.GetEnvironmentVariable("LP_TERM"), False)
        Programma.Lavoro = Sub()
                               Dim M = LogicPaint.My.MyProject.Forms.MDIMain
                               Dim Invia = Function(Voce As ToolStripMenuItem, Area As String, Si As String, No As String)
                                               If Not Voce.Available Then Return "-"
                                               Voce.PerformClick()
                                               Return Leggi(Area & Si, Area & No)
                                           End Function
                               Programma.Ris("pagine", Invia(M.tsmCompilaInviaPag, "f", Terminale.Page_Addr, Terminale.Memoria(0)))
                               Programma.Ris("plc", Invia(M.tsmCompilaInviaPLC, "q", Terminale.Memoria(0), Terminale.Page_Addr))
                           End Sub
    End Sub

    ''' <summary>Two words of each memory and address asked ("f" the pages memory, written by the pages section, "q" the
    ''' flash, then the address), read over TCP and joined by "|".</summary>
    Private Shared Function Leggi(ParamArray Letture As String()) As String
        FlgRemote = True
        LogicPaint.SerRem.ConnessioneRemota(False)
        Dim Ris As String = String.Join("|", Letture.Select(Function(C)
                                                                Dim Cmd As String = "00" & C & "02"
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
                T.StandardOutput.ReadLine()                                 ' waits until the stand-in is up
                Environment.SetEnvironmentVariable("LP_PORTA", Porta.ToString)
                Return Programma.Esegui(Scenario, 200)
            Finally
                T.Kill()
            End Try
        End Using
    End Function
End Class
