' Sends a firmware file to an ARM target over the serial port using a command-and-acknowledge
' exchange. LoadBootARM runs the sequence in order: it sets the baud rate, synchronises through
' Connect, checks the ID and version replies with Get_Id_Version, erases with Erase_ARM or
' Ext_Erase_ARM depending on the model, and then calls LoadFileARM. LoadFileARM sends each
' S-record or Intel HEX line to a per-line writer. Each writer sends a command pair through
' Tx_2_Char, then a four-byte address with a checksum, then a length-prefixed data block with a
' checksum, and waits for an ACK after each step. The methods share form state: ComRS232, the
' cancel flag FlgAnnulla, the ErrorSTM codes, Cnt_Retry, Hex_Base, TimeOutTx, Delay_STM, the
' progress counters, and the result fields Messaggio, Titolo, FlgOK and FlgClose. Option Compare
' Text makes = and Select Case string comparisons ignore case.
Option Compare Text

Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Partial Public Class frmTrasmetti
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm



    ''' <summary>
    ''' Runs the whole transfer and reports the outcome only through Messaggio, Titolo, FlgOK and
    ''' FlgClose. Every exit path calls Termina and sets FlgClose. FlgOK is True only when the last
    ''' step is reached.
    ''' </summary>
    Public Sub LoadBootARM()
        Dim cntUp As Integer
        Try
            ' Cnt_Retry is reset once, before the label, so the count builds up across both erase
            ' failures and load failures.
            Cnt_Retry = 0
' A retry restarts here, so the port speed, the synchronisation and both ID checks are all
' repeated before erasing again.
Try_Again:

            ' Setto la velocità della porta
            If Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
                ' Frequenza 115200
                SettingPort(115200)
            Else
                ' Frequenza 57600
                SettingPort(57600)
            End If

            ' Primo ID
            cntUp = 0
            ' Allows up to ten synchronise-and-ID attempts, with cntUp running from 0 to 9. The
            ' status suffix is blank on the first attempt.
            Do
                LabelStato = ResourcesLang(309) & " " & If(cntUp = 0, String.Empty, cntUp.ToString)
                ' Connect returns True when cancelled, so cancellation reaches the ElseIf branch.
                ' That branch throws into the ApplicationException handler instead of reporting a
                ' connection failure.
                If Connect() = False Then
                    Call Termina()
                    Titolo = ResourcesLang(308)
                    FlgOK = False
                    FlgClose = True
                    Exit Sub
                ElseIf FlgAnnulla = True Then
                    Throw New ApplicationException(ResourcesLang(316))
                End If

                LabelStato = ResourcesLang(404)

                ' Needs two ACK bytes in the accumulated reply within the polling window. A NAK
                ' fails this attempt at once.
                If Get_Id_Version(&H2S, &HFDS, 2) = True Then
                    ' 79 ACK        
                    ' 1F NACK
                    Exit Do
                Else
                    cntUp = cntUp + 1
                End If

            Loop While cntUp <= 9

            ' cntUp only reaches 10 when all ten attempts failed, because Exit Do leaves the loop
            ' with cntUp at 9 or less.
            If cntUp > 9 Then
                Call Termina()
                Messaggio = ResourcesLang(317)
                Titolo = ResourcesLang(112)
                FlgOK = False
                FlgClose = True
                Exit Sub
            ElseIf FlgAnnulla = True Then
                Throw New ApplicationException(ResourcesLang(316))
            End If

            LabelStato = ResourcesLang(319)

            ' With NumStmAck = 1, Get_Id_Version resends the pair each time it sees a NAK, until
            ' it gets an ACK or its polling window runs out.
            If Get_Id_Version(&H1S, &HFES, 1) = False Then
                Call Termina()
                Messaggio = ResourcesLang(320)
                Titolo = ResourcesLang(112)
                FlgOK = False
                FlgClose = True
                Exit Sub
            ElseIf FlgAnnulla = True Then
                Throw New ApplicationException(ResourcesLang(316))
            End If


            LabelStato = ResourcesLang(410)

            Dim TX_Valik As Boolean = False
            ' From here on every ACK wait uses 3000 ms, including Connect on later passes through
            ' Try_Again. The first pass uses whatever TimeOutTx already held. Ext_Erase_ARM's
            ' status text assumes three seconds per wait.
            TimeOutTx = 3000


            ' The SERIES_100 model uses the two-step erase. Every other model uses the three-byte
            ' extended erase.
            If Terminale.Microprocessore.Contains("ARM,SERIES_100") Then
                ' Erase di tutto
                Delay_STM = "0"
                TX_Valik = Erase_ARM()

            Else
                Delay_STM = "0"
                TX_Valik = Ext_Erase_ARM()

            End If

            If TX_Valik = False Then

                ' Values 0 to 3 allow four jumps back, so the fifth failed pass reports error 411.
                If Cnt_Retry <= 3 Then
                    Call Termina()
                    Cnt_Retry = Cnt_Retry + 1
                    GoTo Try_Again
                Else
                    ErrorSTM = 0
                    Call Termina()
                    Messaggio = ResourcesLang(411)
                    Titolo = ResourcesLang(415)
                    FlgOK = False
                    FlgClose = True
                    Exit Sub
                End If

            End If

            LabelStato = ResourcesLang(322)

            ' LoadFileARM returns True on cancel, so the ElseIf below turns that into the
            ' cancellation exception.
            If LoadFileARM() = False Then
                ' A retry happens only when a writer left an error code. A False with ErrorSTM at
                ' 0, such as an unsupported record type, goes straight to the report.
                If ErrorSTM > 0 And Cnt_Retry <= 3 Then
                    Call Termina()
                    Cnt_Retry = Cnt_Retry + 1
                    GoTo Try_Again
                Else
                    ' The code is captured first because ErrorSTM is cleared before the message is
                    ' built.
                    Dim NumErrore As Integer = ErrorSTM
                    ErrorSTM = 0
                    Call Termina()
                    Messaggio = ResourcesLang(324) & vbCrLf & "Error Number : " & NumErrore.ToString
                    Titolo = ResourcesLang(316)
                    FlgOK = False
                    FlgClose = True
                    Exit Sub
                End If
            ElseIf FlgAnnulla = True Then
                Throw New ApplicationException(ResourcesLang(316))
            End If

            LabelStato = ResourcesLang(312)

            Call Termina()

            Messaggio = ResourcesLang(325)
            Titolo = ResourcesLang(305)
            FlgOK = True
            FlgClose = True
            Exit Sub

        Catch ex As ApplicationException
            ' Every cancellation throw lands here. The message is always resource 316 with title
            ' 191, whatever text the exception carried.
            Call Termina()
            Messaggio = ResourcesLang(316)
            Titolo = ResourcesLang(191)

            FlgOK = False
            FlgClose = True

        Catch ex As Exception
            ' Any other exception, such as one from opening the file or from parsing a malformed
            ' line, shows its own text.
            Call Termina()
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)

            FlgOK = False
            FlgClose = True
        End Try
    End Sub


    ''' <summary>
    ''' Makes up to ten attempts to reset the CPU and send the 0x7F byte, and returns True at the
    ''' first ACK. It also returns True when FlgAnnulla is set, and False after ten silent attempts
    ''' or on any exception.
    ''' </summary>
    Public Function Connect() As Boolean
        Dim TX_Valik As Boolean = False
        Dim RX_Valik As String

        Dim Cnt As Integer = 0

        ' This read timeout is set here, but the ACK wait itself is bounded by TimeOutTx.
        ComRS232.ReadTimeout = 1000

        For S As Byte = 1 To 10

            Try
                ' Invio il reset CPU
                Reset_CPU_ARM(2)
                If FlgAnnulla = True Then
                    Return True
                Else
                    ' Stale bytes left over from the reset are dropped, so only a reply to this
                    ' 0x7F can count as the ACK.
                    ComRS232.DiscardInBuffer()
                    ' Invio il byte
                    SendDelayARM(Convert.ToChar(&H7FS), 0)

                    RX_Valik = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
                    If RX_Valik.Contains(Convert.ToChar(STM_ACK)) Then
                        ' leggo Risposta dalla seriale
                        TX_Valik = True
                        Exit For
                    Else
                        ' The counter S is shown as seconds, one per attempt.
                        LabelStato = ResourcesLang(307) & " " & S.ToString & " sec."

                    End If

                End If

            Catch ex As Exception
                ' LoadBootARM sets only Titolo when Connect fails, so on this path the exception
                ' text is what the user sees.
                Messaggio = ex.Message
                Return False
            End Try

        Next
        Return TX_Valik

    End Function

    ''' <summary>
    ''' Sends two byte pairs, one at a time through SendDelayARM with a 5 ms spacing, and each pair
    ''' must be ACKed. As in every command pair in this file, the second byte is the bitwise
    ''' complement of the first: 0x43 + 0xBC = 0xFF.
    ''' </summary>
    Public Function Erase_ARM() As Boolean

        If Tx_2_Char(&H43, &HBC, False) = False Then
            Return False
        End If

        If Tx_2_Char(&HFF, &H0, False) = False Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Sends the command pair in one write, then the parameter bytes, and then polls for the final
    ''' reply. ACK gives True, NAK gives False, and running out of waits gives False. Cancellation
    ''' returns True, and LoadFileARM then returns at once.
    ''' </summary>
    Public Function Ext_Erase_ARM() As Boolean

        If Tx_2_Char(&H44, &HBB, True) = False Then
            Return False
        End If

        Dim RX_Valik As String = String.Empty
        Dim TX_Valik As Boolean = False


        ' The pause comes after the command's ACK was consumed by Tx_2_Char. Discarding the input
        ' buffer afterwards means only the reply to the three bytes below is read.
        Thread.Sleep(DELAY_TIME)

        ComRS232.ReadTimeout = 1000
        ComRS232.DiscardInBuffer()

        ' The third byte is the XOR of the first two: 0xFF xor 0xFF = 0x00.
        Dim BUF_TX As Byte() = {&HFFS, &HFFS, &H0}
        ComRS232.Write(BUF_TX, 0, 3)
        ' Ricevo la mia risposta.
        '------------------------

        For Cnt As Integer = 1 To ERASE_TIME + 1
            ' Waits happen only for Cnt from 1 to ERASE_TIME - 1, and Cnt = ERASE_TIME gives up,
            ' so the last loop value never runs. With ERASE_TIME = 5 there are four waits of
            ' TimeOutTx each.
            Try
                ' invio il Reset
                If FlgAnnulla = True Then
                    Return True
                ElseIf Cnt >= ERASE_TIME Then
                    TX_Valik = False
                    Exit For
                Else

                    ' Leggo il primo valore che trovo.
                    RX_Valik = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
                    ' A reply that has neither ACK nor NAK just means the wait timed out, so the
                    ' loop keeps waiting.
                    If RX_Valik.Contains(Convert.ToChar(STM_ACK)) Then
                        TX_Valik = True
                        Exit For
                    ElseIf RX_Valik.Contains(Convert.ToChar(STM_NAK)) Then
                        TX_Valik = False
                        Exit For
                    Else
                        ' Cnt * 3 matches the 3000 ms TimeOutTx set by LoadBootARM. For example,
                        ' the fourth wait shows 12 sec.
                        LabelStato = ResourcesLang(410) & " " & (Cnt * 3).ToString & " sec."
                    End If
                End If

            Catch ex As Exception
                Return False
            End Try

        Next

        Return TX_Valik
    End Function

    ''' <summary>
    ''' Sends two bytes and returns whether the reply holds an ACK. TypeTx True writes both bytes in
    ''' one call. False sends them one at a time through SendDelayARM with 5 ms spacing.
    ''' </summary>
    Public Function Tx_2_Char(ByVal Char_1 As Byte, ByVal Char_2 As Byte, ByVal TypeTx As Boolean) As Boolean
        Dim RX_Valik As String
        Dim Esito As Boolean = False

        ' Both buffers are emptied so leftover traffic from a previous step cannot be taken as
        ' this command's ACK.
        ComRS232.DiscardInBuffer()
        ComRS232.DiscardOutBuffer()
        ComRS232.ReadTimeout = 5000
        ' If the port is closed nothing is sent, but the method still waits and returns True only
        ' if an ACK arrives.
        If ComRS232.IsOpen Then
            If TypeTx = True Then
                Dim BUF_TX(1) As Byte
                BUF_TX(0) = Char_1
                BUF_TX(1) = Char_2
                ComRS232.Write(BUF_TX, 0, 2)
            Else
                SendDelayARM(Convert.ToChar(Char_1), 5)
                SendDelayARM(Convert.ToChar(Char_2), 5)
            End If
        End If

        ' Ricevo la mia risposta.
        '------------------------
        RX_Valik = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
        ' String.Contains is an ordinal comparison, so Option Compare Text does not affect this
        ' check.
        Esito = RX_Valik.Contains(Convert.ToChar(STM_ACK))

        Return Esito

    End Function

    ''' <summary>
    ''' Sends a byte pair and polls the port until the reply holds at least NumStmAck ACK bytes. It
    ''' returns False on a NAK when NumStmAck is not 1, on timeout, or on any exception. The reply
    ''' is collected in the shared field Risposta, which keeps its value after the call.
    ''' </summary>
    Public Function Get_Id_Version(ByVal Char_1 As Byte, ByVal Char_2 As Byte, ByVal NumStmAck As Byte) As Boolean
        Dim Cnt_Loop1 As Integer = 0
        Dim BUF_TX(1) As Byte

        BUF_TX(0) = Char_1
        BUF_TX(1) = Char_2

        ' Risposta is cleared so that ACKs from an earlier call are not counted.
        Risposta = String.Empty
        Try
            ComRS232.DiscardInBuffer()
            ComRS232.ReadTimeout = 5000
            If ComRS232.IsOpen Then
                ComRS232.Write(BUF_TX, 0, 2)
            End If
            ' 500 polls with a 10 ms pause each give roughly a five-second window. ReadExisting
            ' does not block, so ReadTimeout plays no part here.
            Do
                ' Leggo il primo valore che trovo.
                If ComRS232.BytesToRead > 0 Then Risposta = Risposta & ComRS232.ReadExisting()
                ' With NumStmAck = 1, a NAK discards everything received and resends the same
                ' pair. The resends still count against the same 500 polls.
                If Risposta.Contains(Convert.ToChar(STM_NAK)) Then
                    If NumStmAck = 1 Then
                        Risposta = String.Empty
                        If ComRS232.IsOpen Then
                            ComRS232.Write(BUF_TX, 0, 2)
                        End If
                    Else
                        Return False
                    End If

                End If
                ' Counts every ACK byte in the whole accumulated reply. For example, with
                ' NumStmAck = 2, a reply holding one ACK keeps polling, and a second ACK arriving
                ' later ends it with True.
                Dim cntACK As Integer = 0
                For i As Integer = 0 To Risposta.Length - 1
                    ' Under Option Compare Text this = is a text comparison between a
                    ' one-character string and the ACK character.
                    If Risposta.Substring(i, 1) = Convert.ToChar(STM_ACK) Then
                        cntACK = cntACK + 1
                    End If
                Next
                If cntACK >= NumStmAck Then
                    'E' finito
                    Return True
                End If

                Thread.Sleep(10)

                Cnt_Loop1 = Cnt_Loop1 + 1
            Loop While Cnt_Loop1 < 500

        Catch ex As Exception

        End Try

        ' The empty handler means any serial exception ends up here as False.
        Return False


    End Function

#Region "Load File ARM"

    ''' <summary>
    ''' Reads the whole boot file into memory, then sends it line by line through the record
    ''' writers. It returns False as soon as a writer fails or a record type is not handled.
    ''' Cancellation returns True.
    ''' </summary>
    Public Function LoadFileARM() As Boolean
        Dim fileReader As StreamReader
        Dim LineFile As String
        Dim LineARM_List As New List(Of String)

        ' The file is read in full first, so the total line count is known for the progress
        ' counters before anything is sent.
        fileReader = New StreamReader(NomeFileBoot, System.Text.Encoding.UTF8)

        LineARM_List.Clear()

        ' pMaxAddr counts lines, not addresses, and pMinAddr stays 0.
        pMinAddr = 0
        pMaxAddr = 0
        Do Until fileReader.EndOfStream
            pMaxAddr = pMaxAddr + 1

            LineARM_List.Add(fileReader.ReadLine)

        Loop
        fileReader.Close()

        ' Vado ad eseguire finalmente le modifiche e quindi inviare il firmware
        ValByteTotali = pMaxAddr
        ValByteTX = 0
        ComRS232.ReadTimeout = DELAY_SHOW

        ComRS232.DiscardInBuffer()
        ComRS232.DiscardOutBuffer()

        For CharFile As Integer = 0 To pMaxAddr - 1
            ' Returning True on cancel lets LoadBootARM's FlgAnnulla check raise the cancellation.
            If FlgAnnulla = True Then
                Return True
            Else
                ValByteTX = CharFile
                ' An empty line makes Substring throw, and LoadBootARM's general handler reports
                ' that. Because of Option Compare Text, lower-case record letters also match the
                ' checks below.
                LineFile = LineARM_List(CharFile).Substring(0, 1)

                If LineFile = "S" Then
                    '  ###########################################################
                    '  Descrizione file Stream S-RECORD
                    '  ###########################################################
                    '  S0          dati di intestazione; iniziano col il carattere L; 
                    '  S7, S8, S9  Fine blocco
                    '  S1 S2 S3    Dati      

                    Select Case LineARM_List(CharFile).Substring(0, 2)
                        ' Header and termination records send nothing to the device.
                        Case "S0", "S7", "S8", "S9"
                            'Non faccio nulla salto la riga
                        Case "S1"
                            ' The line index is passed as id. The writers allow their internal
                            ' resends only for lines after the sixth.
                            If LoadLineS19ARM(LineARM_List(CharFile), CharFile) = False Then
                                Return False
                            End If
                        Case "S2"
                            If LoadLineS20ARM(LineARM_List(CharFile), CharFile) = False Then
                                Return False
                            End If
                        Case "S3"
                            If LoadLineS30ARM(LineARM_List(CharFile), CharFile) = False Then
                                Return False
                            End If
                        ' Unsupported S types stop the load without setting ErrorSTM, so
                        ' LoadBootARM reports the error rather than retrying.
                        Case Else
                            Return False
                    End Select

                ElseIf LineFile = ":" Then
                    '  ###########################################################
                    '  Descrizione file hex-file
                    '  ###########################################################
                    '  :xxyyyyzzddddccccccccccccccccccccccccccccccccccccccccccccccccct
                    '  | |   |  |                                             |  |
                    '  | |   |  #-dati-                                      |  #- checksum
                    '  | |   #----record type                                #-----Codice di istruzione
                    '  | #---------------address------------------------------------LineCount
                    '  #--------------------------------------------------------------StartCode

                    If Hex_Load(LineARM_List(CharFile), CharFile) = False Then
                        Return False
                    End If
                Else
                    ' non faccio nulla
                End If
            End If
        Next

        ' Sets progress to the full total once every line has been handled.
        ValByteTX = ValByteTotali
        Thread.Sleep(100)

        Return True

    End Function

    ''' <summary>
    ''' Handles one Intel HEX line. Data records (type 0) are written using the extended address
    ''' base, type 4 records only update Hex_Base, and other types are skipped or rejected depending
    ''' on their byte count.
    ''' </summary>
    Public Function Hex_Load(ByVal LineARM As String, ByVal id As Long) As Boolean

        'Bytecount TipoRec   Address   Data  CheckSUM

        'Linea di segmento 
        ': 0A     0000     10       06     A13B
        'BC=10
        'TR=0
        'Address=0000H
        'DT->B106A113BE40F602394FF6023C4FF602404A3689A812683B (5 Dato)
        'CS=B1

        'top of a memory segment 
        ': 02      0000     02      0001     FC 
        'BC=2
        'TR=0
        'Address=0000H
        'DT->0200000280
        'CS=FC

        'End of file record
        ': 00      0000  01  FF
        'BC=0
        'TR=1
        'Address=0000H
        'DT->NULL
        'CS=FF


        'Linea di segmento 
        ': 0A     0000     10       06     A13B
        'BC=10
        'TR=0
        'Address=0000H
        'DT->B106A113BE40F602394FF6023C4FF602404A3689A812683B (5 Dato)
        'CS=B1

        'top of a memory segment 
        ': 02      0000     02      0001     FC 
        'BC=2
        'TR=0
        'Address=0000H
        'DT->0200000280
        'CS=FC

        'End of file record
        ': 00      0000  01  FF
        'BC=0
        'TR=1
        'Address=0000H
        'DT->NULL
        'CS=FF

        Dim BUF_TX() As Byte
        Dim RX_Valik As String

        Dim RecType As Byte
        Dim ByteCount As Byte
        Dim Contatore As Integer

        Dim cnj As Integer

        Dim Cnt_Loop1 As Integer


        ' The two hex digits after ':' give the number of data bytes.
        ByteCount = Convert.ToByte(LineARM.Substring(1, 2), 16)

        ' The byte count is checked first. A count of 0 sends nothing, a count of 2 may be a data
        ' record or an address record, and any other count is written only when the type is 0.
        Select Case ByteCount
            Case 0
                'NULL non ci metto niente

            Case 2
                ' Prendo due valori che sono per leggere la parte mancante all'indirizzo
                RecType = Convert.ToByte(LineARM.Substring(7, 2), 16)

                Select Case RecType
                    Case 0
                        'Linea di segmento 
                        ': 0A     0000     10       06     A13B
                        'BC=10
                        'TR=0
                        'Address=0000H
                        'DT=B106A113BE40F602394FF6023C4FF602404A3689A812683B (5 Dato)
                        'CS=B1
                        'I due byte vengono scritti come ogni riga dati
                        GoTo Send_Again

                    Case 4
                        'top of a memory segment 
                        ': 02      0000     02      0001     FC 
                        'BC=2
                        'TR=0
                        'Address=0H            0001H
                        'DT=0200000280
                        'DT=00 / 00
                        'CS=FC

                        ' 0200000280
                        'Prende i due valori che mi serve nello start Address
                        Hex_Base = Convert.ToInt32(LineARM.Substring(9, 4), 16)

                        'Sposto di 16 pos
                        For j As Integer = 1 To 16
                            ' Doubling 16 times shifts the value left 16 bits. For example, "0800"
                            ' becomes 0x08000000, which is later added to each line's 16-bit
                            ' offset.
                            Hex_Base = Hex_Base * 2
                        Next

                    ' Other two-byte record types, such as type 02, fail the load without setting
                    ' ErrorSTM.
                    Case Else
                        Return False
                End Select

            Case Else

                RecType = Convert.ToByte(LineARM.Substring(7, 2), 16)
                ' Records of other lengths with a non-zero type are skipped and count as success.
                If RecType <> 0 Then
                    Return True
                End If

                ' Contatore counts resends of the whole line. On the jump from the two-byte data
                ' case it keeps its default of 0.
                Contatore = 0
' Each resend starts again from the command pair, with the error code cleared.
Send_Again:
                ErrorSTM = 0
                cnj = 0
                Do
                    ' SERIES_100 sends the pair byte by byte, and other models in a single write.
                    ' There are six attempts at most, with cnj running from 0 to 5.
                    If Tx_2_Char(&H31S, &HCE, Terminale.Microprocessore.Contains("ARM,SERIES_100") = False) = True Then
                        Exit Do
                    Else
                        cnj = cnj + 1
                    End If
                    Thread.Sleep(10)
                Loop While cnj <= 5

                If FlgAnnulla = True Then
                    Return False
                ElseIf cnj > 5 Then
                    ' Resends are allowed only on SERIES_100, only up to 20 times (Contatore 0 to
                    ' 19), and only for lines after the sixth. Otherwise the stage error code is
                    ' set.
                    If (Terminale.Microprocessore.Contains("ARM,SERIES_100")) And (Contatore <= 19) And (id > 5) Then
                        Contatore = Contatore + 1
                        GoTo Send_Again
                    Else
                        ' Codes 10, 11 and 12 mark the command, address and data stages. Any of
                        ' them makes LoadBootARM restart the whole pass while Cnt_Retry allows it.
                        ErrorSTM = 10
                        Return False
                    End If
                End If

                ' Address da inviare.
                Dim ValAddr As String

                ReDim BUF_TX(4)

                ' Prendo dalla linea l'Address di partenza da cui scrivere il primo dato
                Cnt_Loop1 = Convert.ToInt32(LineARM.Substring(3, 4), 16) + Hex_Base

                ' The address is padded to eight hex digits and split into bytes from most to
                ' least significant. For example, a base of 0x08000000 plus offset "1234" gives
                ' bytes 08 00 12 34.
                ValAddr = Cnt_Loop1.ToString("X").PadLeft(8, "0"c)

                BUF_TX(0) = Convert.ToByte(ValAddr.Substring(0, 2), 16) ' Addr MSB
                BUF_TX(1) = Convert.ToByte(ValAddr.Substring(2, 2), 16) ' Addr
                BUF_TX(2) = Convert.ToByte(ValAddr.Substring(4, 2), 16) ' Addr
                BUF_TX(3) = Convert.ToByte(ValAddr.Substring(6, 2), 16) ' Addr LSB
                ' ReDim without Preserve has just zeroed the array, so the checksum is computed
                ' with the last element still 0.
                BUF_TX(4) = CalcCheckSumARM(0, BUF_TX)

                ' Delay_STM is a string read with CInt. Above zero it sends one byte per write
                ' with that pause in milliseconds. LoadBootARM sets it to "0", which sends one
                ' write.
                If CInt(Delay_STM) > 0 Then
                    For cnt As Integer = 0 To BUF_TX.Count - 1
                        ComRS232.Write(BUF_TX, cnt, 1)
                        Thread.Sleep(CInt(Delay_STM))
                    Next
                Else
                    'Scrivo l'Address
                    ComRS232.Write(BUF_TX, 0, BUF_TX.Count)

                End If

                ' attendo il primo ACk di fine scrittura
                RX_Valik = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
                If FlgAnnulla = True Then
                    Return False
                ElseIf Not RX_Valik.Contains(Convert.ToChar(STM_ACK)) Then
                    If (Terminale.Microprocessore.Contains("ARM,SERIES_100")) And (Contatore <= 19) And (id > 5) Then
                        Contatore = Contatore + 1
                        GoTo Send_Again
                    Else
                        ErrorSTM = 11
                        Return False
                    End If
                End If

                ' Compongo il buffer per cmd_tx dals stringa
                BUF_TX(0) = Convert.ToByte(LineARM.Substring(1, 2), 16) - 1

                ' Converto l'esadecimale dei dati, BC byte senza CheckSUM
                For cnt As Integer = 0 To Convert.ToInt32(LineARM.Substring(1, 2), 16) - 1
                    ' At cnt = 0 this cuts the five-byte address buffer down to two elements, and
                    ' each later pass adds one. For 16 data bytes the array ends with 17 elements:
                    ' the length byte 15 followed by the data.
                    ReDim Preserve BUF_TX(cnt + 1)
                    BUF_TX(cnt + 1) = Convert.ToByte(LineARM.Substring(9 + (cnt * 2), 2), 16)
                Next

                ' Adds one more element to hold the checksum. With 16 data bytes the final block
                ' is 18 bytes.
                ReDim Preserve BUF_TX(BUF_TX.Count)
                ' checksum del solo blocco dati
                ' BufSerie(0) è sempre il NumeroByte - 1
                ' BufSerie(1 + cnt) è il dato da 1 a ByteCount che partà da 1 non da zero.
                BUF_TX(BUF_TX.Count - 1) = CalcCheckSumARM(0, BUF_TX)

                If CInt(Delay_STM) > 0 Then
                    For cnt As Integer = 0 To BUF_TX.Count - 1
                        ComRS232.Write(BUF_TX, cnt, 1)
                        Thread.Sleep(CInt(Delay_STM))
                    Next
                Else
                    'Scrivo il blocco dati.
                    ComRS232.Write(BUF_TX, 0, BUF_TX.Count)
                End If
                '' recupero Ack di fine scrittura
                RX_Valik = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
                ' The device's ACK after the data block confirms the write. Anything else takes
                ' the same resend rule as the address stage.
                If FlgAnnulla = True Then
                    Return False
                ElseIf Not RX_Valik.Contains(Convert.ToChar(STM_ACK)) Then
                    If (Terminale.Microprocessore.Contains("ARM,SERIES_100")) And (Contatore <= 19) And (id > 5) Then
                        Contatore = Contatore + 1
                        GoTo Send_Again
                    Else
                        ErrorSTM = 12
                        Return False
                    End If
                End If

                If ErrorSTM > 0 Then
                    ErrorSTM = 0
                End If

        End Select
        ' Also reached for zero-length records and skipped record types, so those count as
        ' success.
        Return True

    End Function

    ''' <summary>
    ''' Writes one S1 record: the command pair, a four-byte address whose upper two bytes are zero,
    ''' and then the length-prefixed data with a checksum. It uses the same resend rule as Hex_Load,
    ''' with error codes 1, 2 and 3 for its three stages.
    ''' </summary>
    Public Function LoadLineS19ARM(ByVal LineARM As String, ByVal id As Long) As Boolean
        Dim BUF_TX() As Byte
        Dim RX_Valik As String

        Dim Cnt_Loop1 As Integer ' Contatore per riprovare la scrittura

        Dim Cnt_Temp As Integer


        Cnt_Loop1 = 0
Send_Again:
        ErrorSTM = 0
        Cnt_Temp = 0
        Do
            ' Up to six attempts, with the same byte-by-byte versus single-write choice as
            ' Hex_Load.
            If Tx_2_Char(&H31S, &HCE, Terminale.Microprocessore.Contains("ARM,SERIES_100") = False) = True Then
                Exit Do
            Else
                Cnt_Temp = Cnt_Temp + 1
            End If
            Thread.Sleep(10)
        Loop While Cnt_Temp <= 5

        If FlgAnnulla = True Then
            Return False
        ElseIf Cnt_Temp > 5 Then
            ' Resends happen only on SERIES_100, up to 20 times, and only for lines after the
            ' sixth.
            If (Terminale.Microprocessore.Contains("ARM,SERIES_100")) And (Cnt_Loop1 <= 19) And (id > 5) Then
                Cnt_Loop1 = Cnt_Loop1 + 1
                GoTo Send_Again
            Else
                ErrorSTM = 1
                Return False
            End If
        End If

        ReDim BUF_TX(4)

        ' Only the 16-bit S1 address is placed, in the low two bytes. For example, "S1130100..."
        ' gives 00 00 01 00.
        BUF_TX(0) = &H0S
        BUF_TX(1) = &H0S
        BUF_TX(2) = Convert.ToByte(LineARM.Substring(4, 2), 16)
        BUF_TX(3) = Convert.ToByte(LineARM.Substring(6, 2), 16)
        BUF_TX(4) = CalcCheckSumARM(0, BUF_TX)

        If CInt(Delay_STM) > 0 Then
            For cnt As Integer = 0 To BUF_TX.Count - 1
                ComRS232.Write(BUF_TX, cnt, 1)
                Thread.Sleep(CInt(Delay_STM))
            Next
        Else
            'Scrivo l'Address Alto basso e Byte Count (in questo caso i dati sono 4)
            ComRS232.Write(BUF_TX, 0, BUF_TX.Count)

        End If

        RX_Valik = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
        If FlgAnnulla = True Then
            Return False
        ElseIf Not RX_Valik.Contains(Convert.ToChar(STM_ACK)) Then
            If (Terminale.Microprocessore.Contains("ARM,SERIES_100")) And (Cnt_Loop1 <= 19) And (id > 5) Then
                Cnt_Loop1 = Cnt_Loop1 + 1
                GoTo Send_Again
            Else
                ErrorSTM = 2
                Return False
            End If
        End If

        ' Compongo il buffer per cmd_tx dals stringa
        BUF_TX(0) = Convert.ToByte(LineARM.Substring(2, 2), 16) - 4

        ' Converto l'esadecimale
        ' lunghezza 1 byte Pos 0
        ' indirizzo   Pos 1 e 2

        For cnt As Integer = 0 To Convert.ToInt32(LineARM.Substring(2, 2), 16) - 4
            ' The S1 count covers two address bytes, the data and one checksum byte, so the data
            ' is count - 3 bytes. For a count of 0x13, the loop runs cnt 0 to 15, copying 16 bytes
            ' from position 8, and the length byte is 15.
            ReDim Preserve BUF_TX(cnt + 1)
            BUF_TX(cnt + 1) = Convert.ToByte(LineARM.Substring(8 + (cnt * 2), 2), 16)
        Next


        ' Adds a trailing slot so the checksum is computed over the length byte, the data and a
        ' zero, and then stored there.
        ReDim Preserve BUF_TX(BUF_TX.Count)
        ' checksum del solo blocco dati
        ' BufSerie(0) è sempre il NumeroByte - 1
        ' BufSerie(1 + cnt) è il dato da 1 a ByteCount che partà da 1 non da zero.
        BUF_TX(BUF_TX.Count - 1) = CalcCheckSumARM(0, BUF_TX)

        If CInt(Delay_STM) > 0 Then
            For cnt As Integer = 0 To BUF_TX.Count - 1
                ComRS232.Write(BUF_TX, cnt, 1)
                Thread.Sleep(CInt(Delay_STM))
            Next
        Else
            'Scrivo il blocco dati.
            ComRS232.Write(BUF_TX, 0, BUF_TX.Count)
        End If
        ' recupero Ack di fine scrittura
        RX_Valik = AttesaRS232Stringa(Convert.ToChar(STM_ACK), True, TimeOutTx)
        If FlgAnnulla = True Then
            Return False
        ElseIf Not RX_Valik.Contains(Convert.ToChar(STM_ACK)) Then
            If (Terminale.Microprocessore.Contains("ARM,SERIES_100")) And (Cnt_Loop1 <= 19) And (id > 5) Then
                Cnt_Loop1 = Cnt_Loop1 + 1
                GoTo Send_Again
            Else
                ErrorSTM = 3
                Return False
            End If
        End If

        If ErrorSTM > 0 Then
            ErrorSTM = 0
        End If

        ' Success means both the address and the data block were ACKed. By this point ErrorSTM is
        ' 0.
        Return True

    End Function
#End Region
End Class
