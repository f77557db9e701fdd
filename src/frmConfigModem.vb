' Lets the user view, edit and send the modem's network settings: the GPRS access point and its
' credentials, an FTP server with a script path and name, SMTP server details, mail addresses and
' subject, and three authentication flags. These settings live in shared variables, mostly element
' 0 of arrays. Load copies them into the controls, and SalvaDatiConfigurazione copies the controls
' back, taking undo snapshots around any change. The download button saves, writes the values as
' key=value lines to ConfigModem.bin, and uploads that file over ComRS232 with AT commands. The
' debugger is paused during the upload. Option Compare Text makes every string comparison with =
' ignore letter case.
Option Compare Text
Imports System.IO
Imports System.Threading
Public Class frmConfigModem

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        SalvaDatiConfigurazione()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies every control back into the shared settings. An undo snapshot is taken only when at
    ''' least one value differs. Because of Option Compare Text, changing only the letter case (for
    ''' example "Web" to "web") counts as no change, so no undo step is recorded, yet the new text
    ''' is still stored.
    ''' </summary>
    Private Sub SalvaDatiConfigurazione()
        Dim AvvioUndo As Boolean = False
        ' The Then branch is empty on purpose: this test only decides whether the Else branch
        ' marks the save as undoable.
        If GPRS_APN = cmbGPRS_APN.Text AndAlso _
            GPRS_Username = txtGPRS_Username.Text AndAlso _
            GPRS_Password = txtGPRS_Password.Text AndAlso _
            FTP_Server(0) = txtFTP_Server.Text AndAlso _
            FTP_Username(0) = txtFTP_Username.Text AndAlso _
            FTP_Password(0) = txtFTP_Password.Text AndAlso _
            PathFileScript(0) = txtPercorsoFile.Text AndAlso _
            NomeFileScript(0) = txtNomeFile.Text AndAlso _
            SMTP_SERVER(0) = txtSMTP_Server.Text AndAlso _
            SMTP_Username(0) = txtSMTP_Username.Text AndAlso _
            SMTP_Password(0) = txtSMTP_Password.Text AndAlso _
            FROM_Email_Addr(0) = txtFromEmail.Text AndAlso _
            TO_Email_Addr(0) = txtToEmail.Text AndAlso _
            MAIL_SUBJECT(0) = txtSubject.Text AndAlso _
            APN_Authentication = chkAPNAuthenticationRequired.Checked AndAlso _
            FTP_Authentication(0) = chkFTPAuthenticationRequired.Checked AndAlso _
            SMTP_Authentication(0) = chkSMTPAuthenticationRequired.Checked Then
        Else
            AvvioUndo = True

        End If

        If AvvioUndo = True Then
            ' The call with True comes before the shared values are overwritten and the call with
            ' False comes after, so both run only when something changed.
            SalvaUndo(ParTipoDato.ConfigModem, True)
        End If
        ' These assignments run whether or not anything differed.
        GPRS_APN = cmbGPRS_APN.Text
        GPRS_Username = txtGPRS_Username.Text
        GPRS_Password = txtGPRS_Password.Text
        FTP_Server(0) = txtFTP_Server.Text()
        FTP_Username(0) = txtFTP_Username.Text
        FTP_Password(0) = txtFTP_Password.Text
        PathFileScript(0) = txtPercorsoFile.Text
        NomeFileScript(0) = txtNomeFile.Text
        SMTP_SERVER(0) = txtSMTP_Server.Text
        SMTP_Username(0) = txtSMTP_Username.Text
        SMTP_Password(0) = txtSMTP_Password.Text
        FROM_Email_Addr(0) = txtFromEmail.Text
        TO_Email_Addr(0) = txtToEmail.Text
        MAIL_SUBJECT(0) = txtSubject.Text
        APN_Authentication = chkAPNAuthenticationRequired.Checked
        FTP_Authentication(0) = chkFTPAuthenticationRequired.Checked
        SMTP_Authentication(0) = chkSMTPAuthenticationRequired.Checked

        If AvvioUndo = True Then
            SalvaUndo(ParTipoDato.ConfigModem, False)
        End If
    End Sub

    ''' <summary>
    ''' Closes without calling SalvaDatiConfigurazione, so edits exist only in the controls and are
    ''' discarded.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()

    End Sub

    Private Sub btnDownloadConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnDownloadConfig.Click
        Dim RispostaOK As Boolean
        Dim MsgProgresso As String = String.Empty
        Dim Sf As StreamReader = Nothing
        Dim Cnt As Integer
        ' The debugger flag is saved before SpegniDebugger runs, so Finally restarts the debugger
        ' only if it was running when the click began.
        Dim FlgStart As Boolean = FlgStartDebug

        If FlgStartDebug = True Then
            MDIMain.SpegniDebugger(True)
            Thread.Sleep(500)
        End If

        Try
            If MessageBox.Show(ResourcesLang(1158), ResourcesLang(1152), System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Saving first makes the uploaded file match what is on screen rather than the
                ' values from when the form loaded.
                SalvaDatiConfigurazione()
                Dim Path As String = WorkDirectory & "\" & "ConfigModem.bin"
                ' Writes 14 key=value lines and a trailing empty line. The three authentication
                ' flags are not written to the file.
                FileWriter = New System.IO.StreamWriter(Path)
                'Salvataggio Variabili
                FileWriter.WriteLine("GPRS_APN=" & GPRS_APN)
                FileWriter.WriteLine("GPRS_Username=" & GPRS_Username)
                FileWriter.WriteLine("GPRS_Password=" & GPRS_Password)
                FileWriter.WriteLine("FTP_Server=" & FTP_Server(0))
                FileWriter.WriteLine("FTP_Username=" & FTP_Username(0))
                FileWriter.WriteLine("FTP_Password=" & FTP_Password(0))
                FileWriter.WriteLine("PathFileScript=" & PathFileScript(0))
                FileWriter.WriteLine("NomeFileScript=" & NomeFileScript(0))
                FileWriter.WriteLine("SMTP_SERVER=" & SMTP_SERVER(0))
                FileWriter.WriteLine("SMTP_Username=" & SMTP_Username(0))
                FileWriter.WriteLine("SMTP_Password=" & SMTP_Password(0))
                FileWriter.WriteLine("FROM_Email_Addr=" & FROM_Email_Addr(0))
                FileWriter.WriteLine("TO_Email_Addr=" & TO_Email_Addr(0))
                FileWriter.WriteLine("MAIL_SUBJECT=" & MAIL_SUBJECT(0))
                FileWriter.WriteLine(String.Empty) 'Vuoto
                FileWriter.Close()

                ' The length is read after the writer is closed, so it counts every flushed byte.
                ' For example, "GPRS_APN=web" plus CR LF adds 14 bytes.
                Dim FileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Path)
                Dim LenStream As Integer = CInt(FileInfo.Length)

                ' If WaitModemStartReg returns False the routine exits early, but the Finally
                ' block still runs.
                RispostaOK = WaitModemStartReg()
                If RispostaOK = False Then
                    CloseAndMessage(ResourcesLang(495), ResourcesLang(112), MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                Thread.Sleep(1000)
                ' Stale input is discarded so the prompt check sees only the reply to the command
                ' below.
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 10000

                ' Path here is the local string, so LastIndexOf finds the last backslash and the
                ' command carries only the file name.
                Dim IndPos As Integer = Path.LastIndexOf("\")

                ' Produces, for example, AT#WSCRIPT="ConfigModem.bin",350 followed by CR. The
                ' modem must answer ">>>" before any file bytes are sent.
                MsgProgresso = "AT#WSCRIPT=""" & Path.Substring(IndPos + 1) & """," & LenStream.ToString & ControlChars.Cr
                RispostaOK = AttesaRispostaModem(MsgProgresso, ">>>", ResourcesLang(307), 20)

                If RispostaOK = True Then
                    frmWait.lblInfo.Text = ResourcesLang(487)
                    frmWait.Refresh()
                    Thread.Sleep(500)
                    frmWait.lblInfo.Text = ResourcesLang(322)
                    frmWait.Refresh()

                    ' The file is reopened and sent one character at a time. For ASCII content
                    ' each character is one byte, so the number of bytes sent equals LenStream.
                    Sf = New StreamReader(Path, System.Text.Encoding.Default)

                    Risposta = String.Empty
                    Cnt = 0
                    ' Single-element buffers hold one character read from the file and one byte
                    ' written to the port.
                    Dim RispostaChar(0) As Char
                    Dim RispostaByte(0) As Byte
                    While Not Sf.EndOfStream
                        Dim LenChar As Integer = Sf.Read(RispostaChar, 0, 1)
                        RispostaByte(0) = CByte(Asc(RispostaChar(0)))
                        Cnt += 1
                        ' The counter on the wait form shows how many bytes have been sent so far.
                        frmWait.lblInfo.Text = ResourcesLang(322) & " " & Cnt.ToString
                        frmWait.Refresh()
                        ' Together with the label refresh, the 1 ms pause paces the upload byte by
                        ' byte.
                        Thread.Sleep(1)
                        ComRS232.Write(RispostaByte, 0, 1)
                        ' Any reply that arrives mid-upload is appended to Risposta, so the port's
                        ' input buffer is drained while sending.
                        If ComRS232.BytesToRead > 0 Then Risposta &= ComRS232.ReadExisting
                    End While
                    Sf.Close()
                    ' An empty command makes this call only listen. The modem must report OK after
                    ' the last byte.
                    RispostaOK = AttesaRispostaModem(String.Empty, "OK", ResourcesLang(322), 10)
                    If RispostaOK = True Then
                        Thread.Sleep(1000)
                        ComRS232.DiscardInBuffer()
                        ' After a short wait and a buffer flush, AT#STARTMODESCR=1,40 is sent, and
                        ' it must also be answered with OK.
                        MsgProgresso = "AT#STARTMODESCR=1,40" & ControlChars.Cr
                        RispostaOK = AttesaRispostaModem(MsgProgresso, "OK", ResourcesLang(323), 10)

                        If RispostaOK Then
                            CloseAndMessage(ResourcesLang(1159), ResourcesLang(1152), MessageBoxIcon.Information)
                        Else
                            CloseAndMessage(ResourcesLang(399), ResourcesLang(1152), MessageBoxIcon.Exclamation)
                        End If
                    Else
                        CloseAndMessage(ResourcesLang(324), ResourcesLang(1152), MessageBoxIcon.Exclamation)
                    End If
                Else
                    ' A missing ">>>" prompt shows the same message as a failed registration wait.
                    CloseAndMessage(ResourcesLang(495), ResourcesLang(112), MessageBoxIcon.Exclamation)
                End If

            End If
        Catch ex As Exception
            ' Any exception, including file or port errors, ends the upload with its message
            ' shown. Cleanup is left to Finally.
            MessageBox.Show(ex.Message, ResourcesLang(112), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path, including the early Exit Sub: it ends frmTrasmetti, closes
            ' the reader if it is still open, hides the wait form and restarts the debugger.
            frmTrasmetti.Termina()
            If Sf IsNot Nothing Then Sf.Close()
            If frmWait.Visible = True Then
                frmWait.Close()
            End If
            If FlgStart = True Then
                MDIMain.AccendiDebugger()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Brings the FTP or e-mail group box to the front based on the name of the checked button. Any
    ''' other button leaves the layout unchanged.
    ''' </summary>
    Private Sub CheckSetConfigModem_CheckedButtonChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckSetConfigModem.CheckedButtonChanged
        Dim checkButton As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        checkButton = DirectCast(Me.CheckSetConfigModem.CheckedButton, ComponentFactory.Krypton.Toolkit.KryptonCheckButton)
        Dim Testo As String = checkButton.Name
        Select Case Testo
            Case "CheckButtonFTP"
                GroupBoxFTPServer.BringToFront()
            Case "CheckButtonEmail"
                GroupBoxEmail.BringToFront()
            Case Else

        End Select
    End Sub

    Private Sub frmConfigModem_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 'Aiuto
                Try
                    ' F11 opens the help topic for this form. A failure to open it is reported
                    ' rather than thrown.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ModemConfiguration.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                End Try
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Captions are set first, then values, then the authentication checkboxes. The explicit
    ''' enable-and-clear code repeats the CheckedChanged logic because that handler does not fire
    ''' when Checked keeps its current value.
    ''' </summary>
    Private Sub frmConfigModem_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        AggiornaTestiConfigModem()
        cmbGPRS_APN.Text = GPRS_APN
        txtGPRS_Username.Text = GPRS_Username
        txtGPRS_Password.Text = GPRS_Password
        txtFTP_Server.Text = FTP_Server(0)
        txtFTP_Username.Text = FTP_Username(0)
        txtFTP_Password.Text = FTP_Password(0)
        txtPercorsoFile.Text = PathFileScript(0)
        txtNomeFile.Text = NomeFileScript(0)
        txtSMTP_Server.Text = SMTP_SERVER(0)
        txtSMTP_Username.Text = SMTP_Username(0)
        txtSMTP_Password.Text = SMTP_Password(0)
        txtFromEmail.Text = FROM_Email_Addr(0)
        txtToEmail.Text = TO_Email_Addr(0)
        txtSubject.Text = MAIL_SUBJECT(0)

        chkAPNAuthenticationRequired.Checked = APN_Authentication
        txtGPRS_Username.Enabled = chkAPNAuthenticationRequired.Checked
        txtGPRS_Password.Enabled = chkAPNAuthenticationRequired.Checked
        ' When authentication is off, the loaded credentials are blanked in the controls, so
        ' pressing OK stores empty credentials.
        If chkAPNAuthenticationRequired.Checked = False Then
            txtGPRS_Username.Text = String.Empty
            txtGPRS_Password.Text = String.Empty
        End If


        chkFTPAuthenticationRequired.Checked = FTP_Authentication(0)
        txtFTP_Username.Enabled = chkFTPAuthenticationRequired.Checked
        txtFTP_Password.Enabled = chkFTPAuthenticationRequired.Checked
        If chkFTPAuthenticationRequired.Checked = False Then
            txtFTP_Username.Text = String.Empty
            txtFTP_Password.Text = String.Empty
        End If

        chkSMTPAuthenticationRequired.Checked = SMTP_Authentication(0)
        txtSMTP_Username.Enabled = chkSMTPAuthenticationRequired.Checked
        txtSMTP_Password.Enabled = chkSMTPAuthenticationRequired.Checked
        If chkSMTPAuthenticationRequired.Checked = False Then
            txtSMTP_Username.Text = String.Empty
            txtSMTP_Password.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Sets all captions from ResourcesLang. The three checkbox captions share one string and
    ''' differ only by their APN, FTP or SMTP prefix.
    ''' </summary>
    Private Sub AggiornaTestiConfigModem()
        Me.Text = ResourcesLang(1154)
        lblPercorsoFile.Text = ResourcesLang(1301) & " : "
        lblNomeFile.Text = ResourcesLang(1153) & " : "
        btnAnnulla.Text = ResourcesLang(10)
        btnDownloadConfig.Text = ResourcesLang(1152)
        GroupBoxFTPServer.Text = ResourcesLang(1161)
        GroupBoxEmail.Text = ResourcesLang(1162)

        lblSubject.Text = ResourcesLang(1163)
        lblFromEmail.Text = ResourcesLang(1164)
        lblToEmail.Text = ResourcesLang(1165)
        chkAPNAuthenticationRequired.Text = "APN : " & ResourcesLang(1160)
        chkFTPAuthenticationRequired.Text = "FTP : " & ResourcesLang(1160)
        chkSMTPAuthenticationRequired.Text = "SMTP : " & ResourcesLang(1160)
    End Sub

    ''' <summary>
    ''' Unchecking clears the typed credentials at once, and checking again does not restore them.
    ''' </summary>
    Private Sub chkAPNAuthenticationRequired_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAPNAuthenticationRequired.CheckedChanged
        txtGPRS_Username.Enabled = chkAPNAuthenticationRequired.Checked
        txtGPRS_Password.Enabled = chkAPNAuthenticationRequired.Checked
        If chkAPNAuthenticationRequired.Checked = False Then
            txtGPRS_Username.Text = String.Empty
            txtGPRS_Password.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the APN box, applied to the FTP credentials.
    ''' </summary>
    Private Sub chkFTPAuthenticationRequired_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkFTPAuthenticationRequired.CheckedChanged
        txtFTP_Username.Enabled = chkFTPAuthenticationRequired.Checked
        txtFTP_Password.Enabled = chkFTPAuthenticationRequired.Checked
        If chkFTPAuthenticationRequired.Checked = False Then
            txtFTP_Username.Text = String.Empty
            txtFTP_Password.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Same rule again, applied to the SMTP credentials.
    ''' </summary>
    Private Sub chkSMTPAuthenticationRequired_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSMTPAuthenticationRequired.CheckedChanged
        txtSMTP_Username.Enabled = chkSMTPAuthenticationRequired.Checked
        txtSMTP_Password.Enabled = chkSMTPAuthenticationRequired.Checked
        If chkSMTPAuthenticationRequired.Checked = False Then
            txtSMTP_Username.Text = String.Empty
            txtSMTP_Password.Text = String.Empty
        End If
    End Sub
End Class
