' Edits the device's WiFi and Ethernet settings in a dialog. On load the shared SPW_WiFi_* values
' are copied into the controls; when the DATA option is on, the address labels are then
' overwritten with values read live from the device over the serial port. The F1 to F5 edit
' handlers parse the current label and show an input dialog. Online, they write the new words to
' device registers through frmDebug.WriteAddress and read everything back; offline, they only
' update the label. The "= value" labels are the working state: OK copies them, the password boxes
' and the other controls back into the shared fields, while Cancel just closes, so register writes
' already sent stay on the device.
Imports System.IO.Ports

Public Class frmSPWConfig
    ''' <summary>
    ''' Holds the 19 values (indices 0 to 18) in read order: IP at 0-3, mask at 4-7, gateway at
    ''' 8-11, DNS at 12-15, and the port at 16-18. The port is read three times because the read
    ''' loop runs seven passes.
    ''' </summary>
    Private ValConfEth(18) As String

    'Attivazione tasti di scelta rapida tastiera
    Private Sub frmSPWConfig_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Lets F1 to F5 fire the same handlers as the edit buttons, passing the key event through
        ' as their EventArgs. F11 opens a help topic, and other keys return without action.
        Select Case e.KeyCode
            Case Keys.F1
                btnModifica_IP_Click(sender, e)
            Case Keys.F2
                btnModifica_Subnet_Click(sender, e)
            Case Keys.F3
                btnModifica_Gateway_Click(sender, e)
            Case Keys.F4
                btnModifica_DNSAddress_Click(sender, e)
            Case Keys.F5
                btnModifica_Port_Click(sender, e)
            Case Keys.F11
                'Mostra finestra Help su versioni superiori
                Try
                    ' A help failure is shown with the "[A]" suffix; the edit handlers use B to F,
                    ' so the letter shows which handler raised an error.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ShowEthernetPortConfiguration.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112) & " [A]", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case Else
                Exit Sub
        End Select
    End Sub

    'Caricamento form
    Private Sub frmSPWConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FlgOnLoad stays True while controls are filled, so rbDATAON_CheckedChanged and
        ' Controls_TextChanged return at once. Without it, setting rbDATAON here would trigger a
        ' second device read. The device read comes after CaricaConfigurazioneWiFi so live values
        ' replace the stored ones in the labels. If the read fails, the form closes.
        FlgOnLoad = True
        'Scelta icona logicpaint
        Me.Icon = SceltaIconaForm()

        'Abilita Eventi di default per le TextBox
        AggiungiEventiTextBox(txtPass_0)
        ' Each of the five 8-digit password group boxes gets the same focus, click, text and key
        ' handlers.
        AggiungiEventiTextBox(txtPass_1)
        AggiungiEventiTextBox(txtPass_2)
        AggiungiEventiTextBox(txtPass_3)
        AggiungiEventiTextBox(txtPass_4)

        'Aggiorna Testi sulla form
        AggiornaTestiSPWConfig()

        'Carica la configurazione WiFi
        CaricaConfigurazioneWiFi()

        'Legge i Dati da Serial Port, in caso di ERRORE la Form si Chiude
        If Not LeggiConfigurazione() Then Me.Close()

        'Eventi abilitati al Load terminato
        FlgOnLoad = False
    End Sub

    'Aggiorna Testi sulla form
    Private Sub AggiornaTestiSPWConfig()
        'Si aggiornano i testi della form in base alla lingua scelta
        Me.Text = ResourcesLang(1373)
        lblTitolo.Text = ResourcesLang(1373)
        btnAnnulla.Text = ResourcesLang(202)
        lblEnaWiFi.Text = ResourcesLang(215)
        lblDATA.Text = ResourcesLang(1376)
        lblMode.Text = ResourcesLang(1111)
        ' The F-key hints in the button captions match the keys handled in frmSPWConfig_KeyDown.
        btnModifica_IP.Text = ResourcesLang(100) & " " & "[F1]"
        btnModifica_Subnet.Text = ResourcesLang(100) & " " & "[F2]"
        btnModifica_Gateway.Text = ResourcesLang(100) & " " & "[F3]"
        btnModifica_DNSAddress.Text = ResourcesLang(100) & " " & "[F4]"
        btnModifica_Port.Text = ResourcesLang(100) & " " & "[F5]"
    End Sub

    'SPW Configuration [OK]
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saving only copies control values into the shared SPW_WiFi_* fields. Nothing is sent to
        ' the device from here.
        SalvaConfigurazioneWiFi()
        Me.Close()
    End Sub

    'SPW Configuration [ANNULLA]
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Closes without touching the shared fields. Edits made online were already written to the
        ' device by the edit handlers.
        Me.Close()
    End Sub

    'SPW Configuration [ON/OFF] Credenziali Modem
    Private Sub rbDATAON_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDATAON.CheckedChanged
        ' Runs both when rbDATAON becomes checked and when it becomes unchecked. Turning it on
        ' reads live values, and a failed read closes the form.
        If FlgOnLoad Then Exit Sub
        If rbDATAON.Checked Then
            'Provo a leggere i dati dal DATA in caso di ERRORE esco
            If Not LeggiConfigurazione() Then Me.Close()
        Else
            ' Turning DATA off shows the stored shared values again, replacing any labels filled
            ' from the device.
            lblValIPAddress.Text = "= " & SPW_WiFi_IP
            lblValSubnetMask.Text = "= " & SPW_WiFi_Mask
            lblValGateway.Text = "= " & SPW_WiFi_Gateway
            lblValDNSAddress.Text = "= " & SPW_WiFi_DNS
            lblValPort.Text = "= " & SPW_WiFi_Port
        End If
    End Sub

    'FUNZIONI DI GESTIONE UTILITA' CONTROLS

    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        ' The cast throws if a control other than a Krypton text box is passed, so only those
        ' boxes should be registered here.
        Dim ctl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(Ctrl, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        ' Click and GotFocus share one handler, so a mouse click also selects the whole group.
        AddHandler Ctrl.LostFocus, AddressOf Controls_LostFocus_Click
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ctrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Ctrl = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' Selecting all text on entry means typing replaces the whole 8-digit group instead of
        ' inserting into it.
        If Not Ctrl Is Nothing Then Ctrl.SelectAll()
    End Sub

    Private Sub Controls_LostFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ctrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Ctrl = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' On leaving, a group is left-padded with zeros to 8 digits, for example "123" becomes
        ' "00000123". This matches the padding used when saving.
        Ctrl.Text = Ctrl.Text.PadLeft(8, "0"c)
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        'Gestisce Utility TextBox del PC (Copia / Incolla)
        Dim Ctrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Ctrl = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        'Permetto la gestione dei tasti Copy / Paste
        If e.Control And ((e.KeyCode = Keys.C) Or (e.KeyCode = Keys.V)) Then Exit Sub

        ' Ctrl+C and Ctrl+V were let through above; every other Ctrl or Alt combination is
        ' swallowed.
        If e.Alt Or e.Control Then
            e.SuppressKeyPress = True
        End If

        ' Only top-row digits (key codes 48-57), numeric-pad digits (96-105) and the editing and
        ' navigation keys listed here are allowed. Any other key press is suppressed, so the
        ' groups hold decimal digits except for pasted text.
        If Not (e.KeyCode >= 48 AndAlso e.KeyCode <= 57) AndAlso Not (e.KeyCode >= 96 AndAlso e.KeyCode <= 105) _
        AndAlso e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.Delete AndAlso e.KeyCode <> Keys.Home _
        AndAlso e.KeyCode <> Keys.End AndAlso e.KeyCode <> Keys.Insert AndAlso e.KeyCode <> Keys.Left AndAlso e.KeyCode <> Keys.Right Then

            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ctrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Ctrl = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' The text is captured before an empty box is turned into "0", so the range check below
        ' tests the text as it was at this event.
        Dim StrApoggio As String = Ctrl.Text
        Dim LngValMinimo, LngValMassimo As Long

        'Gestisce i limiti di inserimento dei dati all'interno delle TextBox
        If FlgOnLoad Then Exit Sub

        Try
            ' Emptying a box puts "0" in it. That raises TextChanged again, and the nested call
            ' then sees "0".
            If Ctrl.Text = String.Empty Then Ctrl.Text = "0"
            LngValMinimo = 0
            ' The allowed range for a group is 0 to 99999999, the largest value that fits in 8
            ' digits.
            LngValMassimo = 99999999
        Catch EX As Exception
            LngValMassimo = 0
            MessageBox.Show(EX.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Dim Valore As Long
            ' Text that parses as a number is clamped. For example, pasting "123456789" makes it
            ' larger than 99999999, so the box becomes "99999999". Text that does not parse is
            ' left as it is.
            If Long.TryParse(StrApoggio, Valore) Then
                If Convert.ToInt64(StrApoggio) < LngValMinimo Then
                    Ctrl.Text = LngValMinimo.ToString.PadLeft(2, "0"c)
                End If
                If Convert.ToInt64(StrApoggio) > LngValMassimo Then
                    Ctrl.Text = LngValMassimo.ToString
                End If
            End If
        End Try
    End Sub

    Private Sub SalvaConfigurazioneWiFi()
        'Effettua il salvataggio delle credenziali WiFi
        SPW_WiFi_Enable = rbWiFiON.Checked
        SPW_WiFi_DATA = rbDATAON.Checked
        ' The combo indexes map to booleans: index 1 means True and any other index means False.
        ' CaricaConfigurazioneWiFi applies the reverse mapping.
        SPW_WiFi_Mode = (cmbMode.SelectedIndex = 1)
        SPW_WiFi_Safety = (cmbSafety.SelectedIndex = 1)

        'Viene inviato un numero di password multiplo a 40 Cifre 
        'Di seguito si possono individuare le 5 configurazioni
        SPW_WiFi_Pass = txtPass_0.Text.PadLeft(8, "0"c)
        ' The password is five groups of 8 digits, always 40 characters. For example, groups "12",
        ' "0", "5", "99999999" and "7" give "00000012" & "00000000" & "00000005" & "99999999" &
        ' "00000007".
        SPW_WiFi_Pass = SPW_WiFi_Pass & txtPass_1.Text.PadLeft(8, "0"c)
        SPW_WiFi_Pass = SPW_WiFi_Pass & txtPass_2.Text.PadLeft(8, "0"c)
        SPW_WiFi_Pass = SPW_WiFi_Pass & txtPass_3.Text.PadLeft(8, "0"c)
        SPW_WiFi_Pass = SPW_WiFi_Pass & txtPass_4.Text.PadLeft(8, "0"c)

        'Vengono effettuate le assegnazioni successive per l'invio dei parametri di configurazione
        SPW_WiFi_IP = lblValIPAddress.Text.Substring(2)
        ' Substring(2) drops the leading "= " that every value label carries. After a device read
        ' the octets may still contain the padding spaces added while parsing.
        SPW_WiFi_Mask = lblValSubnetMask.Text.Substring(2)
        SPW_WiFi_Gateway = lblValGateway.Text.Substring(2)
        SPW_WiFi_DNS = lblValDNSAddress.Text.Substring(2)
        SPW_WiFi_Port = lblValPort.Text.Substring(2)

        ' SSID and host name are copied as typed, with no padding or checks.
        SPW_WiFi_SSID = txtSSID.Text
        SPW_WiFi_HostName = txtHostName.Text
    End Sub

    Private Sub CaricaConfigurazioneWiFi()
        'Effettua il check e lo scaricamento delle credenziali WiFi parte SPW
        'Se stesse connettendosi al Database modem non dovrebbe fare niente
        'Ma nemmeno chiudersi.......

        rbWiFiON.Checked = SPW_WiFi_Enable
        ' Both radio buttons are set explicitly so exactly one of each pair is checked whatever
        ' their designer state.
        rbWiFiOFF.Checked = Not SPW_WiFi_Enable
        'Scarica lo stato di attivazione di Lettura Eth Data
        rbDATAON.Checked = SPW_WiFi_DATA
        rbDATAOff.Checked = Not SPW_WiFi_DATA

        ' A True flag selects index 1 and False selects index 0, as SalvaConfigurazioneWiFi
        ' expects.
        cmbMode.SelectedIndex = If(SPW_WiFi_Mode, 1, 0)
        cmbSafety.SelectedIndex = If(SPW_WiFi_Safety, 1, 0)
        'Carica le Password
        If SPW_WiFi_Pass.Length >= 40 Then
            ' A stored password of 40 or more characters is split into five 8-character groups,
            ' and anything after character 40 is ignored. A shorter string resets all groups to
            ' "00000000".
            txtPass_0.Text = SPW_WiFi_Pass.Substring(0, 8)
            txtPass_1.Text = SPW_WiFi_Pass.Substring(8, 8)
            txtPass_2.Text = SPW_WiFi_Pass.Substring(16, 8)
            txtPass_3.Text = SPW_WiFi_Pass.Substring(24, 8)
            txtPass_4.Text = SPW_WiFi_Pass.Substring(32, 8)
        Else
            txtPass_0.Text = "00000000"
            txtPass_1.Text = "00000000"
            txtPass_2.Text = "00000000"
            txtPass_3.Text = "00000000"
            txtPass_4.Text = "00000000"
        End If

        lblValIPAddress.Text = "= " & SPW_WiFi_IP
        ' The labels use the "= value" form that the edit handlers and SalvaConfigurazioneWiFi
        ' strip with Substring(2).
        lblValSubnetMask.Text = "= " & SPW_WiFi_Mask
        lblValGateway.Text = "= " & SPW_WiFi_Gateway
        lblValDNSAddress.Text = "= " & SPW_WiFi_DNS
        lblValPort.Text = "= " & SPW_WiFi_Port

        txtSSID.Text = SPW_WiFi_SSID
        txtHostName.Text = SPW_WiFi_HostName
    End Sub

    ''' <summary>
    ''' Reads the Ethernet registers from the device and fills the value labels and ValConfEth. It
    ''' returns True when DATA is off, or when every reply is accepted. It returns False after
    ''' showing a message when a reply is rejected or an exception occurs. The port is closed in
    ''' every case. Callers close the form on False.
    ''' </summary>
    Private Function LeggiConfigurazione() As Boolean
        Dim AddrETH As String
        Dim LabelTxEth As String
        Dim RispModem As String
        Dim Contatore As Integer
        'Risultato OK = true
        LeggiConfigurazione = True

        ' With DATA off there is nothing to read, so the labels keep the stored values.
        If rbDATAOff.Checked Then Return True

        Try

            ' FlgTx and FlgDebugRemoto are shared flags set the same way before every serial
            ' exchange in this form.
            FlgTx = 4
            FlgDebugRemoto = False

            ' BaudRateOnLine maps 0 to 9600, 2 to 38400, 3 to 115200, 4 to 230400 and 5 to 460800.
            ' Any other value, including 1, gives 19200. OpenSerialPort repeats this mapping, so
            ' both must change together.
            Select Case My.Settings.BaudRateOnLine
                Case = 0
                    SettingPort(9600)
                Case = 2
                    SettingPort(38400)
                Case = 3
                    SettingPort(115200)
                Case = 4
                    SettingPort(230400)
                Case = 5
                    SettingPort(460800)
                Case Else
                    SettingPort(19200)
            End Select

            ' Contatore is the running write index into ValConfEth. It reaches 19 when all seven
            ' passes succeed: 4 passes of 4 words plus 3 single words.
            Contatore = 0
            ' Passes 0 to 3 request four words each from 007C (124, IP), 0080 (128, mask), 0088
            ' (136, gateway) and 0084 (132, DNS). Passes 4, 5 and 6 each request one word from
            ' 0091 (145, port).
            For i As Integer = 0 To 6
                Select Case i
                    Case = 0 : AddrETH = "007C" : LabelTxEth = "00d" & AddrETH & "04" '007C Effettuo la lettura del DATA.124 124 pari
                    Case = 1 : AddrETH = "0080" : LabelTxEth = "00d" & AddrETH & "04" '0080 Effettuo la lettura del DATA.128 128 pari
                    Case = 2 : AddrETH = "0088" : LabelTxEth = "00d" & AddrETH & "04" '0088 Effettuo la lettura del DATA.136 136 pari
                    Case = 3 : AddrETH = "0084" : LabelTxEth = "00d" & AddrETH & "04" '0084 Effettuo la lettura del DATA.132 132 pari
                    Case Else
                        AddrETH = "0091" : LabelTxEth = "00d" & AddrETH & "01" '0091 Effettuo la lettura del DATA.145 145 dispari
                End Select

                ' The request frame is STX (Chr 2), the label "00d" + 4-digit hex address +
                ' 2-digit word count, then the checksum of that label, then ETX (Chr 3).
                AddrETH = Chr(2) & LabelTxEth & CalcolaCheck(LabelTxEth) & Chr(3)

                RispModem = SendString(AddrETH)

                ' A reply containing Chr(15) or shorter than 8 characters counts as a failure and
                ' stops the loop. Labels filled by earlier passes keep their new values.
                If Not RispModem.Contains(Chr(15)) AndAlso RispModem.Length >= 8 Then
                    Dim strapp(5) As String
                    'Ricevo 4 pacchetti da 4 bytes
                    'ZERO = IP ADDRESS
                    'UNO = SUBNET MASK
                    'DUE = GATEWAY 
                    'TRE = DNS ADDRESS
                    Select Case i
                        Case = 0
                            For W0 As Integer = 0 To 3
                                ' Word k is the 4 hex characters starting at 1 + 4k, skipping the
                                ' first reply character. For example "00C0" gives 192, which is
                                ' padded to "192" for the label and trimmed for ValConfEth. A
                                ' value such as 1 becomes "  1" in the label.
                                strapp(W0) = Convert.ToInt32(RispModem.Substring(1 + W0 * 4, 4), 16).ToString.PadLeft(3, " "c)
                                ValConfEth(Contatore) = strapp(W0).Trim()
                                Contatore = Contatore + 1
                            Next
                            lblValIPAddress.Text = "= " & strapp(0) & "." & strapp(1) & "." & strapp(2) & "." & strapp(3)
                        Case = 1
                            For W1 As Integer = 0 To 3
                                strapp(W1) = Convert.ToInt32(RispModem.Substring(1 + W1 * 4, 4), 16).ToString.PadLeft(3, " "c)
                                ValConfEth(Contatore) = strapp(W1).Trim()
                                Contatore = Contatore + 1
                            Next
                            lblValSubnetMask.Text = "= " & strapp(0) & "." & strapp(1) & "." & strapp(2) & "." & strapp(3)
                        Case = 2
                            For W2 As Integer = 0 To 3
                                strapp(W2) = Convert.ToInt32(RispModem.Substring(1 + W2 * 4, 4), 16).ToString.PadLeft(3, " "c)
                                ValConfEth(Contatore) = strapp(W2).Trim()
                                Contatore = Contatore + 1
                            Next
                            lblValGateway.Text = "= " & strapp(0) & "." & strapp(1) & "." & strapp(2) & "." & strapp(3)
                        Case = 3
                            For W3 As Integer = 0 To 3
                                strapp(W3) = Convert.ToInt32(RispModem.Substring(1 + W3 * 4, 4), 16).ToString.PadLeft(3, " "c)
                                ValConfEth(Contatore) = strapp(W3).Trim()
                                Contatore = Contatore + 1
                            Next
                            lblValDNSAddress.Text = "= " & strapp(0) & "." & strapp(1) & "." & strapp(2) & "." & strapp(3)
                        Case Else
                            ' The port is one word at character 1, shown without padding.
                            strapp(0) = Convert.ToInt32(RispModem.Substring(1, 4), 16).ToString
                            ValConfEth(Contatore) = strapp(0).Trim()
                            Contatore = Contatore + 1
                            lblValPort.Text = "= " & strapp(0)
                    End Select
                Else
                    ' Assigning the function name sets the return value. The loop exits at once,
                    ' and the failure message is shown below.
                    LeggiConfigurazione = False
                    Exit For
                End If
            Next

            ' Only the reply-rejection path reaches this message; exceptions get their own message
            ' in the Catch.
            If LeggiConfigurazione = False Then
                MessageBox.Show(ResourcesLang(1283) & vbCrLf & ResourcesLang(112), ResourcesLang(1282), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Any exception, such as a short reply making Substring fail or a bad hex digit, also
            ' returns False with the exception text.
            LeggiConfigurazione = False
            MessageBox.Show(ResourcesLang(1283) & vbCrLf & ex.Message, ResourcesLang(1282), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Chiude la connessione
            ChiudiCom()
        End Try
    End Function

    ''' <summary>
    ''' Pre-fills the four octet boxes from the current label and shows the dialog. The code treats
    ''' a non-empty Risposta as confirmation and takes the octets from Risp_ETH(0) to Risp_ETH(3).
    ''' </summary>
    Private Sub btnModifica_IP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifica_IP.Click
        'Permette la modifica dell'indirizzo IP Address [ F1 ]
        Dim ptr0 As Integer
        Dim ptr1 As Integer

        Try

            frmIP_Address.Text = "IP Address"

            ptr0 = lblValIPAddress.Text.IndexOf(".", 0)

            frmIP_Address.txtIPAddr0.Text = If(ptr0 > 0, lblValIPAddress.Text.Substring(2, ptr0 - 2), "0")

            ptr1 = lblValIPAddress.Text.IndexOf(".", ptr0 + 1)

            frmIP_Address.txtIPAddr1.Text = If(ptr1 > 0, lblValIPAddress.Text.Substring(ptr0 + 1, ptr1 - ptr0 - 1), "0")

            ptr0 = lblValIPAddress.Text.IndexOf(".", ptr1 + 1)

            frmIP_Address.txtIPAddr2.Text = If(ptr0 > 0, lblValIPAddress.Text.Substring(ptr1 + 1, ptr0 - ptr1 - 1), "0")

            frmIP_Address.txtIPAddr3.Text = lblValIPAddress.Text.Substring(ptr0 + 1)

            ' The dialog is modal, and Risposta and Risp_ETH are read only after it closes.
            frmIP_Address.ShowDialog()

            If Risposta <> String.Empty Then

                'Utilizzo WiFi Credenziali On-Line
                If rbDATAON.Checked Then
                    'RISPOSTA PRESENTE
                    'Qui l'utente intende modificare l'ETH Address IP Address a parte SPW
                    FlgTx = 4
                    FlgDebugRemoto = False

                    ' Online, the IP is written as four words to DATA.124 to DATA.127, one octet
                    ' per word. All registers are then read back so the labels show what the
                    ' device actually holds, and a failed read-back closes the form.
                    OpenSerialPort()

                    'Effettua la scrittura sul modem dell'indirizzo richiesto
                    'L'indirizzo IP è composto da 4 WORD che vanno impostate 
                    frmDebug.WriteAddress("DATA.124", "WORD_WIDE", Risp_ETH(0)) '.......124..ok..(#table#1,1#)
                    frmDebug.WriteAddress("DATA.125", "WORD_WIDE", Risp_ETH(1)) '.......125..ok..(#table#2,1#)
                    frmDebug.WriteAddress("DATA.126", "WORD_WIDE", Risp_ETH(2)) '.......126..ok..(#table#3,1#)
                    frmDebug.WriteAddress("DATA.127", "WORD_WIDE", Risp_ETH(3)) '.......127..ok..(#table#4,1#)

                    'Rieffettua la lettura dei valori appena inseriti
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    'Off-Line
                    lblValIPAddress.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                End If
            End If
            ' Exit Sub inside Try still runs the Finally block, so the port is closed on success
            ' too.
            Exit Sub
        Catch ex As Exception
            ' Online errors close the port and are handed to the shared debug fields
            ' (MessaggioDebug, TitoloDebug, FlgStartDebug) instead of a message box. Offline
            ' errors are shown directly.
            If rbDATAON.Checked Then
                ChiudiCom()
                MessaggioDebug = ex.Message
                TitoloDebug = ResourcesLang(112) & " [B]"
                FlgStartDebug = False
            Else
                MessageBox.Show(ex.Message, ResourcesLang(112) & " [B]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            ' ChiudiCom runs again here even after the Catch or after LeggiConfigurazione has
            ' already closed the port.
            If rbDATAON.Checked Then
                ChiudiCom()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the IP editor, for the subnet mask label. Online it writes DATA.128 to DATA.131
    ''' and reports errors with "[C]".
    ''' </summary>
    Private Sub btnModifica_Subnet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifica_Subnet.Click
        'Permette la modifica della Subnet Mask [ F2 ]
        Dim ptr0 As Integer
        Dim ptr1 As Integer

        Try

            frmIP_Address.Text = "Subnet Mask"

            ptr0 = lblValSubnetMask.Text.IndexOf(".", 0)

            frmIP_Address.txtIPAddr0.Text = If(ptr0 > 0, lblValSubnetMask.Text.Substring(2, ptr0 - 2), "0")

            ptr1 = lblValSubnetMask.Text.IndexOf(".", ptr0 + 1)

            frmIP_Address.txtIPAddr1.Text = If(ptr1 > 0, lblValSubnetMask.Text.Substring(ptr0 + 1, ptr1 - ptr0 - 1), "0")

            ptr0 = lblValSubnetMask.Text.IndexOf(".", ptr1 + 1)

            frmIP_Address.txtIPAddr2.Text = If(ptr0 > 0, lblValSubnetMask.Text.Substring(ptr1 + 1, ptr0 - ptr1 - 1), "0")

            frmIP_Address.txtIPAddr3.Text = lblValSubnetMask.Text.Substring(ptr0 + 1)

            frmIP_Address.ShowDialog()

            If Risposta <> String.Empty Then

                'Utilizzo WiFi Credenziali On-Line
                If rbDATAON.Checked Then
                    'RISPOSTA PRESENTE
                    'Qui l'utente intende modificare l'ETH Address Subnet Mask a parte SPW
                    FlgTx = 4
                    FlgDebugRemoto = False

                    OpenSerialPort()

                    'Effettua la scrittura sul modem dell'indirizzo richiesto
                    'L'indirizzo Mask è composto da 4 WORD che vanno impostate 
                    frmDebug.WriteAddress("DATA.128", "WORD_WIDE", Risp_ETH(0)) '.......128..ok..(#table#1,5#)
                    frmDebug.WriteAddress("DATA.129", "WORD_WIDE", Risp_ETH(1)) '.......129..ok..(#table#2,5#)
                    frmDebug.WriteAddress("DATA.130", "WORD_WIDE", Risp_ETH(2)) '.......130..ok..(#table#3,5#)
                    frmDebug.WriteAddress("DATA.131", "WORD_WIDE", Risp_ETH(3)) '.......131..ok..(#table#4,5#)

                    'Rieffettua la lettura dei valori appena inseriti
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    'Off-Line
                    lblValSubnetMask.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                End If
            End If

            Exit Sub
        Catch ex As Exception
            If rbDATAON.Checked Then
                ChiudiCom()
                MessaggioDebug = ex.Message
                TitoloDebug = ResourcesLang(112) & " [C]"
                FlgStartDebug = False
            Else
                MessageBox.Show(ex.Message, ResourcesLang(112) & " [C]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            If rbDATAON.Checked Then
                ChiudiCom()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the IP editor, for the gateway label. Online it writes DATA.136 to DATA.139 and
    ''' reports errors with "[D]".
    ''' </summary>
    Private Sub btnModifica_Gateway_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifica_Gateway.Click
        'Permette la modifica della Gateway [ F3 ]
        Dim ptr0 As Integer
        Dim ptr1 As Integer

        Try

            frmIP_Address.Text = "Gateway"

            ptr0 = lblValGateway.Text.IndexOf(".", 0)

            frmIP_Address.txtIPAddr0.Text = If(ptr0 > 0, lblValGateway.Text.Substring(2, ptr0 - 2), "0")

            ptr1 = lblValGateway.Text.IndexOf(".", ptr0 + 1)

            frmIP_Address.txtIPAddr1.Text = If(ptr1 > 0, lblValGateway.Text.Substring(ptr0 + 1, ptr1 - ptr0 - 1), "0")

            ptr0 = lblValGateway.Text.IndexOf(".", ptr1 + 1)

            frmIP_Address.txtIPAddr2.Text = If(ptr0 > 0, lblValGateway.Text.Substring(ptr1 + 1, ptr0 - ptr1 - 1), "0")

            frmIP_Address.txtIPAddr3.Text = lblValGateway.Text.Substring(ptr0 + 1)

            frmIP_Address.ShowDialog()

            If Risposta <> String.Empty Then

                'Utilizzo WiFi Credenziali On-Line
                If rbDATAON.Checked Then
                    'RISPOSTA PRESENTE
                    'Qui l'utente intende modificare l'ETH Address Gateway a parte SPW
                    FlgTx = 4
                    FlgDebugRemoto = False

                    OpenSerialPort()

                    'Effettua la scrittura sul modem dell'indirizzo richiesto
                    'L'indirizzo Gateway è composto da 4 WORD che vanno impostate 
                    frmDebug.WriteAddress("DATA.136", "WORD_WIDE", Risp_ETH(0)) '.......136..ok..(#table#1,9#)
                    frmDebug.WriteAddress("DATA.137", "WORD_WIDE", Risp_ETH(1)) '.......137..ok..(#table#2,9#)
                    frmDebug.WriteAddress("DATA.138", "WORD_WIDE", Risp_ETH(2)) '.......138..ok..(#table#3,9#)
                    frmDebug.WriteAddress("DATA.139", "WORD_WIDE", Risp_ETH(3)) '.......139..ok..(#table#4,9#)

                    'Rieffettua la lettura dei valori appena inseriti
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    'Off-Line
                    lblValGateway.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                End If
            End If

            Exit Sub
        Catch ex As Exception
            If rbDATAON.Checked Then
                ChiudiCom()
                MessaggioDebug = ex.Message
                TitoloDebug = ResourcesLang(112) & " [D]"
                FlgStartDebug = False
            Else
                MessageBox.Show(ex.Message, ResourcesLang(112) & " [D]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            If rbDATAON.Checked Then
                ChiudiCom()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the IP editor, for the DNS label. Online it writes DATA.132 to DATA.135 and
    ''' reports errors with "[E]".
    ''' </summary>
    Private Sub btnModifica_DNSAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifica_DNSAddress.Click
        'Permette la modifica della DNS [ F4 ]
        Dim ptr0 As Integer
        Dim ptr1 As Integer

        Try

            frmIP_Address.Text = "DNS Address"

            ptr0 = lblValDNSAddress.Text.IndexOf(".", 0)

            frmIP_Address.txtIPAddr0.Text = If(ptr0 > 0, lblValDNSAddress.Text.Substring(2, ptr0 - 2), "0")

            ptr1 = lblValDNSAddress.Text.IndexOf(".", ptr0 + 1)

            frmIP_Address.txtIPAddr1.Text = If(ptr1 > 0, lblValDNSAddress.Text.Substring(ptr0 + 1, ptr1 - ptr0 - 1), "0")

            ptr0 = lblValDNSAddress.Text.IndexOf(".", ptr1 + 1)

            frmIP_Address.txtIPAddr2.Text = If(ptr0 > 0, lblValDNSAddress.Text.Substring(ptr1 + 1, ptr0 - ptr1 - 1), "0")

            frmIP_Address.txtIPAddr3.Text = lblValDNSAddress.Text.Substring(ptr0 + 1)

            frmIP_Address.ShowDialog()

            If Risposta <> String.Empty Then

                'Utilizzo WiFi Credenziali On-Line
                If rbDATAON.Checked Then
                    'RISPOSTA PRESENTE
                    'Qui l'utente intende modificare l'ETH Address DNS Address a parte SPW
                    FlgTx = 4
                    FlgDebugRemoto = False

                    OpenSerialPort()

                    'Effettua la scrittura sul modem dell'indirizzo richiesto
                    'L'indirizzo DNS è composto da 4 WORD che vanno impostate 
                    frmDebug.WriteAddress("DATA.132", "WORD_WIDE", Risp_ETH(0)) '.......132..ok..(#table#1,13#)
                    frmDebug.WriteAddress("DATA.133", "WORD_WIDE", Risp_ETH(1)) '.......133..ok..(#table#2,13#)
                    frmDebug.WriteAddress("DATA.134", "WORD_WIDE", Risp_ETH(2)) '.......134..ok..(#table#3,13#)
                    frmDebug.WriteAddress("DATA.135", "WORD_WIDE", Risp_ETH(3)) '.......135..ok..(#table#4,13#)

                    'Rieffettua la lettura dei valori appena inseriti
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    'Off-Line
                    lblValDNSAddress.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            If rbDATAON.Checked Then
                ChiudiCom()
                MessaggioDebug = ex.Message
                TitoloDebug = ResourcesLang(112) & " [E]"
                FlgStartDebug = False
            Else
                MessageBox.Show(ex.Message, ResourcesLang(112) & " [E]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            If rbDATAON.Checked Then
                ChiudiCom()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Edits the port through the single-value request dialog, not the four-octet dialog. Online it
    ''' writes one word to DATA.145 and reads back.
    ''' </summary>
    Private Sub btnModifica_Port_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifica_Port.Click
        'Permette la modifica del Port [ F5 ]

        Try

            ImgBackRichiesta = 26
            FlgOK = False
            'Valore Richiesto
            frmRichiesta.lblRichiesta.Text = ResourcesLang(400) & " : "
            frmRichiesta.Text = "Port"
            ' The prefill strips "= " from the label, and MaxLength 3 limits entry to three
            ' characters.
            frmRichiesta.txtRisposta.Text = lblValPort.Text.Substring(2)
            frmRichiesta.txtRisposta.MaxLength = 3

            frmRichiesta.ShowDialog()

            ' A non-empty answer is converted to Integer and capped at 255, so "300" is stored as
            ' "255". A non-numeric answer makes the conversion throw and ends in the Catch with
            ' "[F]".
            If Risposta <> String.Empty Then

                'Antimanomissione
                If CType(Risposta, Integer) > 255 Then Risposta = "255"

                'Utilizzo WiFi Credenziali On-Line
                If rbDATAON.Checked Then
                    'RISPOSTA PRESENTE
                    'Qui l'utente intende modificare l'ETH Address Port a parte SPW
                    FlgTx = 4
                    FlgDebugRemoto = False

                    ' The port is opened before the DATA.145 write, and LeggiConfigurazione's own
                    ' Finally closes it after the read-back.
                    OpenSerialPort()

                    'Effettua la scrittura sul modem dell'indirizzo richiesto
                    'L'indirizzo PORT è composto da 1 WORD che va impostato 
                    frmDebug.WriteAddress("DATA.145", "WORD_WIDE", CType(Risposta, Long)) '.......145..ok..(#table#1,17#)
                    'Rieffettua la lettura dei valori appena inseriti
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    'Off-Line
                    lblValPort.Text = "= " & Risposta
                End If
            End If

            Exit Sub
        Catch ex As Exception
            If rbDATAON.Checked Then
                ChiudiCom()
                MessaggioDebug = ex.Message
                TitoloDebug = ResourcesLang(112) & " [F]"
                FlgStartDebug = False
            Else
                MessageBox.Show(ex.Message, ResourcesLang(112) & " [F]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            If rbDATAON.Checked Then
                ChiudiCom()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Configures and opens ComRS232 for the edit handlers' writes, using the same baud mapping as
    ''' LeggiConfigurazione.
    ''' </summary>
    Private Sub OpenSerialPort()
        ' Every caller sets FlgDebugRemoto to False just before calling, so the port is set up on
        ' each call from this form.
        If Not FlgDebugRemoto Then
            'Secondo IPAddresso COM
            Select Case My.Settings.BaudRateOnLine
                Case = 0
                    SettingPort(9600)
                Case = 2
                    SettingPort(38400)
                Case = 3
                    SettingPort(115200)
                Case = 4
                    SettingPort(230400)
                Case = 5
                    SettingPort(460800)
                Case Else
                    SettingPort(19200)
            End Select

            ' The read timeout is 3000 ms when FlgModemConnesso is set and 1000 ms otherwise.
            ComRS232.ReadTimeout = If(FlgModemConnesso, 3000, 1000)

            ' Opening only when closed avoids the exception that opening an already-open
            ' SerialPort raises.
            If Not ComRS232.IsOpen Then
                ComRS232.Open()
            End If
        End If
    End Sub
End Class
