' Drives a controller over a serial port, a modem link or a TCP socket. It sets the controller's
' clock, dials and hangs up GSM, analog and GPRS modems with AT commands, and frames commands as
' STX, body, checksum and ETX. SettingPort rebuilds the shared ComRS232 before any open, FlgRemote
' picks serial or TCP for OpenSerRemPort, SendString and ChiudiCom, and FlgModemConnesso links the
' modem routines to later port timeouts. Option Compare Text makes = and <> case-insensitive, but
' String.Contains stays case-sensitive, so replies are upper-cased before they are searched.
Option Compare Text

Imports System.IO.Ports
Imports System.Threading
Imports System.Math
Imports System.Threading.Thread

Module SerRem
    '''''''''DECLARAZIONI COMUNICAZIONI SERIALI'''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    Public Sub OpenSerRemPort()
        ' FlgRemote must be set before this call, because ChiudiCom and SendString read it again
        ' later to choose between ComRS232 and the socket stream.
        If Not (FlgRemote) Then
            '*  APERTURA COM
            If Terminale.Opzioni(13) And Terminale.ModePLCTerm Then
                SettingPort(115200)  'for PLC Terms
            Else
                ' Saved speed indexes 0 and 2 to 5 map to fixed rates, while 1 and any unknown
                ' value fall to 19200 in Case Else.
                Select Case My.Settings.BaudRateOnLine
                    Case 0
                        SettingPort(9600)
                    Case 2
                        SettingPort(38400)
                    Case 3
                        SettingPort(115200)
                    Case 4
                        SettingPort(230400)
                    Case 5
                        SettingPort(460800)
                    Case Else
                        SettingPort(19200)
                End Select
            End If

            With ComRS232
                ' Once a modem link is up (FlgModemConnesso), reads get 3000 ms instead of 1000,
                ' to allow for the longer round trip.
                .ReadTimeout = If(FlgModemConnesso, 3000, 1000)
                .Open()
            End With
        Else
            ServerAddress = Terminale.IP_Addr(0) + "." + Terminale.IP_Addr(1) + "." + Terminale.IP_Addr(2) + "." + Terminale.IP_Addr(3)
            PortNumber = CInt(Terminale.IP_Port)
            DatiCOM = ServerAddress + " : " + CStr(PortNumber)
            '*  CONNESSIONE REMOTA
            ConnessioneRemota(False)
        End If
    End Sub

    Public Sub SettingPort(ByVal SetBaud As Integer)
        ' ChiudiCom runs first. In serial mode it disposes ComRS232 and sets it to Nothing, so the
        ' next line always creates a fresh port, and no setting from an earlier session survives.
        Call ChiudiCom()
        If ComRS232 Is Nothing Then ComRS232 = New SerialPort
        If ComRS232.IsOpen Then ComRS232.Close()
        ' PortaComPC is zero-based, so a setting of 0 gives "COM1".
        ComRS232.PortName = "COM" + (My.Settings.PortaComPC + 1).ToString
        ComRS232.BaudRate = SetBaud
        ' Even parity is used only for ARM series terminals while FlgTx is 0. Invia_DataOra and
        ' WaitModemStartReg set FlgTx to 4 first, so their ports always use no parity.
        If Terminale.Microprocessore.ToUpper.Contains("ARM,SERIES_") And FlgTx = 0 Then
            ComRS232.Parity = System.IO.Ports.Parity.Even
        Else
            ComRS232.Parity = System.IO.Ports.Parity.None
        End If
        ComRS232.DataBits = 8
        ComRS232.StopBits = System.IO.Ports.StopBits.One
        ComRS232.DtrEnable = False
        ComRS232.RtsEnable = False
        ' DatiCOM is text for display only, for example "COM1 : 9600 , None , 8 , One".
        DatiCOM = ComRS232.PortName + " : " + ComRS232.BaudRate.ToString + " , " + ComRS232.Parity.ToString + " , " + ComRS232.DataBits.ToString + " , " + ComRS232.StopBits.ToString
    End Sub

    Public Sub Invia_DataOra()
        Dim FlgDebug As Boolean = FlgStartDebug, FlgOk As Boolean
        Dim CmdStr As String
        Dim RispStr As String, ChkStr As String, StrCmd As String
        ' The debugger is stopped before the port is used. It is restarted at the end only if it
        ' was running on entry.
        If FlgDebug Then
            MDIMain.SpegniDebugger(True) : Thread.Sleep(500)
        End If
        ' The port is opened only after the user confirms. If the user declines, the debugger is
        ' still restarted in the ElseIf branch, so it never stays stopped.
        If MessageBox.Show(ResourcesLang(377), ResourcesLang(54), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' FlgTx is set before OpenSerRemPort so that SettingPort picks no parity. SerRem
                ' decides whether this transfer goes over serial or TCP.
                FlgTx = 4 : FlgRemote = My.Settings.SerRem
                OpenSerRemPort()
                frmWait.Show() : frmWait.lblMessaggio.Text = ResourcesLang(54) : frmWait.Refresh()
                frmWait.BringToFront()
                ' These controllers take seven separate register writes, one field each. All other
                ' controllers get the whole date and time in a single "00O" frame.
                If Terminale.Microprocessore.Contains("ARM") OrElse Terminale.CanOpen OrElse Terminale.Micro36109 OrElse Terminale.Versione_D Then
                    Dim I As Integer
                    For I = 0 To 6
                        FlgOk = False : CmdStr = String.Empty
                        frmWait.lblInfo.Text = ResourcesLang(322) + " " + I.ToString + " / 6" : frmWait.Refresh()
                        Select Case I
                            Case 0 'day of month
                                CmdStr = Convert.ToString(Date.Today.Day, 16)
                            Case 1 'day of week
                                CmdStr = "0"
                            Case 2 'month
                                CmdStr = Convert.ToString(Date.Today.Month, 16)
                            Case 3 'year
                                CmdStr = Convert.ToString(Date.Today.Year, 16)
                            Case 4 'hour
                                CmdStr = Convert.ToString(Date.Now.Hour, 16)
                            Case 5 'minutes
                                CmdStr = Convert.ToString(Date.Now.Minute, 16)
                            Case 6 'secondi
                                CmdStr = Convert.ToString(Date.Now.Second, 16)
                        End Select
                        ' Each value is hex, padded to four digits. For example, day 9 becomes "9"
                        ' and then "0009".
                        CmdStr = CmdStr.PadLeft(4, "0")
                        ' The register number is 31 plus the field index, written in hex. I = 0
                        ' gives 31, which is "1F" and pads to "001F", and I = 6 gives "0025". The
                        ' body ends with an EOT character, which CalcolaCheck includes in the sum.
                        StrCmd = "00D" + Hex((31 + I).ToString).PadLeft(4, "0") + CmdStr + Convert.ToChar(&H4)
                        ChkStr = Convert.ToChar(&H2) + StrCmd + CalcolaCheck(StrCmd) + Convert.ToChar(&H3)
                        Risposta = SendString(ChkStr)
                        ' A write counts as done if the reply holds an ACK byte or the text "RTC
                        ' config". The first failure leaves the loop with FlgOk False, so the
                        ' later fields are never sent.
                        If Risposta.Contains(Convert.ToChar(6)) OrElse Risposta.Contains("RTC config") Then
                            Risposta = "Write OK" : FlgOk = True
                        Else
                            Risposta = "Write Error" : FlgOk = False : Exit For
                        End If
                        ' Waits 800 ms between writes but not after the last one.
                        If I < 6 Then Thread.Sleep(800)
                    Next
                    If FlgOk Then
                        MessageBox.Show(ResourcesLang(375), ResourcesLang(54), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(ResourcesLang(376), ResourcesLang(54), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    StrCmd = "00O"
                    ' DayOfWeek counts from Sunday = 0, but this frame counts from Monday = 0.
                    ' Monday to Saturday are shifted down by one, and Sunday becomes 6.
                    If Date.Today.DayOfWeek = DayOfWeek.Sunday Then
                        StrCmd &= 6
                    Else
                        StrCmd &= Date.Today.DayOfWeek - 1
                    End If
                    StrCmd += Date.Today.Day.ToString.PadLeft(2, "0")
                    StrCmd += Date.Today.Month.ToString.PadLeft(2, "0")
                    ' The year is appended in full with no padding, while the other fields are
                    ' padded to two digits.
                    StrCmd &= Date.Today.Year
                    StrCmd += Date.Now.Hour.ToString.PadLeft(2, "0")
                    StrCmd += Date.Now.Minute.ToString.PadLeft(2, "0")
                    StrCmd += Date.Now.Second.ToString.PadLeft(2, "0")
                    ChkStr = Convert.ToChar(&H2) + StrCmd + CalcolaCheck(StrCmd) + Convert.ToChar(&H3)
                    RispStr = SendString(ChkStr)
                    ' Only this exact framed reply counts as success. Anything else, including a
                    ' timeout that returns partial text, shows the error message.
                    If RispStr.Contains(Convert.ToChar(&H2) + Convert.ToChar(&H6) + "06" + Convert.ToChar(&H3)) Then '[STX][ACK]06[ETX]
                        MessageBox.Show(ResourcesLang(375), ResourcesLang(54), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(ResourcesLang(376), ResourcesLang(54), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, ResourcesLang(54), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on success, on error and on early exit, so the port or socket is always
                ' released before the debugger is restarted.
                ChiudiCom()
                If frmWait.Visible Then frmWait.Close()
                If FlgDebug Then MDIMain.AccendiDebugger()
            End Try
        ElseIf FlgDebug Then
            MDIMain.AccendiDebugger()
        End If
    End Sub

    Public Sub ChiudiCom()
        If Not (FlgRemote) Then
            ' Errors from closing or disposing are ignored. A port that is Nothing or already
            ' disposed just falls into the empty Catch, so this can be called more than once in a
            ' row.
            Try
                If ComRS232.IsOpen Then ComRS232.Close()
                ComRS232.Dispose()
            Catch ex As Exception

            End Try
            ComRS232 = Nothing
        Else
            '*  CHIUDI CONNESSIONE COM REMOTA
            If ClientSocket IsNot Nothing Then
                ClientSocket.Close() : ClientSocket = Nothing
            End If
        End If
    End Sub

    Public Function SendString(ByVal sTmp As String) As String
        SendString = String.Empty
        If Not (FlgRemote) Then
            ' The port is reopened here if a previous step closed it, so callers don't have to
            ' check whether it is open.
            If Not (ComRS232.IsOpen) Then ComRS232.Open() '10_06_2017
            With ComRS232
                ' Bytes left over from an earlier exchange are discarded, so they can't be read as
                ' part of this reply.
                .DiscardInBuffer()
                .ReadTimeout = 1000
                .Write(sTmp)
                ' The reply is read up to the ETX character. The serial path passes 5000 as its
                ' limit, and the TCP path below passes 10000.
                SendString = frmTrasmetti.AttesaRS232Stringa(Convert.ToChar(&H3), False, 5000)
            End With
        Else
            ' The frame is sent as ASCII bytes, so every character in it must be in the 0 to 127
            ' range.
            Dim outStream As Byte() = System.Text.Encoding.ASCII.GetBytes(sTmp)
            ServerStream.Write(outStream, 0, outStream.Length)
            ServerStream.Flush()
            SendString = frmTrasmetti.AttesaStringaRemoto(Convert.ToChar(&H3), True, 10000, String.Empty)
        End If
    End Function

    ''' <summary>
    ''' Adds up the character codes, keeps the low byte and returns it as two uppercase hex digits.
    ''' For example, "00O" sums 48 + 48 + 79 = 175, which gives "AF". A string of zero or one
    ''' character returns "00".
    ''' </summary>
    Public Function CalcolaCheck(ByVal LineCheck As String) As String
        Dim chSomma As Integer, i As Integer
        chSomma = 0
        If LineCheck.Length > 1 Then
            For i = 0 To LineCheck.Length - 1
                chSomma += Asc(LineCheck.Substring(i, 1))
            Next
            chSomma = chSomma Mod 256
            CalcolaCheck = Convert.ToString(chSomma, 16)
            CalcolaCheck = CalcolaCheck.PadLeft(2, "0")
            CalcolaCheck = CalcolaCheck.ToUpper
        Else
            CalcolaCheck = "00"
        End If
    End Function

    Public Sub ConnettiModemGSM()
        Try
            frmModem.ShowDialog()
            ' frmModem sets ModemNumber. If it stays empty, the user cancelled and nothing is
            ' opened.
            If ModemNumber <> String.Empty Then
                frmWait.Show()
                frmWait.lblMessaggio.Text = ResourcesLang(500)
                frmWait.lblInfo.Text = String.Empty
                SettingPort(9600)
                ComRS232.Open()
                Thread.Sleep(100) 'Come evitare il troppo veloce e la bufferizzazione della sola coda del messaggio
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 10000
                Risposta = String.Empty
                ' ReadByte waits for each byte, so a silent modem raises a timeout after 10000 ms,
                ' which goes to the general Catch. The loop ends as soon as "OK" appears anywhere
                ' in the text collected so far.
                ComRS232.Write("ATE0&C0&D0&S0&R1&H0&I0" + vbCr)
                Do
                    frmWait.lblInfo.Text = String.Empty
                    Risposta += Convert.ToChar(ComRS232.ReadByte)
                Loop Until Risposta.ToUpper.Contains("OK")
                Thread.Sleep(1000)
                frmWait.lblMessaggio.Text = "ATD" + ModemNumber
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 60000
                ' Risposta is not cleared after the init step, so the BUSY and CONNECT checks run
                ' on text that still includes the earlier "OK".
                ComRS232.Write("ATD" + ModemNumber + vbCr)
                Do
                    frmWait.lblInfo.Text = String.Empty
                    Risposta += Convert.ToChar(ComRS232.ReadByte)
                    If Risposta.ToUpper.Contains("BUSY") Then
                        ' Throwing ApplicationException sends a busy line to the first Catch,
                        ' which shows a message just for that case. Timeouts and port errors go to
                        ' the general Catch instead.
                        Throw New ApplicationException(ResourcesLang(495))
                    End If
                Loop Until Risposta.ToUpper.Contains("CONNECT")
                ' From now on OpenSerRemPort uses a 3000 ms read timeout.
                FlgModemConnesso = True
                frmWait.lblMessaggio.Text = ResourcesLang(487)
                Thread.Sleep(1000)
                frmTrasmetti.Termina()
            End If
        Catch ex As ApplicationException
            frmTrasmetti.Termina()
            MessageBox.Show(ResourcesLang(495), ResourcesLang(56), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Ex As Exception
            frmTrasmetti.Termina()
            MessageBox.Show(Ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If frmWait.Visible Then frmWait.Close()
        End Try
    End Sub

    Public Sub DisconnettiModemGSM()
        Try
            SettingPort(9600)
            ComRS232.Open()
            frmWait.Show()
            frmWait.lblMessaggio.Text = ResourcesLang(499)
            frmWait.lblInfo.Text = String.Empty
            frmWait.Refresh()
            Thread.Sleep(100)
            ComRS232.DiscardInBuffer()
            ComRS232.ReadTimeout = 10000
            Risposta = String.Empty
            ' "+++" switches the modem from data mode back to command mode, and "OK" confirms it.
            ' Only then can ATH0 hang up the line.
            ComRS232.Write("+++")
            Do
                frmWait.lblInfo.Text = String.Empty
                Risposta += Convert.ToChar(ComRS232.ReadByte)
            Loop Until Risposta.ToUpper.Contains("OK")
            Thread.Sleep(1000)
            ComRS232.DiscardInBuffer()
            ComRS232.ReadTimeout = 10000
            Risposta = String.Empty
            ComRS232.Write("ATH0" + vbCr)
            Do
                frmWait.lblInfo.Text = String.Empty
                Risposta += Convert.ToChar(ComRS232.ReadByte)
            Loop Until Risposta.ToUpper.Contains("OK")
            ' The flag is cleared only after both steps get "OK". If either step fails, it stays
            ' True.
            FlgModemConnesso = False
            frmTrasmetti.Termina()
            frmWait.lblMessaggio.Text = ResourcesLang(488)
            frmWait.Refresh()
            Thread.Sleep(1000)
        Catch Ex As Exception
            frmTrasmetti.Termina()
            MessageBox.Show(Ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If frmWait.Visible Then frmWait.Close()
        End Try
    End Sub

    Public Sub ConnettiModemAnalogico()
        Try
            SettingPort(9600)
            ComRS232.Open()
            frmWait.Show()
            frmWait.lblMessaggio.Text = ResourcesLang(500)
            frmWait.lblInfo.Text = String.Empty
            frmWait.Refresh()
            Thread.Sleep(100)
            ComRS232.DiscardInBuffer()
            ComRS232.ReadTimeout = 10000
            Risposta = String.Empty
            ' Both setup strings must each answer "OK" before the number is asked for. A timeout
            ' in either one skips the dialing step entirely.
            ComRS232.Write("ATB0E1F1L2M1Q0V1X4Y1" + vbCr)
            Do
                frmWait.lblInfo.Text = String.Empty
                Risposta += Convert.ToChar(ComRS232.ReadByte)
            Loop Until Risposta.ToUpper.Contains("OK")
            Thread.Sleep(1000)
            ComRS232.DiscardInBuffer()
            ComRS232.ReadTimeout = 10000
            Risposta = String.Empty
            ComRS232.Write("AT&A1&B1&C0&D0&H0&I0&K1&M4&N0&P0&R1&S0&T5&U0&Y1" + vbCr)
            Do
                frmWait.lblInfo.Text = String.Empty
                Risposta += Convert.ToChar(ComRS232.ReadByte)
            Loop Until Risposta.ToUpper.Contains("OK")

            frmModem.ShowDialog()
            If ModemNumber <> String.Empty Then
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 60000
                ' Risposta still holds the text from the second setup string. The loop waits only
                ' for "CONNECT" and has no BUSY check, so it ends on connect or after a 60000 ms
                ' timeout.
                ComRS232.Write("ATD" + ModemNumber + vbCr)
                Do
                    frmWait.lblInfo.Text = String.Empty
                    Risposta += Convert.ToChar(ComRS232.ReadByte)
                Loop Until Risposta.ToUpper.Contains("CONNECT")
                frmWait.lblMessaggio.Text = ResourcesLang(487)
                frmTrasmetti.Termina()
                Thread.Sleep(1000)
                ' The whole online session runs inside this modal debug window. This routine hangs
                ' up only after the window closes, so FlgModemConnesso is never changed here.
                frmDebug.ShowDialog()

                'Disconnessione Modem
                frmWait.lblMessaggio.Text = ResourcesLang(499)
                ' SettingPort closes the current port and builds a new one, so the port has to be
                ' opened again before the escape sequence.
                SettingPort(9600)
                ComRS232.Open()
                Thread.Sleep(1000)
                ComRS232.Write("+++") : Thread.Sleep(1500)        ' escape to command mode (guard time both sides) before ATH
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 10000
                Risposta = String.Empty
                ComRS232.Write("ATH0Z1" + vbCr)
                Do
                    frmWait.lblInfo.Text = String.Empty
                    Risposta += Convert.ToChar(ComRS232.ReadByte)
                Loop Until Risposta.ToUpper.Contains("OK")
            End If
            ' Also reached when the dial dialog is cancelled. In that case the modem was set up
            ' but never dialed.
            frmWait.lblMessaggio.Text = ResourcesLang(488)
            frmTrasmetti.Termina()
            Thread.Sleep(1000)
        Catch Ex As Exception
            frmTrasmetti.Termina()
            MessageBox.Show(Ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If frmWait.Visible Then frmWait.Close()
        End Try
    End Sub

    Public Sub ConnettiModemGPRS()
        Try
            frmModem.ShowDialog()
            If ModemNumber <> String.Empty Then
                frmWait.Show()
                frmWait.lblMessaggio.Text = ResourcesLang(492)
                frmWait.lblInfo.Text = String.Empty
                '***APERTURA PORTA COM *******************************************************************************
                Dim DefBaudRate As Integer() = {9600, 19200, 38400, 115200}
                ' The saved speed indexes this four-entry table directly. A value of 4 or more
                ' raises IndexOutOfRangeException, which goes to the Catch and shows the
                ' connection-failed message.
                SettingPort(DefBaudRate(My.Settings.BaudRateOnLine))
                ComRS232.Open()
                Thread.Sleep(100)
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 1000
                ComRS232.Write("ATE1" + vbCr)
                ' If AttesaRispostaModem returns False, it has already called Termina. Exit Sub
                ' still runs the Finally block, so the wait form closes.
                If Not (AttesaRispostaModem("OK", 10, False)) Then Exit Sub

                '****** COMPOSIZIONE DEL NUMERO *******************************************************
                Thread.Sleep(500)
                frmWait.lblMessaggio.Text = ResourcesLang(493) + " : " + ModemNumber
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 1000
                ComRS232.Write("ATD" + ModemNumber + vbCr)
                ' Each attempt is one 1000 ms read, so 60 attempts allow about a minute for the
                ' carrier.
                If Not (AttesaRispostaModem("CONNECT", 60, False)) Then
                    Exit Sub
                Else
                    FlgModemConnesso = True
                    frmWait.lblMessaggio.Text = ResourcesLang(487)
                    Thread.Sleep(500)
                    If ComRS232 IsNot Nothing Then frmTrasmetti.Termina()
                    Exit Sub
                End If
            End If
        Catch Ex As Exception
            If ComRS232 IsNot Nothing Then frmTrasmetti.Termina()
            MessageBox.Show(ResourcesLang(495), ResourcesLang(56), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If frmWait.Visible Then frmWait.Close()
        End Try
    End Sub

    Public Sub DisconnettiModemGPRS()
        Try
            ' The debugger is stopped first so that it is not using the port while the modem is
            ' being escaped and hung up.
            MDIMain.SpegniDebugger(False)
            frmWait.Show()
            frmWait.lblMessaggio.Text = ResourcesLang(491)
            frmWait.lblInfo.Text = String.Empty
            '***APERTURA PORTA COM *******************************************************************************
            Dim DefBaudRate As Integer() = {9600, 19200, 38400, 115200}
            SettingPort(DefBaudRate(My.Settings.BaudRateOnLine))
            ComRS232.Open()
            Thread.Sleep(1000)                          ' guard time before the +++ escape
            ComRS232.DiscardInBuffer()
            ComRS232.ReadTimeout = 1000
            ComRS232.Write("+++")
            If Not (AttesaRispostaModem("OK", 10, True)) Then Exit Sub
            Thread.Sleep(500)
            frmWait.lblMessaggio.Text = ResourcesLang(491)
            ComRS232.DiscardInBuffer()
            ComRS232.ReadTimeout = 1000
            ComRS232.Write("ATH" + vbCr)
            If Not (AttesaRispostaModem("OK", 10, True)) Then
                Exit Sub
            Else
                frmWait.lblMessaggio.Text = ResourcesLang(488)
                FlgModemConnesso = False
                Thread.Sleep(500)
                If ComRS232 IsNot Nothing Then frmTrasmetti.Termina()
                Exit Sub
            End If
        Catch Ex As Exception
            If ComRS232 IsNot Nothing Then frmTrasmetti.Termina()
            ' If the hang-up fails, the user decides whether to treat the modem as disconnected
            ' anyway. Only Yes clears FlgModemConnesso.
            If MessageBox.Show(ResourcesLang(1123) & vbCrLf & ResourcesLang(1124), ResourcesLang(56), MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                FlgModemConnesso = False
            End If
        Finally
            If frmWait.Visible Then frmWait.Close()
        End Try
    End Sub

    Public Function AttesaRispostaModem(ByVal WaitRisp As String, ByVal Tentativi As Integer, ByVal FlgConDis As Boolean) As Boolean
        ' This local Risposta hides the module variable of the same name, so replies read here
        ' never change the shared Risposta.
        Dim I As Integer, Risposta As String
        frmWait.Refresh()
        For I = 1 To Tentativi + 1
            Try
                Risposta = String.Empty
                Risposta = frmTrasmetti.AttesaRS232Stringa(WaitRisp, False, ComRS232.ReadTimeout)
                If Risposta.ToUpper.Contains(WaitRisp) Then
                    frmWait.lblMessaggio.Text = WaitRisp
                    frmWait.Refresh()
                    Exit For
                End If
                ' The attempt number is shown as seconds because the callers set a 1000 ms read
                ' timeout for each attempt.
                frmWait.lblInfo.Text = ResourcesLang(If(FlgConDis, 499, 500)) + " " + I.ToString + " sec." : frmWait.Refresh()
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                If I >= Tentativi Then Throw New ApplicationException(ResourcesLang(495))
            Catch Ex As ApplicationException
                frmTrasmetti.Termina()
                Return False
            End Try
        Next
        Return True
    End Function

    Public Function WaitModemStartReg() As Boolean
        FlgTx = 4
        frmWait.Show()
        frmWait.lblInfo.Text = ResourcesLang(500) : frmWait.Refresh() : frmWait.BringToFront()
        Dim FlgOpen As Boolean = True
        Risposta = String.Empty
        ' Tries for about 20 seconds. After every wait that does not end in OK, ERROR or NO
        ' CARRIER, including a wait that throws, FlgOpen forces the port to be rebuilt before the
        ' next pass.
        For I As Integer = 1 To 20
            If FlgOpen Then
                '**** APERTURA PORTA COM *****************************************************************
                SettingPort(115200) : frmWait.lblMessaggio.Text = DatiCOM
                ComRS232.NewLine = vbCrLf
                ' The port uses RTS/CTS hardware handshaking and CRLF line endings, which a plain
                ' SettingPort call does not set, so they are applied after every rebuild.
                ComRS232.Handshake = Handshake.RequestToSend
                ComRS232.Open()
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 10000
                FlgOpen = False
            End If
            Try
                Risposta = String.Empty
                ' The command is sent only on every third pass, six times in all. The passes in
                ' between just keep listening.
                If I = 1 Or I = 4 Or I = 7 Or I = 10 Or I = 13 Or I = 16 Then ComRS232.Write("AT#LSCRIPT" + vbCr)
                Risposta += frmTrasmetti.AttesaRS232Stringa("OK", True, 1000)
                ' Returns True with the port still open, so the caller goes on using ComRS232
                ' without reopening it.
                If Risposta.Contains("OK") Then Return True
                If Risposta.Contains("ERROR") Then Return False
                If Risposta.Contains("NO CARRIER") Then Return False
                frmWait.lblInfo.Text = ResourcesLang(307) + " " + I.ToString + " sec." : frmWait.Refresh()
                frmTrasmetti.Termina()
                FlgOpen = True
            Catch ex As Exception
                frmTrasmetti.Termina()
                FlgOpen = True
            End Try
        Next
        Return False
    End Function

    ''' <summary>
    ''' Unlike the three-argument overload, Risposta is not cleared between passes, so a reply split
    ''' over several 2000 ms reads still matches. The search is also case-sensitive here. The
    ''' command is resent on the same every-third-pass schedule, but never after pass 16. A MaxId of
    ''' zero returns False without sending anything, and any exception returns False at once.
    ''' </summary>
    Public Function AttesaRispostaModem(ByVal CmdToSend As String, ByVal RispToWait As String, ByVal MessageToWait As String, ByVal MaxId As Integer) As Boolean
        Risposta = String.Empty
        For I As Integer = 1 To MaxId
            Try
                If CmdToSend <> String.Empty AndAlso (I = 1 Or I = 4 Or I = 7 Or I = 10 Or I = 13 Or I = 16) Then ComRS232.Write(CmdToSend)
                Risposta += frmTrasmetti.AttesaRS232Stringa(RispToWait, True, 2000)
                If Risposta.Contains(RispToWait) Then Return True
                If Risposta.Contains("ERROR") Then Return False
                If Risposta.Contains("NO CARRIER") Then Return False
                frmWait.lblInfo.Text = MessageToWait + " " + I.ToString + " sec." : frmWait.Refresh()
            Catch Ex As Exception
                Return False
            End Try
        Next
        Return False
    End Function

    Public Sub CloseAndMessage(ByVal MsgModem As String, ByVal TitoloModem As String, ByVal MsgBoxIcon As MessageBoxIcon)
        ' The text is shown on the wait form before Termina and the blocking message box, so it
        ' stays visible while the box is open.
        frmWait.lblInfo.Text = MsgModem
        frmWait.Refresh() : frmWait.BringToFront()
        frmTrasmetti.Termina()
        MessageBox.Show(MsgModem, TitoloModem, MessageBoxButtons.OK, MsgBoxIcon)
    End Sub

    '''''''''''''''''DECLARAZIONI CONNESSIONE REMOTA ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub ConnessioneRemota(ByVal FlgShowWait As Boolean)
        ' A new TcpClient replaces ClientSocket on every call. ChiudiCom closes only the one held
        ' at that time.
        ClientSocket = New Net.Sockets.TcpClient
        ServerAddress = Terminale.IP_Addr(0) + "." + Terminale.IP_Addr(1) + "." + Terminale.IP_Addr(2) + "." + Terminale.IP_Addr(3)
        PortNumber = CInt(Terminale.IP_Port)
        If FlgShowWait Then
            frmWait.Show()
            frmWait.lblMessaggio.Text = ResourcesLang(500) + "  " + ServerAddress + " : " + CStr(PortNumber)
            frmWait.Refresh() : frmWait.BringToFront()
        End If
        ' Connect blocks until it connects or fails. A failure throws to the caller before
        ' ServerStream is set, so SendString cannot write to a stream from a failed connection.
        ClientSocket.Connect(ServerAddress, PortNumber)
        ServerStream = ClientSocket.GetStream()
        ' The wait form is closed even when FlgShowWait is False, so a wait form opened earlier by
        ' a caller is closed here too.
        frmWait.Close()
    End Sub

End Module
