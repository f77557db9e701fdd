' Sends a line-based transfer file to a remote terminal over TCP, and separately drives a
' serial-flash load of a system file. Every command is built into the shared sTmp as STX, the
' payload, CalcolaCheck of the payload, then ETX. WriteRemoteCommand sends it and leaves the reply
' in the shared Risposta, which callers test for ACK (char 6) or "ok". TxFileDaRemoto reads the
' file twice: once to count lines for progress, then to decode each line, prepare the terminal
' when a line names Pages, Set_Up or Fonts, and send data lines while FlgPageCan or FlgAppliCan is
' set. Both transfers report through Messaggio, Titolo, FlgOK and FlgClose. Setting FlgAnnulla
' raises an ApplicationException that is caught apart from other errors.
Option Compare Text

Imports System.Windows.Forms
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System
Imports System.Net.Sockets
Imports System.Threading

Partial Public Class frmTrasmetti
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm



    ''' <summary>
    ''' Returns early after Transmission_Error or a failed WriteRemoteCommand, leaving the outcome
    ''' fields to those calls; the Finally block still closes the reader and socket on every exit.
    ''' </summary>
    Public Sub TxFileDaRemoto()
        ' Effettua la trasmissione del file delle pagine, ex. "LP_File.txt" verso il terminale
        Dim readerApply As StreamReader = Nothing
        ' ShString holds the decoded text of the current line, searched for section markers; Val16
        ' marks an end-of-segment line so it is not sent as an address record; j is reused by
        ' several retry loops, and its value after a loop tells success from exhaustion.
        Dim ShString As String
        Dim Val16 As Boolean
        Dim Addr As Integer
        Dim j As Integer
        Dim FlgReady As Boolean
        Dim NumAttempts As Integer
        Dim Rs As Exception
        Dim AddrStr As String
        Dim Rm As ApplicationException
        Dim Erm As Exception
        Dim varS As String
        Dim j2 As Integer

        Try
            ' Apertura del file LogicPaint
            readerApply = New StreamReader(NomeFileApply, Encoding.UTF8)
            ' Conteggio delle linee (byte) del file LogicPaint da trasmettere
            pMaxAddr = 0
            ' First pass only counts lines, so pMaxAddr and ValByteTotali equal the line count and
            ' ValByteTX can show progress as a line index; FileLine is simply overwritten.
            While Not (readerApply.EndOfStream)
                FileLine = readerApply.ReadLine
                pMaxAddr = pMaxAddr + 1
            End While
            ' Chiude la risorsa (file LogicPaint)
            readerApply.Close()
            'Invalida i gonfalone
            FlgPageCan = False
            ' With both flags cleared, lines before the first recognised marker are read but never
            ' sent.
            FlgAppliCan = False
            pMinAddr = 0
            ValByteTotali = pMaxAddr
            ValByteTX = 0
            S8_Count = 0
            ' Apre e legge le linee del file LogicPaint per trasferirlo
            readerApply = New StreamReader(NomeFileApply, Encoding.UTF8)
            ' Legge le linee del file
            While Not (readerApply.EndOfStream)
                If FlgAnnulla Then
                    Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                End If

                ' Second pass over the same file; ValByteTX counts one per line read, matching the
                ' count from the first pass.
                FileLine = readerApply.ReadLine
                ValByteTX = ValByteTX + 1

                ' Conversione dell'indirizzo
                ShString = String.Empty
                ' Decodes hex pairs from index 2 up to Length-4, so the last two characters are
                ' never decoded; e.g. a 12-character line gives j = 2, 4, 6, 8 and reads
                ' characters 2 to 9. A "00" pair becomes a space so Contains still works on the
                ' result.
                For j = 2 To FileLine.Length - 4 Step 2
                    ShString = ShString & If(Convert.ToInt32(FileLine.Substring(j, 2), 16) = 0, " "c, Convert.ToChar(Convert.ToInt32(FileLine.Substring(j, 2), 16)))
                Next j

                ' Pages starts a section only when FlgTxPages is set and the terminal is not
                ' flagged FlgInvPagPlc, while Set_Up and Fonts always do; String.Contains is
                ' ordinal, so these matches are case-sensitive despite Option Compare Text.
                If ((ShString.Contains("Pages") And FlgTxPages And Not Terminale.FlgInvPagPlc) OrElse ShString.Contains("Set_Up")) OrElse ShString.Contains("Fonts") Then

                    If ShString.Contains("Fonts") Then
                        ' Fonts needs the user's confirmation; answering No ends the transfer
                        ' through Transmission_Error with an empty message, and the Finally block
                        ' closes the reader.
                        If MessageBox.Show(ResourcesLang(1314), ResourcesLang(1315), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                            Transmission_Error(String.Empty)
                            Return
                        End If
                    End If

                    ' Any earlier connection is dropped so each marker line starts from a fresh
                    ' connection.
                    If Not (ClientSocket Is Nothing) Then
                        ClientSocket.Close()
                        ClientSocket = Nothing
                    End If

                    ServerAddress = Terminale.IP_Addr(0) & "." & Terminale.IP_Addr(1) & "." & Terminale.IP_Addr(2) & "." & Terminale.IP_Addr(3) 'Apre la connessione con il terminale
                    PortNumber = CInt(Terminale.IP_Port)

                    LabelStato = ResourcesLang(500) & " " & ServerAddress & " : " & PortNumber

                    DatiCOM = ServerAddress & " : " & PortNumber

                    ' Cancellation is checked right after connecting because ConnessioneRemota may
                    ' take time.
                    ConnessioneRemota(False)
                    If FlgAnnulla Then
                        Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                    End If
                    'rev.5.10.2 Clear RAM File system in avvio invio pagine
                    LabelStato = ResourcesLang(404)
                    sTmp = "00MENU"
                    sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)

                    ' A failure here ends the transfer with a communication error; the file is
                    ' closed first.
                    If Not (SendAndWaitRestart(LabelStato, 5000, True)) Then
                        readerApply.Close()
                        Transmission_Error(ResourcesLang(308)) 'ERR.17 ERRORE DI COMUNICAZIONE
                        Return
                    End If

                    ' At most nine real tries: when j2 reaches 10 the error is raised before
                    ' anything is sent, so the value 11 is never used. With FlgWaitAnswer False,
                    ' WriteRemoteCommand returns True unless it throws, so the loop is decided
                    ' only by finding "ok" in Risposta.
                    For j2 = 1 To 11
                        LabelStato = ResourcesLang(314) & " " & j2.ToString ' Rimozione file in corso
                        If FlgAnnulla Then
                            Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                        End If
                        If j2 >= 10 Then
                            readerApply.Close()
                            Transmission_Error(ResourcesLang(407) & " [Err.6]") 'Errore caricamento file
                            Return
                        End If
                        ' Each retry sends the lower-case form, a different byte string from the
                        ' upper-case one above; Option Compare Text changes comparisons, not the
                        ' bytes sent.
                        sTmp = "00menu"
                        sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                        If Not (WriteRemoteCommand(LabelStato, 0, False, 5000)) Then
                            Return
                        End If

                        If Risposta.Contains("ok") Then
                            Exit For
                        End If
                    Next j2


                    ' The Pages clear step is skipped when the terminal is flagged FlgInvPagPlc,
                    ' so in that case the Pages marker sets no send flag here.
                    If Not (Terminale.FlgInvPagPlc) Then
                        If ShString.Contains("Pages") Then
                            LabelStato = ResourcesLang(315) 'Reset
                            Thread.Sleep(500)
                            LabelStato = ResourcesLang(410)

                            ' Sent once with its reply not checked; the loop below then confirms
                            ' completion over a fresh connection.
                            sTmp = "00CLF" ' Clear Files Command
                            sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                            If Not (WriteRemoteCommand(LabelStato, 0, False, 5000)) Then
                                Return
                            End If

                            ' Allows 15 tries, j = 0 to 14; at j = 15 the error is raised before a
                            ' send. Each try closes the socket and reconnects. A failed connect is
                            ' swallowed, leaving FlgReady False, which skips both the command and
                            ' the pause, so failed connects retry at once.
                            NumAttempts = 15
                            For j = 0 To NumAttempts Step 1
                                LabelStato = ResourcesLang(410) & If(j > 0, " " & j.ToString, String.Empty) '  "Clear Files Command", Rimozione file in corso
                                If FlgAnnulla Then
                                    Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                                End If
                                If j >= NumAttempts Then
                                    readerApply.Close()
                                    Transmission_Error(ResourcesLang(411)) 'Manca risposta all'ingresso USB
                                    Return
                                End If

                                If Not (ClientSocket Is Nothing) Then
                                    ClientSocket.Close()
                                    ClientSocket = Nothing
                                End If
                                ' Verifica risposta USB
                                ' dopo aver inviato la richiesta di pagine
                                FlgReady = False
                                Try
                                    ConnessioneRemota(False)
                                    FlgReady = True
                                Catch Rs
                                End Try

                                If FlgReady Then
                                    sTmp = "00clf"
                                    sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                                    ' Uses a shorter 1000 ms wait than the first clear command;
                                    ' success is judged only by "ok" in the reply.
                                    If Not (WriteRemoteCommand(LabelStato, 0, False, 1000)) Then
                                        Return
                                    End If

                                    If Risposta.Contains("ok") Then
                                        Exit For
                                    End If
                                    ' Piccola attesa se non risponde
                                    Thread.Sleep(DELAY_TIME)
                                End If
                            Next j

                            LabelStato = ResourcesLang(419) 'ID_STATUS2  ''"Load Pages File"
                            ' From here on lines, including this marker line itself, are sent
                            ' whole through the FlgPageCan branch below.
                            FlgPageCan = True
                            FlgAppliCan = False
                        End If
                    End If
                    If FlgAnnulla Then
                        Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                    End If

                    'Erase Serial Flash
                    If ShString.Contains("Set_Up") AndAlso FlgTxPLC Then
                        ' Only when FlgTxPLC is set, Set_Up erases and then unprotects the serial
                        ' flash. Both commands must be answered with ACK: the erase waits up to 20
                        ' s and reports resource 415 on failure, the unprotect waits 10 s and
                        ' reports 317. Without FlgTxPLC the Set_Up marker sets no send flag.
                        LabelStato = "Clear Serial Flash Command"
                        sTmp = "00FERA" & Convert.ToChar(&H4)
                        sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                        If Not (WriteRemoteCommand(LabelStato, 415, True, 20000)) Then
                            readerApply.Close()
                            Return
                        End If

                        LabelStato = "Unprotect Serial Flash Command"
                        sTmp = "00FUNP" & Convert.ToChar(&H4)
                        sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                        If Not (WriteRemoteCommand(LabelStato, 317, True, 10000)) Then
                            readerApply.Close()
                            Return
                        End If

                        FlgPageCan = False
                        ' Switches to the address-record path, so later lines go through the
                        ' FlgAppliCan branch instead of being sent whole.
                        FlgAppliCan = True
                    End If
                End If

                If FlgAnnulla Then
                    Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                End If
                If FlgPageCan Then 'rev.5.10.2 Accorpamento invio file System con pagine HTML
                    ' The whole line is framed with "00" in front; the checksum covers "00" plus
                    ' the line.
                    sTmp = Convert.ToChar(2) & "00" & FileLine & CalcolaCheck("00" & FileLine) & Convert.ToChar(3)
                    ' An ACK on any of the four tries counts as success. After the loop, j is 3 if the
                    ' ACK came on the fourth try and 4 if none came, and the check below treats
                    ' only 4 as failure.
                    For j = 0 To 3
                        If Not (WriteRemoteCommand(LabelStato, 0, False, 3000)) Then
                            Return
                        End If

                        ' A reply without ACK triggers SendAndWaitRestart with no wait; if that
                        ' also fails the transfer stops with resource 413, otherwise the same
                        ' frame is resent on the next pass.
                        If Not (Risposta.Contains(Convert.ToChar(6))) Then
                            If Not (SendAndWaitRestart(LabelStato, 0, False)) Then
                                If FlgAnnulla Then
                                    Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                                End If
                                readerApply.Close()
                                Transmission_Error(ResourcesLang(413)) 'ERR.37 ERRDATATRASM
                                Return
                            End If
                        Else
                            Exit For
                        End If
                    Next j
                    If j > 3 Then
                        If FlgAnnulla Then
                            Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                        End If
                        readerApply.Close()
                        Transmission_Error(ResourcesLang(413)) 'ERR.37 ERRDATATRASM
                        Return
                    End If

                    ' Character 1 is the record type; types 7, 8 and 9 end the pages section, so
                    ' later lines are not sent whole.
                    varS = FileLine.Substring(1, 1)
                    If (varS = "7" OrElse varS = "8") OrElse varS = "9" Then
                        ' reset gonfalone Sort Disable
                        FlgPageCan = False
                    Else
                        ' Funzionamento normale
                    End If

                    'IF SERIAL FLASH ESCI
                    If Not (FlgPageCan) And Not FlgTxPLC Then
                        ' Once the pages section has ended, the rest of the file is ignored unless
                        ' FlgTxPLC is set, in which case reading continues so a later Set_Up
                        ' section can still be sent.
                        Exit While
                    End If
                End If

                If FlgAnnulla Then
                    Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                End If
                ' Reset per line so only an end-of-segment line suppresses the address-record
                ' send.
                Val16 = False
                If FlgAppliCan Then
                    'Controlli sul contenuto della linea 
                    Select Case FileLine.Substring(1, 1)
                        Case "1"
                            ' Types 1, 2 and 3 carry 4, 6 and 8 hex address digits starting at
                            ' index 4; e.g. "0100" gives Addr = 256.
                            Addr = Convert.ToInt32(FileLine.Substring(4, 4), 16)
                        Case "2"
                            Addr = Convert.ToInt32(FileLine.Substring(4, 6), 16)
                        Case "3"
                            Addr = Convert.ToInt32(FileLine.Substring(4, 8), 16)
                        Case "7", "8", "9"
                            ' SEGMENTO
                            'Addr indica l'indirizzo iniziale da scrivere 
                            Addr = If(Terminale.Microprocessore.ToUpper.Contains("ARM,SERIES_100"), SYSTEM_START_100, SYSTEM_START_200)
                            ' The end-of-segment line is not sent as data; it stops the flash
                            ' write and loads the application, then clears FlgAppliCan so no later
                            ' line takes this path.
                            Val16 = True

                            LabelStato = "Stop Address Serial Flash Command"
                            sTmp = "00FSTO" & Convert.ToChar(&H4)
                            sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                            If Not (WriteRemoteCommand(LabelStato, 405, True, 10000)) Then
                                Return
                            End If


                            LabelStato = "Load Application from Serial Flash"
                            sTmp = "00FAPP" & Convert.ToChar(&H4)
                            sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                            ' Loading the application restarts the terminal, so this waits through
                            ' SendAndWaitRestart for up to 15 s rather than for a plain ACK.
                            If Not (SendAndWaitRestart(LabelStato, 15000, True)) Then
                                Transmission_Error(ResourcesLang(308)) 'ERR.17 ERRORE DI COMUNICAZIONE
                                Return
                            End If

                            FlgAppliCan = False
                        Case Else
                            ' Any other record type, such as a header line, gets Addr 0 and is
                            ' therefore not sent.
                            Addr = 0
                    End Select

                    ' Records whose address decodes to 0 are skipped along with the unknown types.
                    If (Addr > 0) And (Not Val16) Then
                        LabelStato = ResourcesLang(322)
                        ' Keeps characters 4 through Length-3, dropping the first four and the
                        ' last two; e.g. a 16-character line sends characters 4 to 13 after "00F",
                        ' followed by EOT (char 4).
                        AddrStr = "00F" & FileLine.Substring(4, FileLine.Length - 6) & Convert.ToChar(&H4)
                        ' Comando di caricamento file applicazione
                        sTmp = Convert.ToChar(2) & AddrStr & CalcolaCheck(AddrStr) & Convert.ToChar(3)
                        For j = 0 To 3
                            If Not (WriteRemoteCommand(LabelStato, 0, False, 3000)) Then
                                Return
                            End If

                            If Not (Risposta.Contains(Convert.ToChar(6))) Then
                                If Not (SendAndWaitRestart(LabelStato, 0, False)) Then
                                    If FlgAnnulla Then
                                        Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                                    End If
                                    readerApply.Close()
                                    Transmission_Error(ResourcesLang(413)) 'ERR.37 ERRDATATRASM
                                    Return
                                End If
                            Else
                                Exit For
                            End If
                        Next j
                        ' Same retry scheme as the page lines, but exhausting four tries reports
                        ' resource 405 instead of 413.
                        If j > 3 Then
                            If FlgAnnulla Then
                                Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                            End If
                            readerApply.Close()
                            Transmission_Error(ResourcesLang(405)) 'ERR.15 FILE CORROTTO
                            Return
                        End If
                    End If
                End If

                If FlgAnnulla Then
                    Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                End If
            End While
            readerApply.Close()


            ' A final RESET is sent only in the Set_Up phase with NumColors equal to APPLI_START;
            ' its reply is not required.
            If (NumColors = APPLI_START) AndAlso (FaseTxAppliHTML = 0) Then 'reset solo nella fase del file Set_up
                'rev.5.10.2 Reset a fine invio file Set_Up
                sTmp = "00RESET"
                sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                'rev.5.10.2 invariata gestione salva data in segmento interno
                If Not (WriteRemoteCommand(LabelStato, 0, False, 500)) Then
                    Return
                End If
            End If

            ' Progress is forced to full even when the loop ended early at the end of the pages
            ' section.
            ValByteTX = ValByteTotali
            LabelStato = ResourcesLang(325)

            ' ++++++++++++++++++++++++++++

            Termina()
            ' Termina La Sessione di scambio dati col Terminale
            Messaggio = ResourcesLang(325) 'Transferimento completato
            ' The title depends on the transfer kind: FlgTx = 2 uses resource 989, any other value
            ' uses 988.
            Titolo = ResourcesLang(If(FlgTx = 2, 989, 988))
            FlgOK = True
            FlgClose = True
        Catch Rm
            ' Any ApplicationException reaching here, including the cancellations thrown above, is
            ' reported as cancelled; this Catch must come before the general Exception one or it
            ' would never run.
            Termina()
            If Not (readerApply Is Nothing) Then
                ' Chiude la risorsa (file LogicPaint)
                readerApply.Close()
            End If
            Messaggio = ResourcesLang(316) 'ANNULLATO
            Titolo = ResourcesLang(191) 'Annullato
            FlgOK = False
            FlgClose = True
        Catch Erm
            ' Other failures, such as file or socket errors, show the exception's own message
            ' under title 112.
            Termina()
            If Not (readerApply Is Nothing) Then
                ' Chiude la risorsa (file LogicPaint)
                readerApply.Close()
            End If
            Messaggio = Erm.Message
            Titolo = ResourcesLang(112)
            FlgOK = False
            FlgClose = True
        Finally
            ' The reader may already be closed by then; calling Close on a closed StreamReader
            ' again has no effect.
            If Not (readerApply Is Nothing) Then
                ' Chiude la risorsa (file LogicPaint)
                readerApply.Close()
            End If
            If Not (ClientSocket Is Nothing) Then
                ClientSocket.Close()
                ClientSocket = Nothing
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Fixed order: connect, MENU, clear RAM files, erase flash, unprotect it, load the system
    ''' file, then the stop command, then either FAPP followed by RESET, or RESET alone when FlgTx =
    ''' 6.
    ''' </summary>
    Public Sub TxFileToSerialFlash()
        ' Trasmette il file della memoria seriale al terminale 
        Dim j As Integer
        Dim Rm As ApplicationException
        Dim Erm As Exception

        Try
            ServerAddress = Terminale.IP_Addr(0) & "." & Terminale.IP_Addr(1) & "." & Terminale.IP_Addr(2) & "." & Terminale.IP_Addr(3) 'Apre la connessione con il terminale
            PortNumber = CInt(Terminale.IP_Port)

            LabelStato = ResourcesLang(500) & " " & ServerAddress & " : " & PortNumber

            DatiCOM = ServerAddress & " : " & PortNumber

            ConnessioneRemota(False)
            If FlgAnnulla Then
                Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
            End If

            ' Picks the source file by transfer kind: FlgTx 2 uses the apply file, FlgTx 6 the
            ' HTML pages file, and any other value leaves NomeFileSys unchanged.
            If FlgTx = 2 Then NomeFileSys = NomeFileApply Else If FlgTx = 6 Then NomeFileSys = NomeFilePagesHTML

            LabelStato = ResourcesLang(404)
            sTmp = "00MENU"
            sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)

            If Not (SendAndWaitRestart(LabelStato, 5000, True)) Then
                Transmission_Error(ResourcesLang(308)) 'ERR.17 ERRORE DI COMUNICAZIONE
                Return
            End If

            'Clear Ram File System
            For j = 1 To 11
                LabelStato = ResourcesLang(314) & " " & j.ToString ' Rimozione file in corso
                If FlgAnnulla Then
                    Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
                End If
                ' Same limit as in TxFileDaRemoto: at most nine sends, the tenth pass reports the
                ' error.
                If j >= 10 Then
                    Transmission_Error(ResourcesLang(407) & " [Err.6]") 'Errore caricamento file
                    Return
                End If
                sTmp = "00menu"
                sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                If Not (WriteRemoteCommand(LabelStato, 0, False, 5000)) Then
                    Return
                End If

                If Risposta.Contains("ok") Then
                    Exit For
                End If
            Next j


            ' Serial Flash 
            ' Rev.5.11.2 : aggiunta erase
            LabelStato = "Clear Serial Flash Command"
            sTmp = "00FERA" & Convert.ToChar(&H4)
            sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
            ' The erase gets the longest wait, 20 s, and needs an ACK or the transfer stops with
            ' resource 415.
            If Not (WriteRemoteCommand(LabelStato, 415, True, 20000)) Then
                Return
            End If

            LabelStato = "Unprotect Serial Flash Command"
            sTmp = "00FUNP" & Convert.ToChar(&H4)
            sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
            If Not (WriteRemoteCommand(LabelStato, 317, True, 10000)) Then
                Return
            End If

            LabelStato = ResourcesLang(322)
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
            'rev.5.10.2 Caricamento file di sistema ARM Etc
            If Not (LoadFileSysARM()) Then
                ' A False result from LoadFileSysARM ends the transfer with resource 407, before
                ' the stop command is sent.
                Transmission_Error(ResourcesLang(407))
                Return
            End If

            'rev.5.10.2 Comando fine trasmissione che effettua la copia nella serial flash
            'Attende terminazione salvataggio dati e stampa messaggio di attesa
            Thread.Sleep(500)

            LabelStato = "Stop Address Serial Flash Command"
            sTmp = "00FSTO" & Convert.ToChar(&H4)
            sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
            ' The stop command must be acknowledged within 10 s or resource 405 is reported.
            If Not (WriteRemoteCommand(LabelStato, 405, True, 10000)) Then
                Return
            End If

            ' For the HTML pages file (FlgTx = 6) the terminal is only restarted; other kinds load
            ' the application from flash, then get a separate RESET below.
            If Not (FlgTx = 6) Then
                Thread.Sleep(500)
                LabelStato = "Load Application from Serial Flash"
                sTmp = "00FAPP" & Convert.ToChar(&H4)
            Else
                Thread.Sleep(500)
                LabelStato = "Restart"
                sTmp = "00RESET"
            End If

            sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
            If Not (SendAndWaitRestart(LabelStato, 15000, True)) Then
                Transmission_Error(ResourcesLang(407))  'ERR.33 errore trasmissione
                Return
            End If

            If Not (FlgTx = 6) Then
                ' This RESET is written without waiting for an ACK; only an exception would stop
                ' the sequence here.
                sTmp = "00RESET"

                sTmp = Convert.ToChar(2) & sTmp & CalcolaCheck(sTmp) & Convert.ToChar(3)
                'rev.5.10.2 invariata gestione salva data in segmento interno
                If Not (WriteRemoteCommand(LabelStato, 0, False, 500)) Then
                    Return
                End If
            End If

            LabelStato = ResourcesLang(325)
            If FlgAnnulla Then
                Throw New ApplicationException(ResourcesLang(316)) 'ANNULLATO
            End If

            ' ++++++++++++++++++++++++++++
            Termina()
            ' Termina La Sessione di scambio dati col Terminale
            If Not (FlgLoadAppli) Then
                ' When FlgLoadAppli is set, the message and title are left empty, so no completion
                ' text is shown; FlgOK is still set.
                Messaggio = ResourcesLang(325) 'Transferimento completato
                If (FlgTx = 6) Then
                    Titolo = ResourcesLang(1208)
                Else
                    Titolo = ResourcesLang(If(FlgTx = 2, 989, 988))
                End If
            Else
                Messaggio = String.Empty
                Titolo = String.Empty
            End If
            FlgOK = True
            FlgClose = True

        Catch Rm
            ' No file reader is open in this routine, so only Termina and the outcome fields are
            ' needed here.
            Termina()
            Messaggio = ResourcesLang(316) 'ANNULLATO
            Titolo = ResourcesLang(191) 'Annullato
            FlgOK = False
            FlgClose = True
        Catch Erm
            Termina()
            Messaggio = Erm.Message
            Titolo = ResourcesLang(112) 'Errore
            FlgOK = False
            FlgClose = True
        Finally

            ' The socket is always released, whether the routine ended by success, by an early
            ' Return or by an exception.
            If Not (ClientSocket Is Nothing) Then
                ClientSocket.Close()
                ClientSocket = Nothing
            End If
        End Try
    End Sub
    'rev.5.10.2
    '06/03/18
    Public Function WriteRemoteCommand(ByVal Message As String, ByVal NumErr As Integer, ByVal FlgWaitAnswer As Boolean, ByVal TimeToWait As Integer) As Boolean
        'ATTENZIONE LA FUNZIONE INVIA SEMPRE IL COMANDO "sTmp" NON "SMSG"
        Dim SendBytes As [Byte]()
        ' se non arriva la conferma attesa torna falso
        SendBytes = Encoding.ASCII.GetBytes(sTmp)
        ' Always sends the current sTmp, so callers must build it first. Non-ASCII characters are
        ' encoded as '?' by the ASCII encoder.
        ServerStream.Write(SendBytes, 0, SendBytes.Length)
        ServerStream.Flush()

        ' Risposta is overwritten on every call, so callers must read it before issuing the next
        ' command.
        Risposta = AttesaStringaRemoto(Convert.ToChar(3), True, TimeToWait, Message)
        ' Only when an answer is required does a missing ACK fail the call. Cancellation then ends
        ' the session and sets the cancelled outcome itself; otherwise resource NumErr is
        ' reported. Calls with FlgWaitAnswer False pass NumErr 0, which is never used.
        If FlgWaitAnswer Then
            If Not (Risposta.Contains(Convert.ToChar(6))) Then
                If FlgAnnulla Then
                    Termina()
                    Messaggio = ResourcesLang(316) 'ANNULLATO
                    Titolo = ResourcesLang(191) 'Annullato
                    FlgOK = False
                    FlgClose = True
                Else
                    Transmission_Error(ResourcesLang(NumErr))
                End If
                Return False
            End If
            ' After an ACK, a 500 ms pause comes before the caller's next command.
            Thread.Sleep(500)
        End If
        Return True
    End Function

End Class
