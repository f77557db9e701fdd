Option Compare Binary
' Stand-in for the terminal (HMI/PLC device): its memories (registers, EEPROM, flash areas), its clock and its log.

Public Module Memoria
    Public ReadOnly Blocco As New Object
    Public Registri(&HFFFF) As Integer
    Public EEprom(&HFFFF) As Integer
    Public Rtf(&HFFFF) As Byte                               ' remote flags (CanOpen): the word at RTF_ADDR+k reads bytes k (low) and k+1 (high)
    Public Pagine As New SortedDictionary(Of Long, Byte)      ' pages memory (records of pages.s20, SA blocks, "PAG")
    Public Flash As New SortedDictionary(Of Long, Byte)       ' application / PLC program / flash logs ("00F", SB blocks, "GOD")
    Public Sistema As New SortedDictionary(Of Long, Byte)     ' operating system ("CLS"/"boot" records, "SYS")
    Public Nome As String = "KS_667", Tipo As String = "0667", PortaTcp As Integer
    Public CifreFlash As Integer = 8                         ' hex digits of a "00F" address: those of the model's records (8 = S3 on ARM, 6 = S2 on the 24-bit CPUs)
    Public Interpretato As Boolean                           ' the model's LADDER_INTERPRETATO=YES
    Public Predefiniti As Boolean                            ' words 0-15 of the EEPROM erased by the PC: the next RESET loads the defaults
    Private OffsetOra As TimeSpan, GiornoSettimana As Integer = -1

    Public Const RTC_ADDR As Integer = &H1F          ' day, day of week, month, year, hour, minute, second
    Public Const LOG_DESCR As Integer = 372          ' 8 logs x (first DATA, last DATA, records written, area size)
    Public Const START_LOG As Integer = &H6000       ' EEPROM word where the log areas begin
    Public Const RTF_ADDR As Integer = 1000000

    ''' <summary>Power-on contents: erased EEPROM, node address 1, network set to 127.0.0.1 and the TCP port.</summary>
    Public Sub Inizializza()
        Predefiniti = False
        For i As Integer = 0 To &HFFFF : EEprom(i) = &HFFFF : Next
        Array.Clear(Registri, 0, Registri.Length)
        Registri(&H5A) = 1
        Dim Rete As Integer() = {127, 0, 0, 1, 255, 0, 0, 0, 127, 0, 0, 1, 127, 0, 0, 1, 0, 0, 0, 0, 25, PortaTcp, 2, 0, 0, 0, 0, 1}
        Array.Copy(Rete, 0, Registri, 124, Rete.Length)
    End Sub

    Public Function Ora() As DateTime
        Return DateTime.Now + OffsetOra
    End Function

    Public Function LeggiRegistro(ByVal Addr As Integer) As Integer
        If Addr >= RTF_ADDR Then Return Rtf(Addr - RTF_ADDR) Or (CInt(Rtf(Addr - RTF_ADDR + 1)) << 8)
        If Addr < RTC_ADDR OrElse Addr > RTC_ADDR + 6 Then Return Registri(Addr)
        Dim T As DateTime = Ora()
        Dim Campi As Integer() = {T.Day, If(GiornoSettimana >= 0, GiornoSettimana, (CInt(T.DayOfWeek) + 6) Mod 7), T.Month, T.Year, T.Hour, T.Minute, T.Second}
        Return Campi(Addr - RTC_ADDR)
    End Function

    Public Sub ScriviRegistro(ByVal Addr As Integer, ByVal Valore As Integer)
        If Addr >= RTF_ADDR Then
            Rtf(Addr - RTF_ADDR) = CByte(Valore And 255) : Rtf(Addr - RTF_ADDR + 1) = CByte((Valore >> 8) And 255)
        ElseIf Addr >= RTC_ADDR AndAlso Addr <= RTC_ADDR + 6 Then
            ImpostaCampoOra(Addr - RTC_ADDR, Valore)
        Else
            Registri(Addr) = Valore And &HFFFF
            Campiona(Addr)
        End If
    End Sub

    ''' <summary>Sets one clock field (index as the RTC registers), keeping the others.</summary>
    Public Sub ImpostaCampoOra(ByVal Campo As Integer, ByVal V As Integer)
        Dim T As DateTime = Ora()
        Dim C As Integer() = {T.Day, 0, T.Month, T.Year, T.Hour, T.Minute, T.Second}
        If Campo = 1 Then GiornoSettimana = V Mod 7 : Exit Sub
        C(Campo) = V
        C(2) = Math.Min(Math.Max(C(2), 1), 12) : C(3) = Math.Min(Math.Max(C(3), 1), 9999)
        C(0) = Math.Min(Math.Max(C(0), 1), DateTime.DaysInMonth(C(3), C(2)))
        OffsetOra = New DateTime(C(3), C(2), C(0), C(4) Mod 24, C(5) Mod 60, C(6) Mod 60) - DateTime.Now
    End Sub

    ''' <summary>
    ''' The terminal's log: for each log whose descriptor (words 372+4n) is set and covers the DATA
    ''' just written, a record (year, month/day, hour/minute, DATA first..last) goes into the
    ''' EEPROM log area, after the areas of the logs before it; a full area starts again from the top.
    ''' </summary>
    Private Sub Campiona(ByVal Addr As Integer)
        Dim Base As Integer = START_LOG
        For N As Integer = 0 To 7
            Dim D As Integer = LOG_DESCR + N * 4
            Dim Primo As Integer = Registri(D), Ultimo As Integer = Registri(D + 1), Area As Integer = Registri(D + 3)
            If Primo <= 0 OrElse Ultimo < Primo OrElse Area <= 0 Then Continue For
            If Addr >= Primo AndAlso Addr <= Ultimo Then
                Dim Dimensione As Integer = Ultimo - Primo + 4
                Dim Scritti As Integer = Registri(D + 2)
                If 1 + (Scritti + 1) * Dimensione > Area Then Scritti = 0
                Dim P As Integer = Base + 1 + Scritti * Dimensione
                Dim T As DateTime = Ora()
                EEprom(P) = T.Year : EEprom(P + 1) = T.Month * 256 + T.Day : EEprom(P + 2) = T.Hour * 256 + T.Minute
                For K As Integer = 0 To Ultimo - Primo
                    EEprom((P + 3 + K) And &HFFFF) = Registri(Primo + K)
                Next
                Registri(D + 2) = Scritti + 1
            End If
            Base += Area
        Next
    End Sub

    ''' <summary>
    ''' The version text of the operating system held (answer to "v"), laid out as the program reads it from the system file
    ''' (FindVersion): the 16 bytes before "Date" and the 16 from it, zero bytes as spaces; on the 24-bit models without
    ''' interpreted ladder the 16 before hold the version (8) and the name (8), told name first. Empty while no system is held.
    ''' </summary>
    Public Function VersioneSistema() As String
        Dim Testo = Function(A As Long, N As Integer) New String(Enumerable.Range(0, N).Select(Function(i) If(Sistema.ContainsKey(A + i) AndAlso Sistema(A + i) <> 0, ChrW(Sistema(A + i)), " "c)).ToArray())
        SyncLock Blocco
            Dim K As Long = Sistema.Keys.FirstOrDefault(Function(A) A >= 16 AndAlso Testo(A, 4) = "Date")
            If K = 0 Then Return String.Empty
            Dim Prima As String = Testo(K - 16, 16)
            If CifreFlash = 8 Then Prima = Prima.TrimEnd() Else If Not Interpretato Then Prima = Prima.Substring(8) & " " & Prima.Substring(0, 8).TrimEnd()
            Return Prima & " " & Testo(K, 16)
        End SyncLock
    End Function

    ''' <summary>Word of a byte memory: the byte at Addr is the high half, the next the low half; unwritten bytes read FF.</summary>
    Public Function Parola(ByVal Area As SortedDictionary(Of Long, Byte), ByVal Addr As Long) As Integer
        Dim H, L As Byte
        Return If(Area.TryGetValue(Addr, H), H, 255) * 256 + If(Area.TryGetValue(Addr + 1, L), L, 255)
    End Function

    Public Sub ScriviByte(ByVal Area As SortedDictionary(Of Long, Byte), ByVal Addr As Long, ByVal Hex As String)
        For i As Integer = 0 To Hex.Length \ 2 - 1
            Area(Addr + i) = Convert.ToByte(Hex.Substring(i * 2, 2), 16)
        Next
    End Sub

    ''' <summary>The pages memory as S2 records (S3 above FFFFFF) of up to 16 contiguous bytes, aligned on 16.</summary>
    Public Function RecordPagine() As List(Of String)
        Dim Elenco As New List(Of String), Inizio As Long = -1, Dati As New List(Of Byte)
        Dim Chiudi = Sub()
                         If Dati.Count = 0 Then Return
                         Dim LenAddr As Integer = If(Inizio > &HFFFFFF, 4, 3)
                         Dim Corpo As New List(Of Byte) From {CByte(Dati.Count + LenAddr + 1)}
                         For i As Integer = LenAddr - 1 To 0 Step -1 : Corpo.Add(CByte((Inizio >> (8 * i)) And &HFF)) : Next
                         Corpo.AddRange(Dati)
                         Dim Somma As Integer = Corpo.Sum(Function(b) CInt(b))
                         Elenco.Add(If(LenAddr = 4, "S3", "S2") & String.Concat(Corpo.Select(Function(b) b.ToString("X2"))) & (255 - (Somma And 255)).ToString("X2"))
                         Dati.Clear()
                     End Sub
        SyncLock Blocco
            For Each Kv In Pagine
                If Dati.Count = 0 OrElse Kv.Key <> Inizio + Dati.Count OrElse Kv.Key Mod 16 = 0 Then
                    Chiudi()
                    Inizio = Kv.Key
                End If
                Dati.Add(Kv.Value)
            Next
            Chiudi()
        End SyncLock
        Return Elenco
    End Function
End Module
