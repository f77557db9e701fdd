Option Compare Binary
' Stand-in for the terminal (HMI/PLC device): listens on 127.0.0.1:<port> and on a pseudo-terminal linked as
' <dir>/COM<n>. Usage: mono Terminal.exe <port> <dir> [n=1] [model=KS_667] [type=0667]

Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Threading

Module Terminale
    <StructLayout(LayoutKind.Sequential)>
    Private Structure PollFd
        Public Fd As Integer
        Public Events As Short
        Public REvents As Short
    End Structure

    Private Declare Function posix_openpt Lib "libc" (ByVal Flags As Integer) As Integer
    Private Declare Function grantpt Lib "libc" (ByVal Fd As Integer) As Integer
    Private Declare Function unlockpt Lib "libc" (ByVal Fd As Integer) As Integer
    Private Declare Function ptsname Lib "libc" (ByVal Fd As Integer) As IntPtr
    Private Declare Function tcgetattr Lib "libc" (ByVal Fd As Integer, ByVal T As IntPtr) As Integer
    Private Declare Function tcsetattr Lib "libc" (ByVal Fd As Integer, ByVal Az As Integer, ByVal T As IntPtr) As Integer
    Private Declare Sub cfmakeraw Lib "libc" (ByVal T As IntPtr)
    Private Declare Ansi Function symlink Lib "libc" (ByVal Dest As String, ByVal Link As String) As Integer
    Private Declare Ansi Function unlink Lib "libc" (ByVal Link As String) As Integer
    Private Declare Ansi Function open Lib "libc" (ByVal Nome As String, ByVal Flags As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal Fd As Integer) As Integer
    Private Declare Function poll Lib "libc" (ByRef P As PollFd, ByVal N As UInteger, ByVal Timeout As Integer) As Integer
    Private Declare Function read Lib "libc" (ByVal Fd As Integer, ByVal Buf As Byte(), ByVal N As IntPtr) As IntPtr
    Private Declare Function write Lib "libc" (ByVal Fd As Integer, ByVal Buf As Byte(), ByVal N As IntPtr) As IntPtr

    Private Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100, POLLIN As Short = 1, POLLHUP As Short = &H10

    Sub Main(ByVal Args As String())
        PortaTcp = CInt(Args(0))
        Dim Link As String = Path.Combine(Path.GetFullPath(Args(1)), "COM" & If(Args.Length > 2, Args(2), "1"))
        If Args.Length > 4 Then Nome = Args(3) : Tipo = Args(4)
        Dim Cfg As String = Path.Combine(Path.GetFullPath(Args(1)), "Resources", "Terminal.cfg")
        If File.Exists(Cfg) AndAlso Not Text.RegularExpressions.Regex.IsMatch(File.ReadAllText(Cfg), "\[" & Nome & "\][^\[]*MICROPROCESSORE=ARM") Then CifreFlash = 6
        Interpretato = File.Exists(Cfg) AndAlso Text.RegularExpressions.Regex.IsMatch(File.ReadAllText(Cfg), "\[" & Nome & "\][^\[]*LADDER_INTERPRETATO=YES")
        Inizializza()
        Dim Server As New TcpListener(IPAddress.Loopback, PortaTcp)
        Server.Start()
        Dim Ascolto As New Thread(Sub()
                                      Do
                                          Dim Client As TcpClient = Server.AcceptTcpClient()
                                          Dim T As New Thread(Sub() ServiTcp(Client)) With {.IsBackground = True}
                                          T.Start()
                                      Loop
                                  End Sub) With {.IsBackground = True}
        Ascolto.Start()
        ServiPty(Link)
    End Sub

    Private Sub ServiTcp(ByVal Client As TcpClient)
        Using Client
            Dim S As NetworkStream = Client.GetStream()
            Dim C As New Collegamento(Sub(B) S.Write(B, 0, B.Length))
            Dim Buf(4095) As Byte
            Try
                Do
                    If Client.Client.Poll(40000, SelectMode.SelectRead) Then
                        Dim N As Integer = S.Read(Buf, 0, Buf.Length)
                        If N = 0 Then Exit Do
                        C.Ricevi(Buf, N)
                    ElseIf C.HaDati Then
                        C.Silenzio()
                    End If
                Loop
            Catch ex As IOException
            Catch ex As SocketException
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The serial side. The pty master reports POLLHUP while the program has the port closed; when the
    ''' program opens it and sends nothing for 1.5 s, the terminal sends its pages (the "send program"
    ''' a user starts on the device for the program's Receive).
    ''' </summary>
    Private Sub ServiPty(ByVal Link As String)
        Dim Fd As Integer = posix_openpt(O_RDWR Or O_NOCTTY)
        If Fd < 0 OrElse grantpt(Fd) <> 0 OrElse unlockpt(Fd) <> 0 Then Throw New IOException("pty")
        Dim Tio As IntPtr = Marshal.AllocHGlobal(256)
        tcgetattr(Fd, Tio) : cfmakeraw(Tio) : tcsetattr(Fd, 0, Tio)
        Dim Slave As String = Marshal.PtrToStringAnsi(ptsname(Fd))
        close(open(Slave, O_RDWR Or O_NOCTTY))         ' a slave opened and closed once makes the master report POLLHUP until the program opens it
        unlink(Link)
        If symlink(Slave, Link) <> 0 Then Throw New IOException("symlink " & Link)
        Console.WriteLine("terminal " & Nome & ": tcp 127.0.0.1:" & PortaTcp & ", serial " & Link)
        Dim C As Collegamento = Nothing, Buf(4095) As Byte
        Dim Apertura, Ultimo As DateTime, Ricevuto As Boolean
        Do
            Dim P As New PollFd With {.Fd = Fd, .Events = POLLIN}
            poll(P, 1, 20)
            If (P.REvents And POLLHUP) <> 0 Then
                C = Nothing
                Thread.Sleep(20)
                Continue Do
            End If
            If C Is Nothing Then
                C = New Collegamento(Sub(B) write(Fd, B, New IntPtr(B.Length)))
                Apertura = DateTime.Now : Ricevuto = False
            End If
            If (P.REvents And POLLIN) <> 0 Then
                Dim N As Integer = read(Fd, Buf, New IntPtr(Buf.Length)).ToInt32()
                If N > 0 Then Ricevuto = True : Ultimo = DateTime.Now : C.Ricevi(Buf, N)
            ElseIf C.HaDati AndAlso (DateTime.Now - Ultimo).TotalMilliseconds >= 40 Then
                C.Silenzio()
            ElseIf Not Ricevuto AndAlso (DateTime.Now - Apertura).TotalMilliseconds >= 1500 Then
                Ricevuto = True
                C.InviaPagine()
            End If
        Loop
    End Sub
End Module
