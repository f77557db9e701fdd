' Edits the Ethernet connection settings kept in shared program state: an FTP server given either
' as fixed values or as DATA references, SMTP credentials and addresses, and sixteen email
' messages. Load copies the shared values into the controls and the sixteen messages into the Tmp_
' buffers. Switching the message number saves the editors into the slot held in MsgLoaded and
' loads the new slot, so message edits live only in the buffers until OK. OK compares everything
' with the shared values, calls SalvaUndo around the write-back only when something differs, and
' copies the buffers back; Cancel only closes. Option Compare Text makes every = and <> string
' comparison in this class case-insensitive.
Option Compare Text

Public Class frmConfigEth
    ''' <summary>
    ''' Index (0 to 15) of the message slot whose contents are in the editors; SalvaMessaggio must
    ''' get this index before another slot is loaded, or the edits land in the wrong slot.
    ''' </summary>
    Private MsgLoaded As Integer
    ''' <summary>
    ''' Working copies of the sixteen messages (indices 0 to 15), filled from the Msg_Mail_ arrays
    ''' in Load and copied back only by OK, which is what lets Cancel discard message edits.
    ''' </summary>
    Dim Tmp_Mail_To(15) As String
    Dim Tmp_Mail_Subject(15) As String
    Dim Tmp_Mail_Text(15) As String

    '------------------------------------------------------------------------------------------------------------------------------------
    ' ConnectionData: pulsante OK 
    ' Salva le impostazioni inserite nella connessione ETH solo se sono cambiati.
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim ImpostazioniCambiate As Boolean = False  ' setta Flag True se le impostazioni per UNDO sono cambiate.
        Dim I As Integer

        ' Flushes the message currently in the editors into its buffer slot first, so the
        ' comparison and the copy below see the latest edits.
        SalvaMessaggio(Me.cmbNumMsg.SelectedIndex)

        ' The selected tab decides the storage form: on the variable tab each FTP value is stored
        ' as "DATA" plus Separatore plus the number typed, on the fixed tab as the plain text.
        If TabFTP.SelectedTab Is TabPageDatiVariabili Then

            If FTP_Server(1) <> "DATA" & Separatore & txtFTP_Server_DATA.Text.Trim OrElse FTP_Port <> "DATA" & Separatore & txtFTP_Port_DATA.Text.Trim OrElse FTP_Username(1) <> "DATA" & Separatore & txtFTP_Username_DATA.Text.Trim OrElse FTP_Password(1) <> "DATA" & Separatore & txtFTP_Password_DATA.Text.Trim OrElse PathFileScript(1) <> "DATA" & Separatore & txtPercorsoFile_DATA.Text.Trim OrElse FTP_Authentication(1) <> chkFTPAuthenticationRequired.Checked Then ImpostazioniCambiate = True

        Else

            If FTP_Server(1) <> txtFTP_Server.Text.Trim OrElse FTP_Port <> txtFTP_Port.Text.Trim OrElse FTP_Username(1) <> txtFTP_Username.Text.Trim OrElse FTP_Password(1) <> txtFTP_Password.Text.Trim OrElse PathFileScript(1) <> txtPercorsoFile.Text.Trim OrElse NomeFileScript(1) <> txtNomeFile.Text.Trim OrElse FTP_Authentication(1) <> chkFTPAuthenticationRequired.Checked Then ImpostazioniCambiate = True

        End If

        ' SMTP fields are compared whatever the tab. With authentication off the credential boxes
        ' were cleared, so they compare as empty. Under Option Compare Text a change of letter
        ' case alone is not counted as a change here or in the message loop, though the new text
        ' is still written below.
        If SMTP_Username(1) <> txtSMTP_Username.Text.Trim OrElse SMTP_Password(1) <> txtSMTP_Password.Text.Trim OrElse FROM_Email_Addr(1) <> txtFromEmail.Text.Trim OrElse TO_Email_Addr(1) <> txtToEmail.Text.Trim OrElse MAIL_SUBJECT(1) <> txtSubject.Text.Trim OrElse SMTP_Authentication(1) <> chkSMTPAuthenticationRequired.Checked Then ImpostazioniCambiate = True

        If ImpostazioniCambiate = False Then   ' Verifica che i messaggi non siano stati cambiati.

            ' Messages are checked only when no setting differed; the loop stops at the first slot
            ' whose recipient, subject or text differs.
            For I = 1 To 16

                If Msg_Mail_To(I - 1) <> Tmp_Mail_To(I - 1) OrElse Msg_Mail_Subject(I - 1) <> Tmp_Mail_Subject(I - 1) OrElse Msg_Mail_Text(I - 1) <> Tmp_Mail_Text(I - 1) Then
                    ImpostazioniCambiate = True
                    Exit For
                End If

            Next I

        End If

        If ImpostazioniCambiate = True Then
            ' SalvaUndo runs with True here, while the shared values still hold the old settings,
            ' and with False below once they hold the new ones; moving either call across the
            ' assignments changes what that call sees.
            SalvaUndo(UndoThings.ConnectionData_1_EthEmailFTP, True)       ' Salva il Backup SOLO se le impostazioni sono cambiate.
        End If

        FTP_Authentication(1) = chkFTPAuthenticationRequired.Checked
        SMTP_Authentication(1) = chkSMTPAuthenticationRequired.Checked

        If TabFTP.SelectedTab Is TabPageDatiVariabili Then
            FTP_Server(1) = "DATA" & Separatore & txtFTP_Server_DATA.Text.Trim
            FTP_Port = "DATA" & Separatore & txtFTP_Port_DATA.Text.Trim
            FTP_Username(1) = "DATA" & Separatore & txtFTP_Username_DATA.Text.Trim
            FTP_Password(1) = "DATA" & Separatore & txtFTP_Password_DATA.Text.Trim
            PathFileScript(1) = "DATA" & Separatore & txtPercorsoFile_DATA.Text.Trim
            ' The variable form has no file name, so any fixed file name is cleared.
            NomeFileScript(1) = String.Empty
        Else
            FTP_Server(1) = txtFTP_Server.Text.Trim
            FTP_Port = txtFTP_Port.Text.Trim
            FTP_Username(1) = txtFTP_Username.Text.Trim
            FTP_Password(1) = txtFTP_Password.Text.Trim
            PathFileScript(1) = txtPercorsoFile.Text.Trim
            NomeFileScript(1) = txtNomeFile.Text.Trim
        End If
        SMTP_Username(1) = txtSMTP_Username.Text.Trim
        SMTP_Password(1) = txtSMTP_Password.Text.Trim
        FROM_Email_Addr(1) = txtFromEmail.Text.Trim
        TO_Email_Addr(1) = txtToEmail.Text.Trim
        MAIL_SUBJECT(1) = txtSubject.Text.Trim

        ' All sixteen buffers are written back whether or not they changed.
        For I = 1 To 16

            Msg_Mail_To(I - 1) = Tmp_Mail_To(I - 1)
            Msg_Mail_Subject(I - 1) = Tmp_Mail_Subject(I - 1)
            Msg_Mail_Text(I - 1) = Tmp_Mail_Text(I - 1)

        Next I

        If ImpostazioniCambiate = True Then
            SalvaUndo(UndoThings.ConnectionData_1_EthEmailFTP, False)   ' Undo False.
        End If

        Me.Close()

    End Sub

    '-------------------------------------------------------------------------------------------
    ' Pulsante Annulla
    '-------------------------------------------------------------------------------------------
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        ' Closes without touching shared state; the values in the controls and the Tmp_ buffers
        ' are dropped.
        Me.Close()

    End Sub

    '-------------------------------------------------------------------------------------------
    ' Per Sfogliare i dati DATA
    '-------------------------------------------------------------------------------------------
    Private Sub SfogliaData_Click(sender As Object, e As System.EventArgs) Handles btnPercorsoFile_DATA.Click, btnFTP_Server_DATA.Click, btnFTP_Port_DATA.Click, btnFTP_Password_DATA.Click, btnFTP_Username_DATA.Click
        Dim PulsSfoglia As ComponentFactory.Krypton.Toolkit.KryptonButton
        ' Order matters: each browse button's Tag is read as an index into this array (0 server, 1
        ' username, 2 password, 3 port, 4 path), so a Tag out of step with this order edits the
        ' wrong box.
        Dim txtSfoglia() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtFTP_Server_DATA, txtFTP_Username_DATA, txtFTP_Password_DATA, txtFTP_Port_DATA, txtPercorsoFile_DATA}

        PulsSfoglia = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
        ' ObjElenco, IdElenco and Sel_Elenco are shared values read around the frmElenco dialog;
        ' Sel_Elenco carries the current choice in, e.g. "DATA" & Separatore & "12", and carries
        ' the picked key back out.
        ObjElenco = 0

        IdElenco = "1"

        frmElenco.SelezionaTipoDati(False)

        Sel_Elenco = "DATA" & Separatore & txtSfoglia(CInt(PulsSfoglia.Tag)).Text.ToUpper

        frmElenco.Text = ResourcesLang(674)
        frmElenco.ShowDialog()

        ' The box changes only if FlgOK is set and the returned key is in IdOperandi; it then gets
        ' the part after the first Separatore, so a key of "DATA" & Separatore & "25" writes "25".
        If FlgOK And IdOperandi.ContainsKey(Sel_Elenco) Then txtSfoglia(CInt(PulsSfoglia.Tag)).Text = Sel_Elenco.Substring(Sel_Elenco.IndexOf(Separatore) + 1)

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    ' Gestione dei tasti funzione
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub frmConfigEth_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Function keys match the captions set in AggiornaTestiConfigEth. F2 to F6 pass the
        ' matching button as sender, so SfogliaData_Click reads that button's Tag. Each key is
        ' ignored unless the tab holding its button is selected.
        Select Case e.KeyCode
            Case Keys.F1
                If TabFTP.SelectedTab Is TabPageDatiFissi Then btnModifica_IP_Click(sender, e)
            Case Keys.F2
                If TabFTP.SelectedTab Is TabPageDatiVariabili Then SfogliaData_Click(btnFTP_Server_DATA, e)
            Case Keys.F3
                If TabFTP.SelectedTab Is TabPageDatiVariabili Then SfogliaData_Click(btnFTP_Port_DATA, e)
            Case Keys.F4
                If TabFTP.SelectedTab Is TabPageDatiVariabili Then SfogliaData_Click(btnFTP_Username_DATA, e)
            Case Keys.F5
                If TabFTP.SelectedTab Is TabPageDatiVariabili Then SfogliaData_Click(btnFTP_Password_DATA, e)
            Case Keys.F6
                If TabFTP.SelectedTab Is TabPageDatiVariabili Then SfogliaData_Click(btnPercorsoFile_DATA, e)
            Case Keys.F11
                ' Any exception from opening the help topic is shown in a message box instead of
                ' escaping the key handler.
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "EthernetEmailFTPConfiguration.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select

    End Sub

#Region "Config Ethernet " ' ---------------------------------------------------------------------------------- "

    '-------------------------------------------------------------------------------------------
    ' Gestisce l'avvio della form al carimento.
    '-------------------------------------------------------------------------------------------
    Private Sub frmConfigEth_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim FlgIPErrato As Boolean = False ' Segnala se l'indirizzo è corretto
        Dim PosSepFTP_Server As Integer
        Dim Pos_Punto As Integer
        Dim I As Integer

        Me.Icon = SceltaIconaForm() ' Setta l'icona della finestra

        AggiornaTestiConfigEth()    ' Aggiorna i testi

        ' String.Contains is an ordinal, case-sensitive search that Option Compare Text does not
        ' affect, so only an upper-case "DATA" anywhere in the server value selects the variable
        ' tab.
        If FTP_Server(1).Contains("DATA") Then
            TabFTP.SelectedTab = TabPageDatiVariabili
            ' Each variable field keeps the text after its first dot, e.g. "DATA.25" gives "25";
            ' with no dot, or a dot at position 0, the box is emptied.
            PosSepFTP_Server = FTP_Server(1).IndexOf(".", 0)
            If PosSepFTP_Server > 0 Then txtFTP_Server_DATA.Text = FTP_Server(1).Substring(PosSepFTP_Server + 1) Else txtFTP_Server_DATA.Text = String.Empty
            PosSepFTP_Server = FTP_Username(1).IndexOf(".", 0)
            If PosSepFTP_Server > 0 Then txtFTP_Username_DATA.Text = FTP_Username(1).Substring(PosSepFTP_Server + 1) Else txtFTP_Username_DATA.Text = String.Empty
            PosSepFTP_Server = FTP_Port.IndexOf(".", 0)
            If PosSepFTP_Server > 0 Then txtFTP_Port_DATA.Text = FTP_Port.Substring(PosSepFTP_Server + 1) Else txtFTP_Port_DATA.Text = String.Empty
            PosSepFTP_Server = FTP_Password(1).IndexOf(".", 0)
            If PosSepFTP_Server > 0 Then txtFTP_Password_DATA.Text = FTP_Password(1).Substring(PosSepFTP_Server + 1) Else txtFTP_Password_DATA.Text = String.Empty
            PosSepFTP_Server = PathFileScript(1).IndexOf(".", 0)
            If PosSepFTP_Server > 0 Then txtPercorsoFile_DATA.Text = PathFileScript(1).Substring(PosSepFTP_Server + 1) Else txtPercorsoFile_DATA.Text = String.Empty
            chkFTPAuthenticationRequired.Checked = FTP_Authentication(1)
            txtFTP_Username.Enabled = chkFTPAuthenticationRequired.Checked
            txtFTP_Password.Enabled = chkFTPAuthenticationRequired.Checked
            txtFTP_Server.Text = String.Empty
            txtFTP_Username.Text = String.Empty
            txtFTP_Password.Text = String.Empty
            txtFTP_Port.Text = String.Empty
            txtPercorsoFile.Text = String.Empty
        Else
            TabFTP.SelectedTab = TabPageDatiFissi
            txtFTP_Server.Text = FTP_Server(1)
            ' An empty fixed server falls back to 88.88.88.88.
            If txtFTP_Server.Text = String.Empty Then txtFTP_Server.Text = "88.88.88.88" ' Gestione dell'indirizzo Server FTP
            ' FlgIPErrato ends True only when three dots follow one another after position 0;
            ' "192.168.1" has two, so it is replaced by the default. Only the dots are checked,
            ' not the text between them.
            PosSepFTP_Server = txtFTP_Server.Text.IndexOf(".", 0)
            FlgIPErrato = PosSepFTP_Server > 0
            If FlgIPErrato Then
                Pos_Punto = txtFTP_Server.Text.IndexOf(".", PosSepFTP_Server + 1)
                FlgIPErrato = Pos_Punto > 0
                If FlgIPErrato Then
                    PosSepFTP_Server = txtFTP_Server.Text.IndexOf(".", Pos_Punto + 1)
                    FlgIPErrato = PosSepFTP_Server > 0
                End If
            End If
            If Not FlgIPErrato Then txtFTP_Server.Text = "88.88.88.88"
            txtFTP_Port.Text = FTP_Port
            txtPercorsoFile.Text = PathFileScript(1)
            txtNomeFile.Text = NomeFileScript(1)

            chkFTPAuthenticationRequired.Checked = FTP_Authentication(1)
            txtFTP_Username.Enabled = chkFTPAuthenticationRequired.Checked
            txtFTP_Password.Enabled = chkFTPAuthenticationRequired.Checked

            ' With authentication off the stored credentials are not shown, and because OK reads
            ' these boxes, saving then stores them as empty.
            If chkFTPAuthenticationRequired.Checked = False Then
                txtFTP_Username.Text = String.Empty
                txtFTP_Password.Text = String.Empty
            Else
                txtFTP_Username.Text = FTP_Username(1)
                txtFTP_Password.Text = FTP_Password(1)
            End If

            txtFTP_Server_DATA.Text = String.Empty
            txtFTP_Username_DATA.Text = String.Empty
            txtFTP_Password_DATA.Text = String.Empty
            txtFTP_Port_DATA.Text = String.Empty
            txtPercorsoFile_DATA.Text = String.Empty

        End If

        ' The SMTP credentials follow the same rule: unchecked means empty boxes, which OK then
        ' saves.
        chkSMTPAuthenticationRequired.Checked = SMTP_Authentication(1)

        txtSMTP_Username.Enabled = chkSMTPAuthenticationRequired.Checked
        txtSMTP_Password.Enabled = chkSMTPAuthenticationRequired.Checked

        If chkSMTPAuthenticationRequired.Checked = False Then
            txtSMTP_Username.Text = String.Empty
            txtSMTP_Password.Text = String.Empty
        Else
            txtSMTP_Username.Text = SMTP_Username(1)
            txtSMTP_Password.Text = SMTP_Password(1)
        End If


        txtFromEmail.Text = FROM_Email_Addr(1)
        txtToEmail.Text = TO_Email_Addr(1)
        txtSubject.Text = MAIL_SUBJECT(1)

        cmbNumMsg.Items.Clear()

        ' Fills the buffers from the shared arrays and labels the selector 1 to 16, while the
        ' buffers and combo indices stay zero-based.
        For I = 1 To 16
            Tmp_Mail_To(I - 1) = Msg_Mail_To(I - 1)
            Tmp_Mail_Subject(I - 1) = Msg_Mail_Subject(I - 1)
            Tmp_Mail_Text(I - 1) = Msg_Mail_Text(I - 1)
            cmbNumMsg.Items.Add(I.ToString)
        Next I

        ' Setting SelectedIndex fires cmbNumMsg_SelectedIndexChanged. When MsgLoaded already
        ' equals 0 that handler returns at once, and the explicit CaricaMessaggio call loads slot
        ' 0 into the editors either way.
        cmbNumMsg.SelectedIndex = 0
        CaricaMessaggio(cmbNumMsg.SelectedIndex)

    End Sub

    '-------------------------------------------------------------------------------------------
    ' Aggiorna i testi del programma in base alla Lingua.
    '-------------------------------------------------------------------------------------------
    Private Sub AggiornaTestiConfigEth()

        ' Every caption comes from ResourcesLang by fixed index; the [F1] to [F6] suffixes below
        ' must stay in step with frmConfigEth_KeyDown.
        Me.Text = ResourcesLang(1331)  ' Stampa ConnectionData_1.

        lblTitoloEmail.Text = ResourcesLang(1162)    ' ETH_ConfigEmail.
        GroupBoxConfigEmail.Text = ResourcesLang(1162)
        lblTitoloFTP.Text = ResourcesLang(1161)      ' ETH_FTP.
        GroupBoxFTPServer.Text = ResourcesLang(1161)

        lblFTP_Port.Text = "FTP " & ResourcesLang(992) & " :"   ' ETH_FTP_Server_Porta
        lblFTP_Port_DATA.Text = "FTP " & ResourcesLang(992) & " :"
        lblPercorsoFile.Text = ResourcesLang(1301) & " :"            ' ETH_Percorso_File.
        lblPercorsoFile_DATA.Text = ResourcesLang(1301) & " :"
        lblNomeFile.Text = ResourcesLang(1153) & " :"                 ' ETH_Nome_File.

        chkFTPAuthenticationRequired.Text = "FTP : " & ResourcesLang(1160)  ' ETH_AuthenticationRequired.
        chkSMTPAuthenticationRequired.Text = "SMTP : " & ResourcesLang(1160)

        lblFromEmail.Text = ResourcesLang(1164)     ' ETH_From Email.

        GroupBoxMsgEmail.Text = ResourcesLang(1211)  ' ETH_ConfigMessaggio Email.

        lblToEmail.Text = ResourcesLang(1165)    ' ETH_To_Email.
        lblSubject.Text = ResourcesLang(1163)    ' ETH_Subject.
        lblNumMsg.Text = ResourcesLang(1332) & " : "     ' ETH_Numero_Messaggio.
        lblTestoEmail.Text = ResourcesLang(116) & " : "      ' PLC_Testo.
        rbTestoFisso.Text = ResourcesLang(1279)      ' PLC_Fisso

        btnAnnulla.Text = ResourcesLang(10)          ' PLC_Annulla
        btnModifica_IP.Text = ResourcesLang(100) & " [F1]"   ' PROG_Modifica.

        btnFTP_Server_DATA.Text = ResourcesLang(442) & " [F2]"
        btnFTP_Port_DATA.Text = ResourcesLang(442) & " [F3]"
        btnFTP_Username_DATA.Text = ResourcesLang(442) & " [F4]"
        btnFTP_Password_DATA.Text = ResourcesLang(442) & " [F5]"
        btnPercorsoFile_DATA.Text = ResourcesLang(442) & " [F6]"

        ' Tabs are labelled by position, so reordering the tab pages swaps their captions.
        TabFTP.TabPages(0).Text = ResourcesLang(1415)
        TabFTP.TabPages(1).Text = ResourcesLang(1416)

    End Sub
    '-------------------------------------------------------------------------------------------
    ' Gestisce la check sulla richiesta di Autenticazione FTP
    '-------------------------------------------------------------------------------------------
    Private Sub chkFTPAuthenticationRequired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFTPAuthenticationRequired.CheckedChanged

        txtFTP_Username.Enabled = chkFTPAuthenticationRequired.Checked
        txtFTP_Password.Enabled = chkFTPAuthenticationRequired.Checked

        ' Unchecking clears the boxes at once, so typed credentials are lost even if the box is
        ' checked again before OK.
        If chkFTPAuthenticationRequired.Checked = False Then
            txtFTP_Username.Text = String.Empty
            txtFTP_Password.Text = String.Empty
        End If
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Gestisce la check sulla richiesta di Autenticazione SMTP
    '-------------------------------------------------------------------------------------------
    Private Sub chkSMTPAuthenticationRequired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSMTPAuthenticationRequired.CheckedChanged

        txtSMTP_Username.Enabled = chkSMTPAuthenticationRequired.Checked
        txtSMTP_Password.Enabled = chkSMTPAuthenticationRequired.Checked

        ' Same clearing rule as the FTP check, applied to the SMTP credentials.
        If chkSMTPAuthenticationRequired.Checked = False Then
            txtSMTP_Username.Text = String.Empty
            txtSMTP_Password.Text = String.Empty
        End If
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Gestisce il cambiamento del numero messaggio nelle email.
    '-------------------------------------------------------------------------------------------
    Private Sub cmbNumMsg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumMsg.SelectedIndexChanged

        ' Returns when the same slot is reselected, when nothing is selected (index -1, e.g. after
        ' the list is cleared) or when MsgLoaded is negative. Otherwise the old slot is saved
        ' before the new one is loaded, so edits are neither lost nor written to the wrong slot.
        If MsgLoaded = cmbNumMsg.SelectedIndex OrElse cmbNumMsg.SelectedIndex < 0 OrElse MsgLoaded < 0 Then Exit Sub

        SalvaMessaggio(MsgLoaded)        ' Salva il messaggio corrente.
        CaricaMessaggio(cmbNumMsg.SelectedIndex)

    End Sub

    '-------------------------------------------------------------------------------------------
    ' Carica il messaggio numero NumMsg.
    '-------------------------------------------------------------------------------------------
    Private Sub CaricaMessaggio(NumMsg As Integer)
        Dim flgViewLogMsg As Boolean

        ' Shows the zero-based slot index padded to two digits, e.g. slot 7 gives "Bit : 07 -
        ' DATA.668".
        lblBitMsg.Text = "Bit : " & NumMsg.ToString.PadLeft(2, "0"c) & " - DATA.668"
        txtToEmail.Text = Tmp_Mail_To(NumMsg)
        txtSubject.Text = Tmp_Mail_Subject(NumMsg)
        txtTestoEmail.Text = Tmp_Mail_Text(NumMsg)
        ' MsgLoaded must follow the loaded slot so the next save goes back into it.
        MsgLoaded = NumMsg
        flgViewLogMsg = False
        ' The text "SEND LOG" marks a message that sends the log instead of fixed text; under
        ' Option Compare Text any letter case matches.
        If txtTestoEmail.Text = "SEND LOG" Then flgViewLogMsg = True
        rbLog.Checked = flgViewLogMsg
        rbTestoFisso.Checked = Not flgViewLogMsg
        ' Setting the radio buttons may already fire rbTestoFisso_CheckedChanged; the explicit
        ' call sets the visibility also when neither Checked value changed.
        ViewLogOrFixedText(flgViewLogMsg)

    End Sub

    '-------------------------------------------------------------------------------------------
    ' Salva il messaggio corrente numero NumMsg
    '-------------------------------------------------------------------------------------------
    Private Sub SalvaMessaggio(NumMsg As Integer)
        ' NumMsg must be 0 to 15, the buffer bounds.
        Tmp_Mail_To(NumMsg) = txtToEmail.Text
        Tmp_Mail_Subject(NumMsg) = txtSubject.Text
        ' Mirror of CaricaMessaggio: in log mode the slot stores the marker "SEND LOG" and any
        ' typed text is dropped, and CaricaMessaggio reads that marker back as log mode.
        If rbLog.Checked Then
            Tmp_Mail_Text(NumMsg) = "SEND LOG"
        Else
            Tmp_Mail_Text(NumMsg) = txtTestoEmail.Text
        End If
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Gestisce la ricezione del taso F1 per la modifica dell'indirizzo IP.
    '-------------------------------------------------------------------------------------------
    Private Sub btnModifica_IP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_IP.Click
        Dim PosSepFTP_Server As Integer
        Dim Pos_Punto As Integer

        Try
            frmIP_Address.lblTitolo.Text = "FTP Server"
            PosSepFTP_Server = Me.txtFTP_Server.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If(PosSepFTP_Server > 0, Me.txtFTP_Server.Text.Substring(0, PosSepFTP_Server), "0")
            Pos_Punto = Me.txtFTP_Server.Text.IndexOf(".", PosSepFTP_Server + 1)
            frmIP_Address.txtIPAddr1.Text = If(Pos_Punto > 0, Me.txtFTP_Server.Text.Substring(PosSepFTP_Server + 1, Pos_Punto - PosSepFTP_Server - 1), "0")
            PosSepFTP_Server = Me.txtFTP_Server.Text.IndexOf(".", Pos_Punto + 1)
            frmIP_Address.txtIPAddr2.Text = If(PosSepFTP_Server > 0, Me.txtFTP_Server.Text.Substring(Pos_Punto + 1, PosSepFTP_Server - Pos_Punto - 1), "0")
            frmIP_Address.txtIPAddr3.Text = Me.txtFTP_Server.Text.Substring(PosSepFTP_Server + 1)
            frmIP_Address.ShowDialog()
            ' The server text is rebuilt from Risp_ETH only when the dialog left Risposta
            ' non-empty; otherwise the old address stays.
            If Risposta <> String.Empty Then txtFTP_Server.Text = Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
        Catch ex As Exception
            ' Errors from the split or the dialog are reported with the suffix [A] so they can be
            ' told apart from other error boxes.
            MessageBox.Show(ex.Message, ResourcesLang(112) & " [A]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '-------------------------------------------------------------------------------------------
    ' Visualizza il Log o i Fissi in base al Radiobox
    '-------------------------------------------------------------------------------------------
    Private Sub rbTestoFisso_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTestoFisso.CheckedChanged
        ' Reads rbLog rather than the sender, so the view follows the log option whichever way
        ' rbTestoFisso changed.
        ViewLogOrFixedText(rbLog.Checked)
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Visualizza il Log o i Fissi.
    '-------------------------------------------------------------------------------------------
    Private Sub ViewLogOrFixedText(FlgViewLog As Boolean)
        ' Log mode hides the text label and box; SalvaMessaggio stores "SEND LOG" in that mode, so
        ' hidden text is not saved.
        lblTestoEmail.Visible = Not FlgViewLog
        txtTestoEmail.Visible = Not FlgViewLog
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Gestisce la pressione dei tasti nei campi di testo abilitando solo quelli numerici + BACK
    '-------------------------------------------------------------------------------------------
    Private Sub txtFTP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFTP_Server_DATA.KeyDown, txtFTP_Port_DATA.KeyDown, txtFTP_Port.KeyDown, txtFTP_Username_DATA.KeyDown, txtFTP_Password_DATA.KeyDown, txtPercorsoFile_DATA.KeyDown

        ' Ctrl+C and Ctrl+V leave the handler before any suppression, so copy and paste still
        ' work; pasted text is not filtered here.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub
        ' Any other Alt, Ctrl or Shift combination is suppressed, and the empty Then branch below
        ' cannot undo that, so Shift with a digit types nothing.
        If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True
        ' Allowed keys are top-row digits (48 to 57, Keys.D0 to D9), keypad digits (96 to 105,
        ' NumPad0 to NumPad9) and the editing and arrow keys listed; any other key is suppressed.
        If (e.KeyCode >= 48 AndAlso e.KeyCode <= 57) OrElse (e.KeyCode >= 96 AndAlso e.KeyCode <= 105) OrElse (e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) Then
        Else
            e.SuppressKeyPress = True
        End If

    End Sub

    '-------------------------------------------------------------------------------------------
    ' Gestisce l'evento TextChange per imporre il numeroi massimo alle porte DATA e alla porta della Macchina
    '-------------------------------------------------------------------------------------------
    Private Sub txtFTP_TextChanged(sender As Object, e As System.EventArgs) Handles txtFTP_Server_DATA.TextChanged, txtFTP_Port_DATA.TextChanged, txtFTP_Port.TextChanged, txtFTP_Username_DATA.TextChanged, txtFTP_Password_DATA.TextChanged, txtPercorsoFile_DATA.TextChanged
        Dim Testo As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Dim MaxPortNum As Integer
        Dim Valore As Long

        ' Empty or non-numeric text, e.g. from a paste, is left as it is. Long.TryParse takes long
        ' digit strings without overflow, and strings past the Long range simply fail the parse.
        If Testo.Text = String.Empty Then Exit Sub
        If Not Long.TryParse(Testo.Text, Valore) Then Exit Sub
        ' DATA boxes are capped at NumDATA and the fixed port at 9999. For example, 12345 typed
        ' into txtFTP_Port becomes "9999". That assignment raises TextChanged again, which finds
        ' the value in range and stops. The name test ignores case under Option Compare Text.
        MaxPortNum = NumDATA
        If Testo.Name = "txtFTP_Port" Then MaxPortNum = 9999
        If Valore > MaxPortNum Then Testo.Text = MaxPortNum.ToString

    End Sub

#End Region

End Class
