' Drives a device over its serial port to write an HTML page image into its serial flash and to
' read that flash back against the pages.s20 record file, plus a helper that resends a buffered
' frame over TCP and reconnects. Each routine shares form state: sTmp holds the frame being sent,
' LabelStato shows progress, and Messaggio, Titolo, FlgOK and FlgClose carry the outcome.
' FlgAnnulla is polled between steps and turned into an ApplicationException, which the catch
' blocks report as a cancellation. Option Compare Text makes the = string comparisons below
' case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Threading

Partial Public Class frmTrasmetti
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Declarations "

#End Region

    ''' <summary>
    ''' Returns True once SerRem.ConnessioneRemota(False) completes without throwing, or False after
    ''' three attempts that all threw. A cancellation raised inside the loop escapes as an
    ''' ApplicationException, so callers must catch it.
    ''' </summary>
    Public Function SendAndWaitRestart(ByVal Message As String, ByVal TimeWaitRestart As Integer, ByVal FlgSendStream As Boolean) As Boolean
        If FlgSendStream Then
            ' The bytes sent come from the shared sTmp field, which must hold the frame before the
            ' call. Message only labels the status text.
            Dim _Buff() As Byte = System.Text.Encoding.ASCII.GetBytes(sTmp)
            Variabili_Costanti.ServerStream.Write(_Buff, 0, _Buff.Length)
            Variabili_Costanti.ServerStream.Flush()
            System.Threading.Thread.Sleep(TimeWaitRestart)
        End If

        ' The old socket is closed and cleared so the reconnection below starts from a fresh
        ' client rather than the link dropped by the restart.
        If Not Variabili_Costanti.ClientSocket Is Nothing Then

            Variabili_Costanti.ClientSocket.Close()

            Variabili_Costanti.ClientSocket = Nothing

        End If

        System.Threading.Thread.Sleep(DELAY_SHOW)

        Dim Flg As Boolean = False
        Dim Cont As Integer = 0

        Do
            Try
                ' On retries the attempt count is appended, for example "Message - 2" on the third
                ' try.
                LabelStato = Message + If(Cont > 0, " - " + Cont.ToString(), String.Empty)

                SerRem.ConnessioneRemota(False)

                Flg = True
            Catch ex As Exception
                Cont += 1

            End Try

            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))


        Loop While Not Flg And Cont < 3

        System.Threading.Thread.Sleep(200)

        ' Cont only reaches 3 when every attempt threw, because a successful attempt ends the loop
        ' before incrementing it.
        If Cont >= 3 Then
            Return False

        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Writes the page image at 115200 baud. It first gets the device to answer, then runs the
    ''' sequence: erase, unprotect, LoadFileSysARM, stop address, RESET. Returns after a
    ''' Transmission_Error skip the RESET, Termina and flag settings made at the end.
    ''' </summary>
    Public Sub InviaPagineHTML_Serial()
        Try
            LabelStato = "Reset CPU..."

            SerRem.SettingPort(115200)

            If Not Variabili_Costanti.ComRS232.IsOpen Then
                Variabili_Costanti.ComRS232.Open()
            End If

            Variabili_Costanti.ComRS232.ReadTimeout = DELAY_SHOW

            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

            ' NomeFileSys is set here, before LoadFileSysARM is called further down.
            NomeFileSys = NomeFilePagesHTML

            Dim Cont As Integer
            ' Sends "MENU" until the reply holds ETX (0x03). Twenty tries are allowed; the 21st
            ' pass reports Err.1.
            For Cont = 1 To 21
                LabelStato = Variabili_Costanti.ResourcesLang(404) + " " + Cont.ToString + " sec."
                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

                If Cont > 20 Then
                    Transmission_Error(Variabili_Costanti.ResourcesLang(317) + " [Err.1]")

                    Exit Sub
                End If

                If Ker_Command("MENU", False, Convert.ToChar(&H3I)).Contains(Convert.ToChar(&H3I)) Then

                    Exit For
                End If
            Next

            Dim Cont1 As Integer
            ' Sends "menu" until the reply contains "ok". Because the test is >= 20, only 19 tries
            ' are made before Err.2. String.Contains is case-sensitive whatever Option Compare
            ' says.
            For Cont1 = 1 To 21
                LabelStato = Variabili_Costanti.ResourcesLang(314) + " " + Cont1.ToString + " sec."
                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

                If Cont1 >= 20 Then
                    Transmission_Error(Variabili_Costanti.ResourcesLang(407) + " [Err.2]")

                    Exit Sub
                End If

                If Ker_Command("menu", False, "ok").Contains("ok") Then
                    Exit For
                End If
            Next

            '---------------------------------------------------------------------
            LabelStato = "Clear Serial Flash Command"

            ' Stale input is dropped so AttesaRisposta reads only the reply to this command. Each
            ' command below repeats this step.
            Variabili_Costanti.ComRS232.DiscardInBuffer()

            sTmp = "00FERA" + Convert.ToChar(&H4I)

            ' Frame layout is STX + body + checksum + ETX. The checksum covers the body including
            ' its trailing EOT (0x04) but not STX.
            sTmp = Convert.ToChar(&H2I) + sTmp + SerRem.CalcolaCheck(sTmp) + Convert.ToChar(&H3I)

            Variabili_Costanti.ComRS232.Write(sTmp)

            If Not AttesaRisposta(20, 6, sTmp, False, 410) Then
                Transmission_Error(Variabili_Costanti.ResourcesLang(415))

                Exit Sub
            End If

            '-----------------------------------------------------------------------------------------
            LabelStato = "Unprotect Serial Flash Command"

            Variabili_Costanti.ComRS232.DiscardInBuffer()

            sTmp = "00FUNP" + Convert.ToChar(&H4I)

            sTmp = Convert.ToChar(&H2I) + sTmp + SerRem.CalcolaCheck(sTmp) + Convert.ToChar(&H3I)

            Variabili_Costanti.ComRS232.Write(sTmp)

            If Not AttesaRisposta(20, 6, sTmp, False, 315) Then
                Transmission_Error(Variabili_Costanti.ResourcesLang(317))

                Exit Sub
            End If

            '--------------------------------------------------------------------------------------
            LabelStato = Variabili_Costanti.ResourcesLang(322)

            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

            If Not LoadFileSysARM() Then

                Transmission_Error(Variabili_Costanti.ResourcesLang(407))

                Exit Sub
            End If

            ' A short pause after loading, before the stop-address command is framed.
            System.Threading.Thread.Sleep(500)

            '-----------------------------------------------------------------------------------------
            LabelStato = "Stop Address Serial Flash Command"

            Variabili_Costanti.ComRS232.DiscardInBuffer()

            sTmp = "00FSTO" + Convert.ToChar(&H4I)

            sTmp = Convert.ToChar(&H2I) + sTmp + SerRem.CalcolaCheck(sTmp) + Convert.ToChar(&H3I)

            Variabili_Costanti.ComRS232.Write(sTmp)

            If Not AttesaRisposta(20, 6, sTmp, False, 404) Then
                Transmission_Error(Variabili_Costanti.ResourcesLang(413))

                Exit Sub
            End If

            '-----------------------------------------------------------------------------------------
            Ker_Command("RESET", False, Convert.ToChar(&H6I)).Contains(Convert.ToChar(&H6I))

            ' The RESET reply is read but not checked, so a missing acknowledgement does not fail
            ' the transfer.
            LabelStato = Variabili_Costanti.ResourcesLang(325)


            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

            Termina()

            ' With FlgLoadAppli set, the message and title stay empty.
            If Not Variabili_Costanti.FlgLoadAppli Then
                Messaggio = Variabili_Costanti.ResourcesLang(325)
                Titolo = Variabili_Costanti.ResourcesLang(1207)

            Else
                Messaggio = String.Empty
                Titolo = String.Empty
            End If
            Variabili_Costanti.FlgOK = True
            Variabili_Costanti.FlgClose = True

        Catch ex As ApplicationException
            ' Cancellation path: the device is still reset and Termina runs before the cancelled
            ' outcome is recorded.
            Ker_Command("RESET", False, Convert.ToChar(&H6I)).Contains(Convert.ToChar(&H6I))

            Termina()

            Messaggio = Variabili_Costanti.ResourcesLang(316)
            Titolo = Variabili_Costanti.ResourcesLang(191)
            Variabili_Costanti.FlgOK = False
            Variabili_Costanti.FlgClose = True

        Catch ex As Exception
            ' Any other exception takes the same reset path, but reports ex.Message under the
            ' error title.
            Ker_Command("RESET", False, Convert.ToChar(&H6I)).Contains(Convert.ToChar(&H6I))

            Termina()

            Messaggio = ex.Message
            Titolo = Variabili_Costanti.ResourcesLang(112)
            Variabili_Costanti.FlgOK = False
            Variabili_Costanti.FlgClose = True
        End Try
    End Sub

    ''' <summary>
    ''' Verifies flash contents against pages.s20 in the PathSys folder. Each S1/S2/S3 line is read
    ''' back by address and its data field compared, stopping at the first mismatch. The outcome is
    ''' reported through the shared fields.
    ''' </summary>
    Public Sub CheckLoadedPages()
        Try
            LabelStato = Variabili_Costanti.ResourcesLang(1446) + " ...."
            Variabili_Costanti.FlgRemote = False ' serial only: Ker_Command would otherwise write to the closed TCP link
            SerRem.SettingPort(115200)

            If Not Variabili_Costanti.ComRS232.IsOpen Then
                Variabili_Costanti.ComRS232.Open()
            End If

            Variabili_Costanti.ComRS232.ReadTimeout = DELAY_SHOW

            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

            ' Keeps PathSys up to its last backslash. If PathSys has no backslash, Substring(0,
            ' -1) throws and the generic catch reports it.
            Dim Path As String = Variabili_Costanti.SysDlcDirectory + Variabili_Costanti.Terminale.PathSys.Substring(0, Variabili_Costanti.Terminale.PathSys.LastIndexOf("\"))

            NomeFilePages = Path + "\pages.s20"
            Dim sFile As New System.IO.StreamReader(NomeFilePages, System.Text.Encoding.UTF8)
            Dim ListFileSys As New List(Of String)

            ListFileSys.Clear()

            pMinAddr = 0
            pMaxAddr = 0

            'Read Definitioan File
            Do While Not sFile.EndOfStream
                ' pMaxAddr ends up as the line count, not an address. It bounds the verification
                ' loop and sets the progress total.
                pMaxAddr = pMaxAddr + 1
                ListFileSys.Add(sFile.ReadLine)
            Loop

            sFile.Close()

            ValByteTotali = pMaxAddr
            ValByteTX = 0
            Dim Cont As Integer

            For Cont = 1 To 21
                LabelStato = Variabili_Costanti.ResourcesLang(404) + " " + Cont.ToString + " sec."
                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))
                If Cont > 20 Then
                    Transmission_Error(Variabili_Costanti.ResourcesLang(317) + " [Err.1]")

                    Exit Sub
                End If
                If Ker_Command("MENU", False, Convert.ToChar(&H3I)).Contains(Convert.ToChar(&H3I)) Then

                    Exit For
                End If
            Next

            Dim Cont1 As Integer
            For Cont1 = 1 To 21
                LabelStato = Variabili_Costanti.ResourcesLang(314) + " " + Cont1.ToString + " sec."
                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

                If Cont1 >= 20 Then
                    Transmission_Error(Variabili_Costanti.ResourcesLang(407) + " [Err.2]")

                    Exit Sub
                End If
                If Ker_Command("menu", False, "ok").Contains("ok") Then
                    Exit For
                End If
            Next

            LabelStato = Variabili_Costanti.ResourcesLang(1446) + " ...."

            Dim Riga As Integer
            Dim ValByte As Integer


            Dim Indirizzo As Integer
            Dim Cmd As String
            Dim CmdTx As String


            Dim FlgPag As Boolean
            Dim StrLoaded As String
            Dim StrInFile As String
            Dim StrVal As String
            Dim AddrLen As Integer

            For Riga = 0 To pMaxAddr - 1

                If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))
                ValByteTX = Riga

                ' Always true here, since FlgRemote was cleared at the start of this method.
                If Not Variabili_Costanti.FlgRemote Then
                    Variabili_Costanti.ComRS232.DiscardInBuffer()
                    Variabili_Costanti.ComRS232.ReadTimeout = 5000
                End If

                ' The character after "S" selects the address width. AddrLen counts address bytes
                ' plus the one checksum byte: 2+1, 3+1 and 4+1. Any other record type gets -1 and
                ' is skipped.
                Select Case ListFileSys(Riga).Substring(1, 1)
                    Case "1" '24 bit
                        Indirizzo = Convert.ToInt32(ListFileSys(Riga).Substring(4, 4), 16)
                        AddrLen = 3
                    Case "2" '32 bit
                        Indirizzo = Convert.ToInt32(ListFileSys(Riga).Substring(4, 6), 16)
                        AddrLen = 4
                    Case "3" '40 bit
                        ' An eight-digit address with its top bit set converts to a negative
                        ' Int32, so that line is skipped too.
                        Indirizzo = Convert.ToInt32(ListFileSys(Riga).Substring(4, 8), 16)
                        AddrLen = 5
                    Case Else
                        Indirizzo = -1
                        AddrLen = 0
                End Select

                ' Data bytes halved, giving 16-bit words. Example: S1 count "13" = 19, minus 3 =
                ' 16 bytes, so ValByte = 8.
                ValByte = (Convert.ToInt32(ListFileSys(Riga).Substring(2, 2), 16) - AddrLen) \ 2
                If Indirizzo >= 0 Then
                    ' For address 0x1000 and ValByte 8, Cmd is "00f" + "00001000" + "08".
                    Cmd = "00f" + Conversion.Hex(Indirizzo).PadLeft(8, "0"c) + Conversion.Hex(ValByte).PadLeft(2, "0"c)
                    Dim NumCicli As Integer = 0
                    ' Up to five requests are made. The timeout is 3000 ms when a modem is
                    ' connected and 1500 ms otherwise. A reply shorter than 8 characters is also
                    ' retried.
                    Do
                        NumCicli = NumCicli + 1

                        CmdTx = Convert.ToChar(&H2I) + Cmd + SerRem.CalcolaCheck(Cmd) + Convert.ToChar(&H3I)

                        Variabili_Costanti.ComRS232.Write(CmdTx)

                        Variabili_Costanti.Risposta = AttesaRS232Stringa(Convert.ToChar(&H3I), True, If(Variabili_Costanti.FlgModemConnesso, 3000, 1500))

                        If Variabili_Costanti.Risposta = String.Empty OrElse Variabili_Costanti.Risposta = "Read Error" Then

                        ElseIf Variabili_Costanti.Risposta.Length >= 8 Then

                            Exit Do
                        End If
                    Loop While NumCicli < 5

                    If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

                    ' After five bad replies the device is reset and a read error is reported.
                    If Variabili_Costanti.Risposta = String.Empty OrElse Variabili_Costanti.Risposta = "Read Error" OrElse Variabili_Costanti.Risposta.Length < 8 Then

                        LabelStato = Variabili_Costanti.ResourcesLang(112)

                        Ker_Command("RESET", False, Convert.ToChar(&H6I)).Contains(Convert.ToChar(&H6I))

                        Termina()

                        Messaggio = Variabili_Costanti.ResourcesLang(407)
                        Titolo = Variabili_Costanti.ResourcesLang(1446)
                        Variabili_Costanti.FlgOK = False
                        Variabili_Costanti.FlgClose = True

                        Exit Sub

                    End If

                    FlgPag = False

                    StrLoaded = String.Empty
                    StrInFile = String.Empty

                    ' A reply too short for ValByte words leaves both strings empty and FlgPag
                    ' False, so it counts as a mismatch.
                    If Variabili_Costanti.Risposta.Length >= (ValByte * 4 + 4) Then
                        StrLoaded = Variabili_Costanti.Risposta.Substring(1, ValByte * 4)
                        ' Data starts after "Sn", the two count digits and the address digits.
                        ' That offset is AddrLen*2+2, for example 8 for S1, matching 2+2+4.
                        StrInFile = ListFileSys(Riga).Substring(AddrLen * 2 + 2, ValByte * 4)
                        ' Under Option Compare Text this comparison ignores case, so "ab" in the
                        ' reply matches "AB" in the file.
                        If StrLoaded = StrInFile Then FlgPag = True
                    End If


                    If FlgPag = False Then

                        ' The report gives the zero-based line index, the reply length with the
                        ' word count, and both hex strings.
                        StrVal = Variabili_Costanti.ResourcesLang(112) & " : " & Variabili_Costanti.ResourcesLang(63) & " = " & Riga.ToString & vbCrLf & _
                                    "Len = " & Variabili_Costanti.Risposta.Length & " ; " & ValByte & vbCrLf & _
                                    "Read = " & StrLoaded & vbCrLf & _
                                    "File S20 = " & StrInFile

                        Ker_Command("RESET", False, Convert.ToChar(&H6I)).Contains(Convert.ToChar(&H6I))

                        LabelStato = Variabili_Costanti.ResourcesLang(112)

                        Termina()

                        Messaggio = StrVal
                        Titolo = Variabili_Costanti.ResourcesLang(1446)
                        Variabili_Costanti.FlgOK = False
                        Variabili_Costanti.FlgClose = True

                        Exit Sub
                    End If
                    System.Threading.Thread.Sleep(2)
                End If
            Next
            ' Progress is set to the full total once every line has matched.
            ValByteTX = pMaxAddr
            Ker_Command("RESET", False, Convert.ToChar(&H6I)).Contains(Convert.ToChar(&H6I))

            If Variabili_Costanti.FlgAnnulla Then Throw New ApplicationException(Variabili_Costanti.ResourcesLang(316))

            LabelStato = Variabili_Costanti.ResourcesLang(353)

            Termina()

            If Not Variabili_Costanti.FlgLoadAppli Then
                Messaggio = Variabili_Costanti.ResourcesLang(353)
                Titolo = Variabili_Costanti.ResourcesLang(1446)
            Else
                Messaggio = String.Empty
                Titolo = String.Empty
            End If

            Variabili_Costanti.FlgOK = True
            Variabili_Costanti.FlgClose = True

        Catch ex As ApplicationException
            ' Cancellation resets the device before reporting.
            Ker_Command("RESET", False, Convert.ToChar(&H6I)).Contains(Convert.ToChar(&H6I))

            Termina()

            Messaggio = Variabili_Costanti.ResourcesLang(316)
            Titolo = Variabili_Costanti.ResourcesLang(191)
            Variabili_Costanti.FlgOK = False
            Variabili_Costanti.FlgClose = True
        Catch ex As Exception
            ' Other errors close without sending RESET and report ex.Message.
            Termina()
            Messaggio = ex.Message
            Titolo = Variabili_Costanti.ResourcesLang(112)
            Variabili_Costanti.FlgOK = False
            Variabili_Costanti.FlgClose = True
        End Try

    End Sub

End Class
