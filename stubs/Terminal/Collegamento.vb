Option Compare Binary
' Stand-in for the terminal: one link (TCP connection or the serial pty) and the answer to each frame,
' computed from the frame and the memories (Memoria.vb).

Imports System.Text
Imports System.Threading

Public Class Collegamento
    Private Const STX As Byte = 2, ETX As Byte = 3, EOT As Char = ChrW(4), ACK As Byte = 6, NAK As Byte = &HF, SYN As Byte = &H16
    Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Private ReadOnly Uscita As Action(Of Byte())
    Private ReadOnly Buffer As New List(Of Byte)
    Private Modo As Integer                                  ' 0 frames, 1 waiting for the lone STX (after SYS/GOD/PAG), 2 raw packets, 3-4 ROM boot loaders (Boot.vb)
    Private Destinazione As SortedDictionary(Of Long, Byte)  ' memory of the raw packets
    Private InSistema As Boolean                             ' after "boot" the records are operating system

    Public Sub New(ByVal Scrivi As Action(Of Byte()))
        Uscita = Scrivi
    End Sub

    Public ReadOnly Property HaDati As Boolean
        Get
            Return Buffer.Count > 0
        End Get
    End Property

    Public Sub Ricevi(ByVal Dati As Byte(), ByVal N As Integer)
        For i As Integer = 0 To N - 1 : Buffer.Add(Dati(i)) : Next
        If CaricatoreRom() OrElse Modo = 2 Then Return
        Do
            Dim I As Integer = Buffer.IndexOf(STX)
            If I < 0 Then Buffer.Clear() : Return
            Buffer.RemoveRange(0, I)
            Dim J As Integer = Buffer.IndexOf(ETX)
            If J < 0 Then Return
            Dim Corpo As String = Latin1.GetString(Buffer.ToArray(), 1, J - 1)
            Buffer.RemoveRange(0, J + 1)
            Rispondi(Corpo)
        Loop
    End Sub

    ''' <summary>A pause in the incoming bytes ends an unframed message: the lone STX that starts the erase, or a raw packet.</summary>
    Public Sub Silenzio()
        If Modo = 1 AndAlso Buffer.Count = 1 AndAlso Buffer(0) = STX Then
            Buffer.Clear()
            Uscita({SYN}) : Thread.Sleep(500) : Uscita({ACK})
            Modo = 2
        ElseIf Modo = 2 AndAlso Buffer.Count > 0 Then
            Dim P As Byte() = Buffer.ToArray()
            Buffer.Clear()
            If P.All(Function(b) b = &HFF) Then
                Modo = 0
            ElseIf P.Length > 4 Then
                Dim Addr As Long = (CLng(P(0)) << 24) Or (CLng(P(1)) << 16) Or (CLng(P(2)) << 8) Or P(3)
                SyncLock Blocco
                    For K As Integer = 4 To P.Length - 1 : Destinazione(Addr + K - 4) = P(K) : Next
                End SyncLock
            End If
            Uscita({ACK})
        End If
    End Sub

    ''' <summary>Sends the pages memory as STX record ETX frames, as the terminal does when it sends its program.</summary>
    Public Sub InviaPagine()
        For Each R As String In RecordPagine()
            Uscita(Latin1.GetBytes(ChrW(STX) & R & ChrW(ETX)))
            Thread.Sleep(50)
        Next
    End Sub

    Private Sub Risposta(ByVal Dati As String)
        Dim Somma As Integer = Dati.Sum(Function(c) AscW(c)) And 255
        Uscita(Latin1.GetBytes(ChrW(STX) & Dati & Somma.ToString("X2") & ChrW(ETX)))
    End Sub

    Private Function Parole(ByVal N As Integer, ByVal Leggi As Func(Of Integer, Integer)) As String
        Return String.Concat(Enumerable.Range(0, N).Select(Function(i) Leggi(i).ToString("X4")))
    End Function

    Private Sub Rispondi(ByVal Corpo As String)
        If Corpo.StartsWith("S") Then                          ' pages sent line by line: STX "SC" ETX, then STX record ETX
            SyncLock Blocco
                If Corpo = "SC" Then Pagine.Clear() Else ScriviRecord(Pagine, Corpo)
            End SyncLock
            Risposta(ChrW(ACK))
            If Corpo = "SC" Then Thread.Sleep(300) : Uscita({STX, ACK, ETX})
            Return
        End If
        Dim L As Integer = Corpo.Length
        If L < 4 OrElse Not Char.IsDigit(Corpo(0)) OrElse Not Char.IsDigit(Corpo(1)) OrElse
           (Corpo.Substring(0, L - 2).Sum(Function(c) AscW(c)) And 255).ToString("X2") <> Corpo.Substring(L - 2) Then
            Risposta(ChrW(NAK))
            Return
        End If
        Try
            Esegui(Corpo.Substring(2, L - 4))
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is IndexOutOfRangeException
            Risposta(ChrW(NAK))
        End Try
    End Sub

    Private Sub Esegui(ByVal Cmd As String)
        Dim Ok As String = ChrW(ACK)
        SyncLock Blocco
            Select Case Cmd
                Case "", "MENU", "FUNP" & EOT, "FSTO" & EOT, "FAPP" & EOT
                    InSistema = False
                Case "RESET"
                    InSistema = False
                    If Predefiniti Then Inizializza()
                Case "menu", "clf" : Ok = "ok"
                Case "CLF" : Pagine.Clear()
                Case "FERA" & EOT : Flash.Clear()
                Case "boot" : InSistema = True
                Case "CLS"
                    Sistema.Clear()
                    Risposta(ChrW(SYN)) : Thread.Sleep(500)
                Case "SYS", "GOD", "PAG"
                    Destinazione = If(Cmd = "SYS", Sistema, If(Cmd = "GOD", Flash, Pagine))
                    Destinazione.Clear()
                    Modo = 1
                Case "v" : Ok = VersioneSistema()
                Case "getm" : Ok = "0499" & CInt(Tipo).ToString("X4")
                Case Else
                    Dim A As String = Cmd.Substring(1)
                    Select Case Cmd.Substring(0, 1)
                        Case "d" : Ok = Parole(Convert.ToInt32(A.Substring(A.Length - 2), 16), Function(i) LeggiRegistro(Convert.ToInt32(A.Substring(0, A.Length - 2), 16) + i))
                        Case "e" : Ok = Parole(Convert.ToInt32(A.Substring(4, 2), 16), Function(i) EEprom(Convert.ToInt32(A.Substring(0, 4), 16) + i))
                        Case "f" : Ok = Parole(Convert.ToInt32(A.Substring(8, 2), 16), Function(i) ParolaPagine(Convert.ToInt64(A.Substring(0, 8), 16) + 2 * i))
                        Case "q" : Ok = Parole(Convert.ToInt32(A.Substring(8, 2), 16), Function(i) ParolaFlash(Convert.ToInt64(A.Substring(0, 8), 16) + 2 * i))
                        Case "D", "E"                             ' address of 4 hex digits, 5 for the RTF words from 1000000
                            Dim LA As Integer = 4 + A.TrimEnd(EOT).Length Mod 4
                            Dim Addr As Integer = Convert.ToInt32(A.Substring(0, LA), 16)
                            Dim V As String = A.Substring(LA).TrimEnd(EOT)
                            If V.Length = 0 OrElse V.Length Mod 4 <> 0 Then Throw New FormatException()
                            For i As Integer = 0 To V.Length \ 4 - 1
                                Dim W As Integer = Convert.ToInt32(V.Substring(i * 4, 4), 16)
                                If Cmd(0) = "D"c Then ScriviRegistro(Addr + i, W) Else EEprom(Addr + i) = W
                            Next
                            If Cmd(0) = "E"c AndAlso Addr < 16 Then Predefiniti = Enumerable.Range(0, 16).All(Function(i) EEprom(i) = &HFFFF)
                        Case "F"
                            If Not A.EndsWith(EOT) Then Throw New FormatException()
                            ScriviByte(Flash, Convert.ToInt64(A.Substring(0, CifreFlash), 16), A.Substring(CifreFlash, A.Length - CifreFlash - 1))
                        Case "O"                                  ' day of week, DDMMYYYYhhmmss
                            ImpostaCampoOra(3, CInt(A.Substring(5, 4))) : ImpostaCampoOra(2, CInt(A.Substring(3, 2))) : ImpostaCampoOra(0, CInt(A.Substring(1, 2)))
                            ImpostaCampoOra(4, CInt(A.Substring(9, 2))) : ImpostaCampoOra(5, CInt(A.Substring(11, 2))) : ImpostaCampoOra(6, CInt(A.Substring(13, 2)))
                            ImpostaCampoOra(1, CInt(A.Substring(0, 1)))
                        Case "S"
                            Select Case Cmd(1)
                                Case "A"c, "B"c                   ' block: count(4) address(8) 256 bytes "CC"
                                    ScriviByte(If(Cmd(1) = "A"c, Pagine, Flash), Convert.ToInt64(Cmd.Substring(6, 8), 16), Cmd.Substring(14, Cmd.Length - 16))
                                Case Else
                                    ScriviRecord(If(InSistema, Sistema, Pagine), Cmd)
                            End Select
                        Case Else
                            Ok = ChrW(NAK)
                    End Select
            End Select
        End SyncLock
        Risposta(Ok)
    End Sub

    ''' <summary>A word of the flash: the operating system where it was written, else the application.</summary>
    Private Function ParolaFlash(ByVal Addr As Long) As Integer
        Return Parola(If(Sistema.ContainsKey(Addr), Sistema, Flash), Addr)
    End Function

    ''' <summary>A word of the pages: the pages memory where written, else the flash (pages linked into the flash, sent with the application).</summary>
    Private Function ParolaPagine(ByVal Addr As Long) As Integer
        Return Parola(If(Pagine.ContainsKey(Addr), Pagine, Flash), Addr)
    End Function

    ''' <summary>Stores the data of an S1/S2/S3 record at its address; other records carry no data to keep.</summary>
    Private Sub ScriviRecord(ByVal Area As SortedDictionary(Of Long, Byte), ByVal R As String)
        Dim LenAddr As Integer = "0123".IndexOf(R(1)) * 2 + 2
        If LenAddr < 4 Then Return
        Dim Conta As Integer = Convert.ToInt32(R.Substring(2, 2), 16)
        ScriviByte(Area, Convert.ToInt64(R.Substring(4, LenAddr), 16), R.Substring(4 + LenAddr, Conta * 2 - LenAddr - 2))
    End Sub
End Class
