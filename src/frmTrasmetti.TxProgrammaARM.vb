' Loads firmware into an ARM-based terminal over the serial port `ComRS232`, or over
' `ServerStream` when `FlgRemote` is set. `TxProgrammaARM` runs the job in order: it sends a
' framed clear command, waits for the erase acknowledgement in `Erase_Flash_ARM`, sends a framed
' boot command, then streams the system file record by record through `LoadFileSysARM`. If any
' step fails on the first pass, the whole sequence runs once more at the lower baud rate.
' `LoadLineS20ARM` and `LoadLineS30ARM` send one record with a byte-level protocol instead: a
' two-byte command, an address frame and a data frame, each framed with an XOR checksum from
' `CalcCheckSumARM` and acknowledged with byte 0x79. All methods share the cancel flag
' `Variabili_Costanti.FlgAnnulla`, the status text `LabelStato` and the outcome fields
' `Messaggio`, `Titolo`, `FlgOK` and `FlgClose`.
Option Compare Text
Imports System
Imports System.Windows.Forms
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.Linq
Imports System.Text


Partial Public Class frmTrasmetti
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Variabili Globali "


    ''' <summary>
    ''' Attempt limit for `Erase_Flash_ARM`: the loop stops with failure once its counter reaches
    ''' this value, so at most 49 waits for the acknowledgement happen.
    ''' </summary>
    Private Const ERASE_TIME As Integer = 50
    ''' <summary>
    ''' Pause in milliseconds that `TxProgrammaARM` inserts after each successful step before
    ''' starting the next one.
    ''' </summary>
    Private Const DELAY_TIME As Integer = 110
    'Comandi Flash
    Private Const STM_ACK As Integer = &H79
    Private Const STM_NAK As Integer = &H1F

    ''' <summary>
    ''' Used as the port read timeout (2000 ms) during the clear and boot steps; times five it gives
    ''' the 10000 ms wait for each remote reply in `LoadFileSysARM`.
    ''' </summary>
    Private Const DELAY_SHOW As Integer = 2000
    ''' <summary>
    ''' Start address for SERIES_100 terminals and 0x8004000 for all others: S7–S9 records get this
    ''' address, and serial transfers outside mode 6 send only records at or above it.
    ''' </summary>
    Private Const SYSTEM_START_100 As Integer = &H8002800
    Private Const SYSTEM_START_200 As Integer = &H8004000


#End Region

    ''' <summary>
    ''' Sends one S2 record (24-bit address) to the boot loader: command 0x31/0xCE, then a 5-byte
    ''' address frame, then a length, data and checksum frame, each awaiting 0x79. Returns True on
    ''' success. On failure it sets `ErrorSTM` to 4, 5 or 6 and returns False, except that
    ''' SERIES_100 terminals with `id` above 5 restart the whole record up to 20 more times.
    ''' </summary>
    Public Function LoadLineS20ARM(ByVal LineARM As String, ByVal id As Long) As Boolean
        Dim RetStr As String
        Dim iPg As Integer
        Dim MaxPg As Integer

        Dim Retry As Integer = 0
        Do
            ErrorSTM = 0


            Dim TryGo As Integer = 0
            Do

                ' Up to six attempts 10 ms apart; the third argument is False for SERIES_100
                ' terminals and True for all others.
                If Tx_2_Char(&H31, &HCE, If(Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_100"), False, True)) = True Then
                    Exit Do
                End If
                TryGo += 1
                System.Threading.Thread.Sleep(10)
            Loop Until TryGo > 5
            ' Cancellation is checked only after the command loop, so a cancel returns False
            ' without setting `ErrorSTM`.
            If Variabili_Costanti.FlgAnnulla = True Then Return False
            If TryGo > 5 Then
                ' A jump to `Continua` repeats the loop from the command byte, so a retry always
                ' resends the entire record, not just the failed frame.
                If Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_100") And Retry <= 19 And id > 5 Then
                    Retry += 1
                    GoTo Continua
                End If
                ErrorSTM = 4
                Return False
            End If

            Dim CommandLine(4) As Byte

            ' The top address byte is zero because an S2 address has only three bytes (characters
            ' 4–9 of the line).
            CommandLine(0) = 0
            CommandLine(1) = Convert.ToByte(LineARM.Substring(4, 2), 16)
            CommandLine(2) = Convert.ToByte(LineARM.Substring(6, 2), 16)
            CommandLine(3) = Convert.ToByte(LineARM.Substring(8, 2), 16)
            ' The checksum slot is still 0 when included in the XOR, so it does not change the
            ' result; for example, address 08 00 10 gives 00^08^00^10 = 0x18.
            CommandLine(4) = CalcCheckSumARM(0, CommandLine)

            ' When `Delay_STM` is positive, bytes are written one at a time with that many
            ' milliseconds between them; otherwise the frame goes out in one write.
            If CInt(Delay_STM) > 0 Then
                For iPg = 0 To CommandLine.Count - 1
                    ComRS232.Write(CommandLine, iPg, 1)
                    Thread.Sleep(Delay_STM)
                Next
            Else
                ComRS232.Write(CommandLine, 0, CommandLine.Count)
            End If


            RetStr = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)


            If Variabili_Costanti.FlgAnnulla = True Then Return False
            ' Anything received counts as success only if it contains the 0x79 acknowledgement
            ' byte.
            If Not RetStr.Contains(Convert.ToChar(STM_ACK)) Then
                If Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_100") And Retry <= 19 And id > 5 Then
                    Retry += 1
                    GoTo Continua
                End If

                ErrorSTM = 5
                Return False
            End If

            ' The length byte is the record's byte count minus 5, that is, the number of data
            ' bytes minus one. For count 0x15 = 21, this gives 16, and the loop copies 17 data
            ' bytes (21 minus 3 address bytes minus 1 checksum) starting at character 10.
            CommandLine(0) = Convert.ToByte(LineARM.Substring(2, 2), 16) - 5
            For iPg = 0 To Convert.ToInt32(LineARM.Substring(2, 2), 16) - 5
                ' The array grows by one slot per data byte; `Array.Resize` keeps the existing
                ' bytes, so index 0 still holds the length.
                Array.Resize(CommandLine, iPg + 2)
                CommandLine(iPg + 1) = Convert.ToByte(LineARM.Substring(10 + (iPg * 2), 2), 16)
            Next


            ' Adds the checksum slot; the XOR covers the length byte, all data bytes and the
            ' still-zero new slot.
            Array.Resize(CommandLine, CommandLine.Count + 1)
            CommandLine(CommandLine.Count - 1) = CalcCheckSumARM(0, CommandLine)

            If CInt(Delay_STM) > 0 Then
                For MaxPg = 0 To CommandLine.Count - 1
                    ComRS232.Write(CommandLine, MaxPg, 1)
                    Thread.Sleep(Delay_STM)
                Next
            Else
                ComRS232.Write(CommandLine, 0, CommandLine.Count)
            End If


            RetStr = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
            If Variabili_Costanti.FlgAnnulla = True Then Return False
            If Not RetStr.Contains(Convert.ToChar(STM_ACK)) Then

                If Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_100") And Retry <= 19 And id > 5 Then

                    Retry += 1
                    GoTo Continua

                End If
                ErrorSTM = 6

                Return False
            End If

            ' Leaves the retry loop only after both frames are acknowledged.
            Exit Do
Continua:

        Loop

        If ErrorSTM > 0 Then ErrorSTM = 0

        Return True
    End Function




    ''' <summary>
    ''' Same exchange as `LoadLineS20ARM` for an S3 record with a 32-bit address: four address bytes
    ''' from characters 4–11, data from character 12. Failures set `ErrorSTM` to 7, 8 or 9, with the
    ''' same SERIES_100 retry rule.
    ''' </summary>
    Public Function LoadLineS30ARM(ByVal LineARM As String, ByVal id As Long) As Boolean

        Dim RetStr As String
        Dim iPg As Integer
        Dim MaxPg As Integer

        Dim Retry As Integer = 0
        Do
            ErrorSTM = 0

            Dim TryGo As Integer = 0
            Do
                If Tx_2_Char(&H31, &HCE, If(Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_100"), False, True)) = True Then
                    Exit Do
                End If
                TryGo += 1
                System.Threading.Thread.Sleep(10)
            Loop Until TryGo > 5
            If Variabili_Costanti.FlgAnnulla = True Then Return False
            If (TryGo > 5) Then
                If Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_100") And Retry <= 19 And id > 5 Then
                    Retry += 1
                    GoTo Continua
                End If

                ErrorSTM = 7
                Return False
            End If

            Dim CommandLine(4) As Byte

            ' No leading zero here, because all four address bytes come from the record.
            CommandLine(0) = Convert.ToByte(LineARM.Substring(4, 2), 16)
            CommandLine(1) = Convert.ToByte(LineARM.Substring(6, 2), 16)
            CommandLine(2) = Convert.ToByte(LineARM.Substring(8, 2), 16)
            CommandLine(3) = Convert.ToByte(LineARM.Substring(10, 2), 16)
            CommandLine(4) = CalcCheckSumARM(0, CommandLine)

            If CInt(Delay_STM) > 0 Then
                For iPg = 0 To CommandLine.Count - 1
                    ComRS232.Write(CommandLine, iPg, 1)
                    Thread.Sleep(Delay_STM)
                Next
            Else
                ComRS232.Write(CommandLine, 0, CommandLine.Count)
            End If


            RetStr = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
            If Variabili_Costanti.FlgAnnulla = True Then Return False
            If Not RetStr.Contains(Convert.ToChar(STM_ACK)) Then

                If Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_100") And Retry <= 19 And id > 5 Then

                    Retry += 1
                    GoTo Continua

                End If

                ErrorSTM = 8
                Return False
            End If

            ' The length byte is the byte count minus 6 (the 4 address bytes and the checksum,
            ' minus one). For count 0x15 = 21, this gives 15, and the loop copies 16 data bytes.
            CommandLine(0) = Convert.ToByte(LineARM.Substring(2, 2), 16) - 6

            For iPg = 0 To Convert.ToInt32(LineARM.Substring(2, 2), 16) - 6
                Array.Resize(CommandLine, iPg + 2)
                CommandLine(iPg + 1) = Convert.ToByte(LineARM.Substring(12 + (iPg * 2), 2), 16)
            Next

            Array.Resize(CommandLine, CommandLine.Count + 1)
            CommandLine(CommandLine.Count - 1) = CalcCheckSumARM(0, CommandLine)


            If CInt(Delay_STM) > 0 Then
                For MaxPg = 0 To CommandLine.Count - 1
                    ComRS232.Write(CommandLine, MaxPg, 1)
                    Thread.Sleep(Delay_STM)
                Next
            Else
                ComRS232.Write(CommandLine, 0, CommandLine.Count)
            End If


            RetStr = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
            If Variabili_Costanti.FlgAnnulla = True Then Return False
            If Not RetStr.Contains(Convert.ToChar(STM_ACK)) Then

                If Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_100") And Retry <= 19 And id > 5 Then

                    Retry += 1
                    GoTo Continua

                End If
                ErrorSTM = 9

                Return False
            End If


            Exit Do

Continua:


        Loop

        If ErrorSTM > 0 Then ErrorSTM = 0

        Return True
    End Function


    ''' <summary>
    ''' XORs every byte of the array into `Sum` and returns the result. Passing 0 gives the plain
    ''' XOR of the array: bytes 0x12 and 0x34 give 0x26. An empty array returns `Sum` unchanged.
    ''' </summary>
    Public Function CalcCheckSumARM(ByVal Sum As Byte, ByVal CommandLine() As Byte) As Byte
        Dim jj As Integer
        For jj = 0 To CommandLine.Count - 1
            Sum = Sum Xor CommandLine(jj)
        Next
        Return Sum
    End Function

    ''' <summary>
    ''' Writes the string as is and then blocks the calling thread for `TimeDelay` milliseconds.
    ''' </summary>
    Public Sub SendDelayARM(ByVal CharToSend As String, ByVal TimeDelay As Integer)
        ComRS232.Write(CharToSend)
        Thread.Sleep(TimeDelay)
    End Sub




    ''' <summary>
    ''' Runs clear, erase wait, boot and file load in order. `TryGo` allows exactly one full
    ''' restart: the first failure sets it to 1 and starts over, and a second failure reports the
    ''' step's error and exits. Cancellation is raised as `ApplicationException` so the first
    ''' handler can report it separately from real errors.
    ''' </summary>
    Public Sub TxProgrammaARM()

        Try

            LabelStato = "Reset CPU..."
            Dim TryGo As Byte = 0
            Do

                ' The first pass uses 115200 baud and the restart uses 57600.
                SerRem.SettingPort(If(TryGo = 0, 115200, 57600))

                If Not ComRS232.IsOpen Then
                    ComRS232.Open()
                End If

                ComRS232.ReadTimeout = DELAY_SHOW


                If Variabili_Costanti.FlgAnnulla = True Then
                    Throw New ApplicationException(ResourcesLang(316))
                End If

                ' Stale input is discarded so that the reply checked next belongs to this command.
                ComRS232.DiscardInBuffer()

                LabelStato = "Clear System Command"

                ' The command is framed between STX (0x02) and ETX (0x03).
                sTmp = Convert.ToChar(2) + "00CLS42" + Convert.ToChar(3)

                ComRS232.Write(sTmp)


                If Not AttesaRisposta(10, 22, sTmp, True, 315) Then

                    If TryGo = 0 Then
                        TryGo = 1
                        Continue Do
                    Else
                        Transmission_Error(ResourcesLang(317))
                        Exit Sub
                    End If

                End If

                System.Threading.Thread.Sleep(DELAY_TIME)
                LabelStato = ResourcesLang(410)

                If Variabili_Costanti.FlgAnnulla = True Then Throw New ApplicationException(ResourcesLang(316))

                ' A cancel inside `Erase_Flash_ARM` returns True, so the check a few lines below
                ' turns it into the cancellation exception.
                If Not Erase_Flash_ARM() Then

                    If TryGo = 0 Then
                        TryGo = 1
                        Continue Do
                    Else
                        Transmission_Error(ResourcesLang(415))
                        Exit Sub
                    End If

                End If


                System.Threading.Thread.Sleep(DELAY_TIME)

                If Variabili_Costanti.FlgAnnulla = True Then Throw New ApplicationException(ResourcesLang(316))

                ComRS232.DiscardInBuffer()

                LabelStato = "Wait Boot..."

                sTmp = Convert.ToChar(2) + "00boot14" + Convert.ToChar(3)

                ComRS232.Write(sTmp)

                If Not AttesaRisposta(10, 6, sTmp, True, 309) Then

                    If TryGo = 0 Then
                        TryGo = 1
                        Continue Do
                    Else
                        Transmission_Error(ResourcesLang(310))
                        Exit Sub
                    End If

                End If


                System.Threading.Thread.Sleep(DELAY_TIME)
                LabelStato = ResourcesLang(322)

                If Variabili_Costanti.FlgAnnulla = True Then Throw New ApplicationException(ResourcesLang(316))

                If Not LoadFileSysARM() Then

                    If TryGo = 0 Then
                        TryGo = 1
                        Continue Do
                    Else
                        Transmission_Error(ResourcesLang(407))
                        Exit Sub
                    End If

                End If

                ' All four steps succeeded, so the retry loop is left and the job is finished.
                Exit Do

            Loop

            LabelStato = ResourcesLang(325)

            If Variabili_Costanti.FlgAnnulla = True Then Throw New ApplicationException(ResourcesLang(316))

            Termina()

            ' When `FlgLoadAppli` is set, the success message and title are left empty.
            If Not (Variabili_Costanti.FlgLoadAppli = True) Then
                Messaggio = ResourcesLang(325)
                Titolo = ResourcesLang(421)
            Else
                Messaggio = String.Empty
                Titolo = String.Empty
            End If


            ' `FlgOK` and `FlgClose` tell the form's other code the outcome; every path through
            ' this method that reaches a handler also sets both.
            Variabili_Costanti.FlgOK = True
            Variabili_Costanti.FlgClose = True


        Catch ex As ApplicationException
            ' Only the cancellation checks raise `ApplicationException` here, so this handler
            ' always reports the cancelled text.
            Termina()
            Messaggio = ResourcesLang(316)
            Titolo = ResourcesLang(191)
            Variabili_Costanti.FlgOK = False
            Variabili_Costanti.FlgClose = True
        Catch ex As Exception
            ' Any other failure, such as a port or file error or a malformed record line, shows
            ' the exception's own message.
            Termina()
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)
            Variabili_Costanti.FlgOK = False
            Variabili_Costanti.FlgClose = True
        End Try

    End Sub

    ''' <summary>
    ''' Polls for a reply containing 0x06 or 0x0F, at most 49 times. It returns True when one
    ''' arrives or on cancel, and False when the limit is reached or a read throws. The status label
    ''' counts the attempts as seconds.
    ''' </summary>
    Public Function Erase_Flash_ARM() As Boolean
        Dim ret_erase As String
        Dim flgFound As Boolean = False
        Dim i As Integer

        ret_erase = String.Empty

        ComRS232.DiscardInBuffer()

        ComRS232.ReadTimeout = 1000

        For i = 1 To 51
            Try
                If Variabili_Costanti.FlgAnnulla = True Then Return True

                ' Reaching the attempt limit ends the loop with failure; with i running to 51,
                ' this is the only way the limit ends it.
                If i >= ERASE_TIME Then
                    flgFound = False
                    Exit For
                End If

                ret_erase = AttesaRS232Stringa(Convert.ToChar(&H6), True, TimeOutTx)

                If ret_erase.Contains(Convert.ToChar(&H6)) Or ret_erase.Contains(Convert.ToChar(&HF)) Then
                    flgFound = True
                    Exit For
                End If


                LabelStato = ResourcesLang(410) + " " + i.ToString() + " sec."

            Catch ex As Exception
                Return False
            End Try
        Next

        Return flgFound


    End Function

    ''' <summary>
    ''' Reads the whole system file into memory and then sends each record in turn, waiting for an
    ''' acknowledgement after each one. `ValByteTotali` and `ValByteTX` carry progress as line
    ''' counts. On cancel it returns True; if a record is not acknowledged, it sets the failure
    ''' message and returns False.
    ''' </summary>
    Public Function LoadFileSysARM() As Boolean
        Dim sl As StreamReader
        Dim fileReader As String
        Dim lLoad As List(Of String)
        Dim jj As Integer
        Dim bytArr() As Byte
        Dim TotArr As String
        Dim ValAddress As Integer


        sl = New StreamReader(NomeFileSys, System.Text.Encoding.UTF8)

        lLoad = New List(Of String)


        lLoad.Clear()


        pMinAddr = 0
        pMaxAddr = 0

        Do While Not sl.EndOfStream
            ' `pMaxAddr` ends up holding the number of lines read, and the send loop below uses it
            ' as its bound.
            pMaxAddr += 1

            lLoad.Add(sl.ReadLine)

        Loop

        sl.Close()

        ValByteTotali = pMaxAddr

        ValByteTX = 0

        For jj = 0 To pMaxAddr - 1

            Thread.Sleep(5)
            ' Returning True here lets the caller's next cancellation check raise the cancel
            ' exception.
            If Variabili_Costanti.FlgAnnulla = True Then Return True


            ValByteTX = jj


            If Not FlgRemote Then
                ComRS232.DiscardInBuffer()
                ' In serial mode each record gets a fresh input buffer and a 5-second read
                ' timeout.
                ComRS232.ReadTimeout = 5000
            End If


            Dim FlgSkip As Boolean = False

            ' The character after "S" selects how many hex digits the address has: 4, 6 or 8 for
            ' types 1, 2 and 3. A line shorter than two characters throws here, and the error
            ' reaches the general handler in `TxProgrammaARM`.
            Select Case lLoad(jj).Substring(1, 1)
                Case "1"
                    ValAddress = Convert.ToInt32(lLoad(jj).Substring(4, 4), 16)
                    ' Types 1 and 2 are skipped unless `FlgTxPages` is set, and type 3 unless
                    ' `FlgTxPLC` is set.
                    If Not FlgTxPages Then FlgSkip = True

                Case "2"
                    ValAddress = Convert.ToInt32(lLoad(jj).Substring(4, 6), 16)
                    If Not FlgTxPages Then FlgSkip = True

                Case "3"
                    ValAddress = Convert.ToInt32(lLoad(jj).Substring(4, 8), 16)
                    If Not FlgTxPLC Then FlgSkip = True

                Case "7", "8", "9"
                    ValAddress = If(Terminale.Microprocessore.ToUpper.Contains("ARM,SERIES_100"), SYSTEM_START_100, SYSTEM_START_200)
                    FlgSkip = True
                Case Else
                    ValAddress = 0
                    FlgSkip = True
            End Select

            Dim flgOK As Boolean = False

            fileReader = String.Empty

            If FlgRemote Then

                If FlgTx = 6 Then
                    If Not FlgSkip Then

                        ' Payload is "00F", then the address as 8 upper-case hex digits (0x8004000
                        ' gives "08004000"), then the record text after its 4-, 6- or 8-digit
                        ' address without its 2-digit checksum, then EOT.
                        fileReader = "00F" + Hex(ValAddress).PadLeft(8, "0") + lLoad(jj).Substring(6 + 2 * CInt(lLoad(jj).Substring(1, 1)), lLoad(jj).Length - 8 - 2 * CInt(lLoad(jj).Substring(1, 1))) + Convert.ToChar(4)
                        flgOK = True
                    End If
                Else
                    If ValAddress > 0 And Not FlgSkip Then
                        ' Sends the record text from its address onward, dropping the final two
                        ' characters (the record checksum).
                        fileReader = "00F" + lLoad(jj).Substring(4, lLoad(jj).Length - 6) + Convert.ToChar(4)
                        flgOK = True
                    End If

                End If
                If flgOK Then
                    ' The frame is STX, the payload, the check from `SerRem.CalcolaCheck` and ETX,
                    ' sent as ASCII bytes.
                    fileReader = Convert.ToChar(2) + fileReader + SerRem.CalcolaCheck(fileReader) + Convert.ToChar(3)

                    bytArr = Encoding.ASCII.GetBytes(fileReader)

                    ServerStream.Write(bytArr, 0, bytArr.Length)
                    ServerStream.Flush()

                    ' Waits up to 10000 ms for an ETX-terminated reply, which must contain ACK
                    ' (0x06) for the record to count as delivered.
                    Risposta = AttesaStringaRemoto(Convert.ToChar(3), True, DELAY_SHOW * 5, String.Empty)

                    If Not Risposta.Contains(Convert.ToChar(6)) Then
                        Messaggio = ResourcesLang(408)
                        Titolo = ResourcesLang(405)
                        Variabili_Costanti.FlgOK = False
                        FlgClose = True
                        Return False
                    End If

                End If
            Else
                If FlgTx = 6 Then
                    If Not FlgSkip Then

                        ' Builds the same payload as the remote mode-6 branch above.
                        fileReader = "00F" + Hex(ValAddress).PadLeft(8, "0") + lLoad(jj).Substring(6 + 2 * CInt(lLoad(jj).Substring(1, 1)), lLoad(jj).Length - 8 - 2 * CInt(lLoad(jj).Substring(1, 1))) + Convert.ToChar(4)
                        flgOK = True
                    End If
                Else
                    ' Only the address decides here: the whole record line, prefixed with "00", is
                    ' sent when its address is at or above the terminal's start address. S7–S9
                    ' records are given exactly that address, so they qualify.
                    If ValAddress >= If(Terminale.Microprocessore.ToUpper.Contains("ARM,SERIES_100"), SYSTEM_START_100, SYSTEM_START_200) Then
                        fileReader = "00" + lLoad(jj)
                        flgOK = True
                    End If

                End If
                If flgOK Then

                    TotArr = Convert.ToChar(2) + fileReader + SerRem.CalcolaCheck(fileReader) + Convert.ToChar(3)

                    ComRS232.Write(TotArr)

                    If Not AttesaRisposta(10, 6, TotArr, True, 322) Then
                        Messaggio = ResourcesLang(408)
                        Titolo = ResourcesLang(405)
                        Variabili_Costanti.FlgOK = False
                        FlgClose = True
                        Return False
                    End If

                End If

            End If

        Next

        ' Sets the progress to complete once every line has been processed.
        ValByteTX = ValByteTotali


        Thread.Sleep(100)

        Return True
    End Function


    ''' <summary>
    ''' Toggles RTS and DTR with fixed pauses, then closes and reopens the port. When `Status` is 2,
    ''' it also raises DTR and pulses RTS high for one second; 0 and any other value add nothing
    ''' after the reopen.
    ''' </summary>
    Public Sub Reset_CPU_ARM(ByVal Status As Integer)

        If Not ComRS232.IsOpen Then
            ComRS232.Open()
        End If

        ComRS232.RtsEnable = True
        Thread.Sleep(277)
        ComRS232.DtrEnable = False
        Thread.Sleep(1111)
        ComRS232.RtsEnable = False
        Thread.Sleep(166)
        ComRS232.DtrEnable = True
        ComRS232.RtsEnable = False


        ' The port is always closed and reopened, so it ends up open whether or not it was open on
        ' entry.
        If ComRS232.IsOpen Then
            ComRS232.Close()
        End If
        ComRS232.Open()
        Select Case Status

            Case 0
            Case 2
                ComRS232.DtrEnable = True
                Thread.Sleep(1000)
                ComRS232.RtsEnable = True
                Thread.Sleep(1000)
                ComRS232.RtsEnable = False
                Thread.Sleep(1000)

        End Select

    End Sub

End Class
