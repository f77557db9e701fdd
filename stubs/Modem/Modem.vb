Option Compare Binary
' Stand-in for a modem (Hayes commands, Telit script commands) on the pty that start.sh links as COM<n>: the program's
' bytes come in on stdin, the modem's go out on stdout. ATD<number> calls the terminal stand-in (TCP 127.0.0.1:<port>,
' the only argument) and relays bytes both ways until the +++ escape / ATH / the terminal hanging up.
' Result codes of the basic commands are lowercase ("ok", "connect": SerRem.vb waits for them in either case), those
' of the '#' script commands uppercase ("OK", ">>>": SerRem.vb WaitModemStartReg/AttesaRispostaModem).
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Module Modem
    Private ReadOnly Ingresso As New BlockingCollection(Of Integer)   ' bytes from the program
    Private ReadOnly Blocco As New Object
    Private Uscita As Stream                                          ' bytes to the program
    Private PortaTerminale As Integer
    Private Linea As TcpClient                                        ' the call in progress, Nothing on hook
    Private InLinea As Boolean                                        ' online (relaying) rather than in command mode
    Private Eco As Boolean = True
    Private UltimoByte As DateTime = DateTime.MinValue
    Private ReadOnly Guardia As TimeSpan = TimeSpan.FromSeconds(1)    ' escape guard time (S12 = 50)
    Private ReadOnly Script As New SortedDictionary(Of String, Byte())(StringComparer.Ordinal)

    Sub Main(args As String())
        PortaTerminale = CInt(args(0))
        Uscita = Console.OpenStandardOutput()
        Dim Lettore As New Thread(AddressOf LeggiIngresso) With {.IsBackground = True}
        Lettore.Start()
        Dim Comando As New StringBuilder, b As Integer
        Do
            If InLinea Then
                Relay()
            ElseIf Ingresso.TryTake(b, Timeout.Infinite) Then
                UltimoByte = DateTime.Now
                If Eco Then Scrivi(ChrW(b))
                If b = 13 Then
                    Esegui(Comando.ToString) : Comando.Clear()
                ElseIf b <> 10 Then
                    Comando.Append(ChrW(b))
                End If
            Else
                Exit Do
            End If
        Loop
    End Sub

    Private Sub LeggiIngresso()
        Dim Flusso As Stream = Console.OpenStandardInput(), Buf(4095) As Byte, n As Integer
        Do
            n = Flusso.Read(Buf, 0, Buf.Length)
            For i As Integer = 0 To n - 1 : Ingresso.Add(Buf(i)) : Next
        Loop While n > 0
        Ingresso.CompleteAdding()
    End Sub

    Private Sub Scrivi(Testo As String)
        Dim Dati As Byte() = Encoding.GetEncoding(28591).GetBytes(Testo)
        SyncLock Blocco
            Uscita.Write(Dati, 0, Dati.Length) : Uscita.Flush()
        End SyncLock
    End Sub

    Private Sub Rispondi(Codice As String)
        Console.Error.WriteLine("modem: " & Codice)
        Scrivi(vbCrLf & Codice & vbCrLf)
    End Sub

    ''' <summary>One command line: anything before "AT" is ignored, as a modem does.</summary>
    Private Sub Esegui(Riga As String)
        Dim Inizio As Integer = Riga.ToUpperInvariant.IndexOf("AT")
        If Inizio < 0 Then Return
        Dim Cmd As String = Riga.Substring(Inizio + 2).Trim
        Console.Error.WriteLine("modem < AT" & Cmd)
        If Cmd.StartsWith("#") Then
            EseguiScript(Cmd)
        ElseIf Cmd.ToUpperInvariant.StartsWith("D") Then
            Componi(Cmd.Substring(1))
        Else
            For Each M As Match In Regex.Matches(Cmd.ToUpperInvariant, "(&?[A-Z])(\d*)")
                Select Case M.Groups(1).Value
                    Case "E" : Eco = M.Groups(2).Value = "1"
                    Case "H" : Riaggancia()
                    Case "Z" : Riaggancia() : Eco = True       ' Z restores the stored profile
                End Select
            Next
            Rispondi("ok")
        End If
    End Sub

    Private Sub Componi(Numero As String)
        Numero = Regex.Replace(Numero, "[^0-9*#+]", "")             ' dial modifiers (T, P, W, commas) are not digits
        If Numero = "" OrElse Linea IsNot Nothing Then Rispondi("error") : Return
        Console.Error.WriteLine("modem: dialling " & Numero & " -> terminal 127.0.0.1:" & PortaTerminale)
        Dim Chiamata As TcpClient
        Try
            Chiamata = New TcpClient("127.0.0.1", PortaTerminale)
        Catch ex As SocketException
            Rispondi("no carrier") : Return
        End Try
        SyncLock Blocco
            Linea = Chiamata : InLinea = True
        End SyncLock
        Dim Ricevi As New Thread(Sub() RiceviTerminale(Chiamata)) With {.IsBackground = True}
        Ricevi.Start()
        Rispondi("connect")
    End Sub

    Private Sub Riaggancia()
        SyncLock Blocco
            If Linea IsNot Nothing Then Linea.Close() : Linea = Nothing : Console.Error.WriteLine("modem: hung up")
            InLinea = False
        End SyncLock
    End Sub

    ''' <summary>Online: bytes go to the terminal; "+++" between two guard times of silence goes back to command mode.</summary>
    Private Sub Relay()
        Dim Piu As Integer = 0, b As Integer
        Do While InLinea
            If Ingresso.TryTake(b, 100) Then
                Dim Quiete As Boolean = DateTime.Now - UltimoByte >= Guardia
                UltimoByte = DateTime.Now
                If b = AscW("+"c) AndAlso Piu < 3 AndAlso (Piu > 0 OrElse Quiete) Then
                    Piu += 1
                Else
                    Inoltra(Piu, b) : Piu = 0
                End If
            ElseIf Ingresso.IsCompleted Then
                Return
            ElseIf Piu > 0 AndAlso DateTime.Now - UltimoByte >= Guardia Then
                If Piu = 3 Then
                    SyncLock Blocco
                        InLinea = False
                    End SyncLock
                    Rispondi("ok")
                Else
                    Inoltra(Piu, -1)
                End If
                Piu = 0
            End If
        Loop
    End Sub

    Private Sub Inoltra(Piu As Integer, b As Integer)
        Dim Dati As New List(Of Byte)(Enumerable.Repeat(CByte(AscW("+"c)), Piu))
        If b >= 0 Then Dati.Add(CByte(b))
        Dim Chiamata As TcpClient = Linea
        Try
            If Chiamata IsNot Nothing Then Chiamata.GetStream.Write(Dati.ToArray, 0, Dati.Count)
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
            ' the call has dropped: RiceviTerminale reports it
        End Try
    End Sub

    Private Sub RiceviTerminale(Chiamata As TcpClient)
        Dim Buf(4095) As Byte, n As Integer
        Try
            Dim Flusso As NetworkStream = Chiamata.GetStream
            Do
                n = Flusso.Read(Buf, 0, Buf.Length)
                SyncLock Blocco
                    If InLinea AndAlso Linea Is Chiamata Then Uscita.Write(Buf, 0, n) : Uscita.Flush()
                End SyncLock
            Loop While n > 0
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
        End Try
        SyncLock Blocco
            If Linea IsNot Chiamata Then Return                      ' hung up from this side
            Linea = Nothing : Chiamata.Close()
            If InLinea Then InLinea = False : Rispondi("no carrier")
        End SyncLock
    End Sub

    ''' <summary>Telit script commands: list, write (after the ">>>" prompt, exactly the announced bytes), select, start mode.</summary>
    Private Sub EseguiScript(Cmd As String)
        Dim M As Match = Regex.Match(Cmd, "^#(\w+)(?:=(.*))?$")
        Dim Arg As String = M.Groups(2).Value.Trim
        Select Case M.Groups(1).Value.ToUpperInvariant
            Case "LSCRIPT"
                For Each S As KeyValuePair(Of String, Byte()) In Script
                    Scrivi(vbCrLf & "#LSCRIPT: """ & S.Key & """," & S.Value.Length)
                Next
                Rispondi("OK")
            Case "WSCRIPT"
                Dim P As Match = Regex.Match(Arg, "^""([^""]+)"",(\d+)")
                If Not P.Success Then Rispondi("ERROR") : Return
                Dim Dati(CInt(P.Groups(2).Value) - 1) As Byte, b As Integer
                Scrivi(vbCrLf & ">>> ")
                For i As Integer = 0 To Dati.Length - 1
                    If Not Ingresso.TryTake(b, 10000) Then Rispondi("ERROR") : Return   ' the data stopped short
                    Dati(i) = CByte(b)
                Next
                Script(P.Groups(1).Value) = Dati
                Console.Error.WriteLine("modem: script " & P.Groups(1).Value & " stored, " & Dati.Length & " bytes")
                Rispondi("OK")
            Case "ESCRIPT"
                If Not Script.ContainsKey(Arg.Trim(""""c)) Then Rispondi("ERROR") : Return
                Console.Error.WriteLine("modem: script to run " & Arg)
                Rispondi("OK")
            Case "STARTMODESCR"
                If Not Regex.IsMatch(Arg, "^[0-2](,\d+)?$") Then Rispondi("ERROR") : Return
                Console.Error.WriteLine("modem: script start mode " & Arg)
                Rispondi("OK")
            Case Else
                Rispondi("ERROR")
        End Select
    End Sub

End Module
