' Transfers data to a terminal over a serial port or a network stream: it parses S1/S2 S-record
' text into a byte list indexed by address, sends framed commands, waits for replies and closes
' the link on errors. The methods share state through variables that the transfer code writes and
' that TimerTesti_Tick reads to refresh the form: addresses, byte counters, status text,
' Messaggio/Titolo and the FlgClose and FlgAnnulla flags. CreaListaFromFile must run before the
' page loop in LoadFileS20, because it sets pMinAddr and pMaxAddr. Failures do not throw to
' callers; they set FlgClose, and the next timer tick closes the form and shows the message.
' Option Compare Text makes string comparisons case-insensitive, so "s1" matches "S1".
Option Compare Text
Imports LogicPaint.Variabili_Costanti
Partial Public Class frmTrasmetti
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Padding appended past the rounded highest address. For example, pMaxAddr 4736 becomes 4864,
    ''' so the list holds 4864 bytes.
    ''' </summary>
    Private Const LOAD_LEN As Integer = 128

    '========================================================================================
    'LOAD FILE .S20 Se c'è, ne trova il limite minimo e massimo più o meno la frazione che
    'avrà dimensione di una pagina Flash e lo carica in un array con indizio pari al valore
    'dell'indirizzo partendo da zero. ElencoByte(Address)=Valore
    '========================================================================================
    Private Function LoadFileS20(NomeFileTx As String) As Boolean

        ' Counters are reset before any early return, so the progress the timer shows never keeps
        ' values from a previous file.
        ValByteTX = 0
        ValByteTotali = 0
        Dim i As Integer
        'CONTROLLA CHE IL FILE ESISTA
        If FileEsiste(NomeFileTx) = False Then
            Return False
        End If

        ElencoByte = New List(Of Byte)
        ElencoByte.Clear()
        'CREA UN ARRAY DI BYTE DAL FILE DA TX
        ElencoByte = CreaListaFromFile(NomeFileTx)
        ' CreaListaFromFile reports failure by setting FlgClose rather than by throwing, so the
        ' flag is the only sign that the list is unusable.
        If FlgClose Then Return False

        ValByteTX = 0
        ' Span of the page-aligned range. For example, min 4608 and max 4864 give 256 bytes in
        ' total.
        ValByteTotali = CInt(pMaxAddr - pMinAddr)
        'CARICAMENTO ARRAY FILE PRONTO PER TX BYTE BY BYTE
        For i = pMinAddr To pMaxAddr - DimPack Step DimPack
            ' Cancellation returns True, like success, so callers must test FlgAnnulla to tell the
            ' two apart.
            If FlgAnnulla = True Then Return True

            If Load_Line(i, DimPack, False) = False Then Return False
            ' Progress is the offset of the page just loaded, so it trails by one page until the
            ' assignment after the loop sets it to the total.
            ValByteTX = CInt(i - pMinAddr)

        Next
        ValByteTX = ValByteTotali
        Return True

    End Function


    '==============================================================================
    'SUBROUTINE X TERMINARE LA Rx/Tx SE IN ERRORE LANCIA SUBROUTINE MESSAGGIO PER  
    'COMUNICARE L'ERRORE ALL'UTENTE
    '==============================================================================
    Sub Transmission_Error(Message_Error As String)

        ' An empty message closes silently, because the timer shows a box only when Messaggio is
        ' not empty.
        If Message_Error <> String.Empty Then
            LabelStato = Message_Error
        End If

        ' Sends a framed RESET and ignores the reply. If FlgRemote is set, it goes to the network
        ' stream instead of the serial port.
        Ker_Command("RESET", False, Convert.ToChar(ACK))
        System.Threading.Thread.Sleep(500)
        Termina()
        If Message_Error <> String.Empty Then
            Messaggio = LabelStato
            Titolo = ResourcesLang(406)
        Else
            Messaggio = String.Empty
            Titolo = String.Empty
        End If
        ' With FlgOK False the timer shows the message with the Stop icon. FlgClose makes the next
        ' tick close the form.
        FlgOK = False
        FlgClose = True

    End Sub

    '=============================================================================
    'ATTENDE LA RISPOSTA DAL TERMINALE. SE NESSUNA RESTITUISCE ERRORE.
    '=============================================================================
    Private Function AttesaRisposta(Attesa As Integer, Risposta As Integer, Comando As String, FlgRitrasmetti As Boolean, NumMessagge As Integer) As Boolean

        Dim Str As String
        Dim i As Integer

        ' Attesa is a number of attempts, each waiting up to TimeOutTx ms. The label shows the
        ' attempt number as seconds.
        For i = 1 To Attesa
            Try
                Str = AttesaRS232Integer(Risposta, True, TimeOutTx)
                ' On a match AttesaRS232Integer returns only the matching character, so checking
                ' the first character is enough. On timeout it returns whatever arrived, or an
                ' exception message.
                If Str.Length > 0 AndAlso Asc(Str.Substring(0, 1)) = Risposta Then
                    Return True
                Else
                    LabelStato = ResourcesLang(NumMessagge) & " " & i.ToString & " sec."
                    ' Resending starts from the second failed attempt. Stale input is discarded
                    ' first, so an old reply cannot be taken for the new one.
                    If i > 1 And FlgRitrasmetti = True Then
                        ComRS232.DiscardInBuffer()
                        ComRS232.Write(Comando)
                    End If
                End If

            Catch ex As Exception
                ' Any exception, such as a failed write, ends the wait with False at once, without
                ' further attempts.
                Return False
            End Try
            ' As in LoadFileS20, cancellation is reported as True.
            If FlgAnnulla Then Return True

        Next
        Return False

    End Function

    '=============================================================================
    'ATTENDE UNA DETERMINATA STRINGA DAL TERMINALE PER IL TIMEOUT PASSATO.
    'SE OK RESTITUISCE LA STRINGA RICEVUTA, ALTRIMENTI RESTITUISCE LA STRINGA DI
    'ERRORE DOPO IL TIMEOUT.
    '=============================================================================
    Public Function AttesaRS232Stringa(CheckRisp As String, FlgMessage As Boolean, TimeOutAttesa As Integer) As String
        Dim DataInizioAttesa As Long
        Dim str As String = String.Empty
        ' Ticks are 100 ns, so TimeOutAttesa * 10000 converts milliseconds to ticks. For example,
        ' 3000 ms gives 30,000,000 ticks.
        DataInizioAttesa = Now.Ticks

        Try
            ComRS232.Encoding = System.Text.Encoding.Default
            Do
                ' Polls continuously and accumulates everything received. The result may hold
                ' extra text around CheckRisp.
                If ComRS232.BytesToRead > 0 Then str &= ComRS232.ReadExisting()
                ' Throwing routes cancellation into the catch, which replaces the received text
                ' with the cancel message when FlgMessage is True.
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            Loop Until (((Now.Ticks - DataInizioAttesa) >= (TimeOutAttesa * 10000)) OrElse (str.Contains(CheckRisp)))

        Catch ex As Exception
            If FlgMessage Then str = ex.Message
        End Try

        ' Records the elapsed milliseconds, whether the wait succeeded, timed out or was
        ' cancelled.
        TimeOutRX = CLng((Now.Ticks - DataInizioAttesa)) \ 10000
        Return str

    End Function

    '=============================================================================
    'ATTENDE UNA DETERMINATA STRINGA DALLA RETE PER IL TIMEOUT PASSATO.
    'SE OK RESTITUISCE LA STRINGA RICEVUTA, ALTRIMENTI RESTITUISCE LA STRINGA DI
    'ERRORE DOPO IL TIMEOUT.
    '=============================================================================
    Public Function AttesaStringaRemoto(CheckRisp As String, FlgMessage As Boolean, TimeOutAttesa As Integer, Messagge As String) As String
        Dim DataInizioAttesa As Long
        Dim str As String = String.Empty
        DataInizioAttesa = Now.Ticks
        Dim ContataBytes As Integer
        ' Limits each ReadByte call to 10 s, separately from the overall TimeOutAttesa.
        ServerStream.ReadTimeout = 10000
        Try
            Do
                If Messagge <> String.Empty Then
                    ' Integer division by 10,000,000 gives whole seconds. During the first second
                    ' the plain message is shown; after that "... n sec." is appended, unless the
                    ' message already contains "...".
                    If ((Now.Ticks - DataInizioAttesa) \ 10000000L) = 0 Then
                        LabelStato = Messagge
                    Else
                        LabelStato = Messagge & If(Not Messagge.Contains("..."), "... " & ((Now.Ticks - DataInizioAttesa) \ 10000000L).ToString & " sec.", String.Empty)
                    End If
                End If
                ' Drains every byte available now. Each byte becomes the char with the same code,
                ' so the bytes map one to one onto the string.
                Do While ServerStream.DataAvailable
                    ContataBytes = ServerStream.ReadByte
                    str &= Convert.ToChar(ContataBytes)
                Loop
            Loop Until (((Now.Ticks - DataInizioAttesa) >= (TimeOutAttesa * 10000)) OrElse (str.Contains(CheckRisp)))

        Catch ex As Exception
            If FlgMessage Then str = ex.Message
        End Try

        Return str

    End Function

    '=============================================================================
    'ATTENDE UN DETERMINATO CARATTERE DAL TERMINALE PER IL TIMEOUT PASSATO.
    'SE OK RESTITUISCE IL CARATTERE RICEVUTO, ALTRIMENTI RESTITUISCE LA STRINGA DI
    'ERRORE DOPO IL TIMEOUT.
    '=============================================================================
    Public Function AttesaRS232Integer(CheckRisp As Integer, FlgMessage As Boolean, TimeOutAttesa As Integer) As String
        Dim DataInizioAttesa As Long
        Dim str As String = String.Empty
        DataInizioAttesa = Now.Ticks
        Dim i As Integer

        Try
            ComRS232.Encoding = System.Text.Encoding.Default
            Do
                If ComRS232.BytesToRead > 0 Then str &= ComRS232.ReadExisting()
                ' Rescans the whole buffer on each poll. When CheckRisp is found, the string is
                ' cut down to that single character and everything else is dropped. For example,
                ' "ab" followed by char 6, with CheckRisp 6, returns just char 6.
                For i = 0 To str.Length - 1
                    If Asc(str.Substring(i, 1)) = CheckRisp Then
                        str = str.Substring(i, 1)
                        Exit Do
                    End If
                Next
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            Loop Until (((Now.Ticks - DataInizioAttesa) >= (TimeOutAttesa * 10000)) OrElse ((str.Length > 0) AndAlso (Asc(str.Substring(0, 1)) = CheckRisp)))

        Catch ex As Exception
            If FlgMessage Then str = ex.Message
        End Try

        Return str

    End Function


    '========================================================================================
    'Crea Arrary Byte da Boot nel file INIT e imposta max e min valore delle pagine.
    'Ritorna una Lista di Byte (Elenco)
    '========================================================================================
    Private Function CreaListaBootIni() As List(Of Byte)

        Dim ListaTmp As New List(Of Byte)
        Dim i As Integer
        Dim ValByte As Byte
        Dim j As Integer
        Try
            ' Starting the minimum at Integer.MaxValue lets the first record's address set it.
            pMinAddr = Integer.MaxValue
            pMaxAddr = 0
            ListaTmp.Clear()

            If BootArray.Count > 0 Then
                For i = 0 To BootArray.Count - 1

                    ' S1 records carry a 4-hex-digit address and S2 records a 6-digit one.
                    ' Substring(4, DimAddr) skips the type and the 2-digit byte count.
                    If BootArray(i).Substring(0, 2) = "S1" Then DimAddr = 4
                    If BootArray(i).Substring(0, 2) = "S2" Then DimAddr = 6

                    If BootArray(i).Substring(0, 2) = "S1" Or BootArray(i).Substring(0, 2) = "S2" Then
                        AddrTmp = Convert.ToInt32(BootArray(i).Substring(4, DimAddr), 16)
                        If AddrTmp < pMinAddr Then pMinAddr = AddrTmp
                        If AddrTmp > pMaxAddr Then pMaxAddr = AddrTmp
                        ' Stops at Length-4 so the last two hex digits, the checksum, are
                        ' excluded. For "S1051000AABBCC", j takes 8 and 10, reading AA and BB.
                        ' Bytes are appended in order, not placed by address.
                        For j = 4 + DimAddr To BootArray(i).Length - 4 Step 2
                            ValByte = Convert.ToByte(BootArray(i).Substring(j, 2), 16)
                            ListaTmp.Add(ValByte)
                        Next
                    End If

                Next
            End If

        Catch ex As Exception
            ' Partial data is still returned; callers learn of the failure only through FlgClose.
            Termina()
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False
            FlgClose = True
        End Try

        Return ListaTmp

    End Function

    '========================================================================================
    'Crea Arrary Byte da File e imposta max e min valore delle pagine.
    'Ritorna una Lista di Byte (Elenco)
    '========================================================================================
    Private Function CreaListaFromFile(NomeFileTx As String) As List(Of Byte)

        Dim FIN As IO.StreamReader = Nothing
        Dim ListaTmp As New List(Of Byte)
        Dim i As Integer
        Dim j As Integer
        Try
            ' Makes two passes over the file: the first finds the page-aligned address range, the
            ' second places each byte at its absolute address.
            pMinAddr = Integer.MaxValue
            pMaxAddr = 0
            ListaTmp.Clear()
            FIN = New IO.StreamReader(NomeFileTx, System.Text.Encoding.UTF8)
            'CALCOLA IL MINIMO E IL MASSIMO VALORE DELLE PAGINE
            Do While Not FIN.EndOfStream
                FileLine = FIN.ReadLine

                ' A line shorter than two characters makes Substring throw, which ends the load in
                ' the catch block.
                If FileLine.Substring(0, 2) = "S1" Then DimAddr = 4
                If FileLine.Substring(0, 2) = "S2" Then DimAddr = 6

                If FileLine.Substring(0, 2) = "S1" Or FileLine.Substring(0, 2) = "S2" Then
                    AddrTmp = Convert.ToInt32(FileLine.Substring(4, DimAddr), 16)
                    If AddrTmp < pMinAddr Then pMinAddr = AddrTmp
                    If AddrTmp > pMaxAddr Then pMaxAddr = AddrTmp
                    ' Rounds the minimum down and the maximum up to DimPack. With DimPack 128,
                    ' address 4660 gives a minimum of 4608 and a maximum of 4736. The maximum
                    ' comes from a record's start address, not its end.
                    If pMinAddr Mod DimPack > 0 Then pMinAddr = pMinAddr - pMinAddr Mod DimPack
                    If pMaxAddr Mod DimPack > 0 Then pMaxAddr += DimPack - pMaxAddr Mod DimPack
                End If
            Loop
            'RIEMPI L'ARRAY CON 0xFF
            pMaxAddr += LOAD_LEN
            ' The list is indexed from address zero, so its length is pMaxAddr, not the span.
            ' Addresses with no data keep the 0xFF fill.
            For i = 0 To pMaxAddr - 1
                ListaTmp.Add(&HFF)
            Next
            FIN.Close()

            'CARICA NELL'ARRAY I VALORI DEI BYTE
            FIN = New IO.StreamReader(NomeFileTx, System.Text.Encoding.UTF8)
            Do While Not FIN.EndOfStream
                FileLine = FIN.ReadLine

                If FileLine.Substring(0, 2) = "S1" Then DimAddr = 4
                If FileLine.Substring(0, 2) = "S2" Then DimAddr = 6

                If FileLine.Substring(0, 2) = "S1" Or FileLine.Substring(0, 2) = "S2" Then
                    AddrTmp = Convert.ToInt32(FileLine.Substring(4, DimAddr), 16)
                    For j = 4 + DimAddr To FileLine.Length - 4 Step 2
                        ' The index is the absolute address, so each list element
                        ' ElencoByte(Address) holds the byte at that address.
                        ListaTmp(AddrTmp) = Convert.ToByte(FileLine.Substring(j, 2), 16)
                        AddrTmp += 1
                    Next
                End If
            Loop
            If Not FIN Is Nothing Then FIN.Close()

        Catch ex As Exception
            ' The link is closed before the message is set, and FlgClose tells the caller and the
            ' timer that the load failed.
            Termina()
            If Not FIN Is Nothing Then FIN.Close()
            Messaggio = ex.Message
            Titolo = ResourcesLang(112)
            FlgOK = False
            FlgClose = True
        End Try

        Return ListaTmp

    End Function

    Public Sub Termina()

        ' Serial mode changes the RTS and DTR lines with pauses before closing. Remote mode only
        ' closes the socket.
        If FlgRemote = False Then
            Try
                ' Errors while changing lines or closing are ignored, so ComRS232 is always
                ' cleared.
                If Not ComRS232 Is Nothing Then
                    ComRS232.Handshake = IO.Ports.Handshake.None
                    ComRS232.RtsEnable = True
                    System.Threading.Thread.Sleep(300)
                    ComRS232.DtrEnable = False
                    System.Threading.Thread.Sleep(200)
                    ComRS232.RtsEnable = False
                    ComRS232.Close()
                    ComRS232.Dispose()
                End If
            Catch ex As Exception

            End Try
            ComRS232 = Nothing
        Else
            If Not ClientSocket Is Nothing Then
                ClientSocket.Close()
                ClientSocket = Nothing
            End If
        End If

    End Sub


    Public Function Ker_Command(StrCommand As String, FlgOnlyCommand As Boolean, CheckRisp As String) As String

        Dim ch As String = String.Empty
        Dim Comando As String
        Dim BytecommandRemote As Byte()

        Try
            ' Without FlgOnlyCommand the frame is STX + "00" + command + checksum of "00"+command
            ' + ETX. SendMenu builds that frame itself and passes it through as is.
            If FlgOnlyCommand Then
                Comando = StrCommand
            Else
                Comando = Convert.ToChar(STX) & "00" & StrCommand & CalcolaCheck("00" & StrCommand) & Convert.ToChar(ETX)
            End If
            ' Remote mode sends ASCII bytes, so non-ASCII characters become "?", and returns an
            ' empty string without waiting for a reply.
            If FlgRemote Then
                BytecommandRemote = System.Text.Encoding.ASCII.GetBytes(Comando)
                ServerStream.Write(BytecommandRemote, 0, BytecommandRemote.Length)
                ServerStream.Flush()
            Else
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 3000
                ComRS232.Write(Comando)
                ' Returns the received text, or an error message; callers test it with Contains.
                ch = AttesaRS232Stringa(CheckRisp, True, 3000)
            End If

        Catch ex As Exception
            ch = ex.Message
        End Try

        Return ch

    End Function

    Public Function SendMenu() As Boolean

        Dim CommandMenu As String
        Dim ch As String
        Dim i As Integer
        Dim Comando As String = "00"
        Dim FlgMenuOk As Boolean = False

        ' Setting 1 and any unlisted value select 19200 baud.
        Select Case My.Settings.BaudRateOnLine
            Case 0 : SettingPort(9600)
            Case 2 : SettingPort(38400)
            Case 3 : SettingPort(115200)
            Case Else : SettingPort(19200)
        End Select
        ComRS232.Open()

        ' Up to three attempts: an uppercase MENU expecting ACK, then, at 19200 baud, a lowercase
        ' menu expecting "ok".
        For i = 1 To 3
            CommandMenu = Convert.ToChar(STX) & Comando & "MENU" & CalcolaCheck(Comando & "MENU") & Convert.ToChar(ETX)
            ch = Ker_Command(CommandMenu, True, Convert.ToChar(ACK))
            If ch.ToUpper.Contains(Convert.ToChar(ACK)) Then
                System.Threading.Thread.Sleep(500)
                ' After the ACK the port is forced to 19200, whatever rate was first selected,
                ' before the second command.
                ComRS232.BaudRate = 19200
                DatiCOM = ComRS232.PortName & " : " & ComRS232.BaudRate.ToString & " , " & ComRS232.Parity.ToString & " , " & ComRS232.DataBits.ToString & " , " & ComRS232.StopBits.ToString
                CommandMenu = Convert.ToChar(STX) & "00" & "menu" & CalcolaCheck("00menu") & Convert.ToChar(ETX)
                ch = Ker_Command(CommandMenu, True, "ok")
                If ch.ToUpper.Contains("OK") Then
                    FlgMenuOk = True
                    Exit For
                End If
            End If
        Next

        ' The port is closed whether or not the handshake succeeded.
        ComRS232.Close()
        ' This returns True only if "ok" arrived within the three attempts.
        Return FlgMenuOk

    End Function

    Private Sub AggiornaTestiTrasmissione()

        Me.Text = ResourcesLang(150)
        ' Clearing Messaggio and Titolo stops the timer from showing a message left from an
        ' earlier transfer.
        Messaggio = String.Empty
        Titolo = String.Empty
        ValByteTotali = 0
        ValByteTX = 0
        ' From here the timer keeps copying the shared state into the controls.
        TimerTesti.Enabled = True

        lblFile.Text = ResourcesLang(299)
        lblByteTotali.Text = ResourcesLang(300)
        lblByteTx.Text = ResourcesLang(301)
        lblTerminale.Text = ResourcesLang(197)
        lblNomeTerm.Text = Terminale.Nome
        lblStato.Text = ResourcesLang(302)
        lblPercentuale.Text = "0 %"
        btnAnnulla.Text = ResourcesLang(10)
        tssLabelFlag.Image = ImageListFlags.Images(My.Settings.LinguaPC)
        pBar.Value = 0

        Me.Refresh()

    End Sub

    Private Sub TimerTesti_Tick(sender As System.Object, e As System.EventArgs) Handles TimerTesti.Tick

        Try
            tssLabelStato.Text = LabelStato
            tssLabelCOM.Text = DatiCOM
            lblValByteTotali.Text = ValByteTotali.ToString
            lblValByteTotali.Refresh()
            ' Maximum is set before Value. If ValByteTX ever exceeded ValByteTotali, the
            ' assignment would throw and the catch would close the form.
            pBar.Maximum = ValByteTotali
            pBar.Value = ValByteTX
            lblValByteTx.Text = ValByteTX.ToString
            lblValByteTx.Refresh()
            ' Integer percentage: 128 of 256 shows 50 %. A zero total shows 0 instead of dividing
            ' by zero.
            lblPercentuale.Text = If(ValByteTotali = 0, "0", (100 * ValByteTX \ ValByteTotali).ToString) & " %"
            pBar.Refresh()
            pBar.PerformStep()
            StatusStrip.Refresh()
            ' FlgTx selects which file name to show. Values not listed leave the label as it is.
            Select Case FlgTx
                Case 0 : lblNomeFile.Text = NomeFileBoot
                Case 1 : lblNomeFile.Text = NomeFileSys
                Case 2, 5 : lblNomeFile.Text = NomeFileApply
                Case 3 : lblNomeFile.Text = NomeFilePages
                Case 6 : lblNomeFile.Text = NomeFilePagesHTML
            End Select
            If FlgClose Then
                Me.Close()
                TimerTesti.Enabled = False
                If Messaggio <> String.Empty Then
                    ' For FlgTx 7 the status bar shows LabelStato instead of Messaggio.
                    If FlgTx = 7 Then
                        tssLabelStato.Text = LabelStato
                    Else
                        tssLabelStato.Text = Messaggio
                    End If
                    ' ResourcesLang(316) is the cancel text thrown by the wait functions.
                    ' Cancelling moves FaseTxAppliHTML from 1 to 3, while other messages move it
                    ' from 1 to 2 and open frmMessage instead of a message box.
                    If Messaggio = ResourcesLang(316) Then
                        If FaseTxAppliHTML = 1 Then FaseTxAppliHTML = 3
                        MessageBox.Show(Messaggio, Titolo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        If FaseTxAppliHTML = 1 Then
                            FaseTxAppliHTML = 2
                            Msg_Titolo = ResourcesLang(353)
                            Msg_Messaggio = ResourcesLang(1453)
                            Msg_Stile = 3
                            frmMessage.ShowDialog()
                        Else
                            ' The icon follows FlgOK: Information on success, Stop on failure.
                            MessageBox.Show(Messaggio, Titolo, MessageBoxButtons.OK, If(FlgOK = True, MessageBoxIcon.Information, MessageBoxIcon.Stop))
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any error while refreshing is shown, and the form then closes and stops the timer.
            If MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error) = System.Windows.Forms.DialogResult.OK Then
                Me.Close()
                TimerTesti.Enabled = False
            End If
        End Try

    End Sub


End Class
