' Lets the user view and edit a WiFi/BLE configuration that is held in shared WiFi_* variables. On
' load, those variables are copied into the controls. OK copies the controls back and Cancel
' leaves the variables as they were. Each address or port edit opens a shared dialog
' (frmIP_Address or frmRichiesta) and afterwards reads the result from Risposta and Risp_ETH. When
' rbDATAON is checked, the new value is written through frmDebug.WriteAddress and
' LeggiConfigurazione reads every field back to refresh the labels; otherwise only the label
' changes until OK. FlgOnLoad mutes the change handlers while the form fills itself, and Option
' Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Public Class frmWiFiConfig

    ''' <summary>
    ''' F1 to F5 call the same handlers as the five edit buttons, which is why
    ''' AggiornaTestiWiFiConfig appends those key names to the button captions. The form, not a
    ''' button, is passed on as sender.
    ''' </summary>
    Private Sub frmWiFiConfig_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F1
                Call btnModifica_IP_Click(sender, e)
                Exit Select
            Case Keys.F2
                Call btnModifica_Subnet_Click(sender, e)
                Exit Select
            Case Keys.F3
                Call btnModifica_Gateway_Click(sender, e)
                Exit Select
            Case Keys.F4
                Call btnModifica_DNSAddress_Click(sender, e)
                Exit Select
            Case Keys.F5
                Call btnModifica_Port_Click(sender, e)
                Exit Select
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ShowEthernetPortConfiguration.htm")
                Catch ex As Exception
                    ' The bracketed letter in the caption tells the error sites apart: A here,
                    ' then B to F in the five edit handlers.
                    MessageBox.Show(ex.Message, ResourcesLang(112) & " [A]", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Filled by LeggiConfigurazione through the counter c. Steps 0 to 3 store four values each and
    ''' steps 4, 5 and 6 store one each, so 16 + 3 = 19 values exactly fill indexes 0..18.
    ''' </summary>
    Dim ValConfEth(18) As String

    Private Sub frmWiFiConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Must be set before CaricaConfigurazioneWiFi assigns Text and Checked. Otherwise
        ' Controls_TextChanged and rbDATAON_CheckedChanged would react to the loaded values as if
        ' the user had typed them.
        FlgOnLoad = True       ' non far scattare l'evento quando carica il form
        Me.Icon = SceltaIconaForm()

        ' Only the five password blocks and the timeout get the digit filter and range clamp;
        ' txtSSID and txtHostName accept free text.
        AggiungiEventiTextBox(txtPass_0)
        AggiungiEventiTextBox(txtPass_1)
        AggiungiEventiTextBox(txtPass_2)
        AggiungiEventiTextBox(txtPass_3)
        AggiungiEventiTextBox(txtPass_4)
        AggiungiEventiTextBox(txtTCPserverTimeout)

        ' Captions are set before the values are loaded; both run while FlgOnLoad is still True.
        AggiornaTestiWiFiConfig()
        CaricaConfigurazioneWiFi()

        FlgOnLoad = False

    End Sub

    ''' <summary>
    ''' Every caption is looked up by index in ResourcesLang, so the form follows the selected
    ''' language. The F-key suffixes must stay in step with the Select Case in
    ''' frmWiFiConfig_KeyDown.
    ''' </summary>
    Private Sub AggiornaTestiWiFiConfig()

        Me.Text = ResourcesLang(1373)
        lblTitolo.Text = ResourcesLang(1373)

        btnAnnulla.Text = ResourcesLang(202)
        lblEnaWiFi.Text = ResourcesLang(215) & " WiFi"
        lblEnaBLE.Text = ResourcesLang(215) & " BLE "

        lblDATA.Text = ResourcesLang(1376)
        lblMode.Text = ResourcesLang(1111)

        btnModifica_IP.Text = ResourcesLang(100) & " [F1]"
        btnModifica_Subnet.Text = ResourcesLang(100) & " [F2]"
        btnModifica_Gateway.Text = ResourcesLang(100) & " [F3]"
        btnModifica_DNSAddress.Text = ResourcesLang(100) & " [F4]"
        btnModifica_Port.Text = ResourcesLang(100) & " [F5]"

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Copies into the shared variables only on OK. Cancel discards label edits made in
        ' DATA-off mode, but values already written with WriteAddress in DATA-on mode stay
        ' written.
        SalvaConfigurazioneWiFi()
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub rbDATAON_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDATAON.CheckedChanged

        If FlgOnLoad Then Exit Sub ' non far scattare l'evento quando carica il form

    End Sub

    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)

        ' CType throws InvalidCastException if the control is not a KryptonTextBox. Each call adds
        ' the handlers again, so calling it twice on one box would fire every handler twice.
        Dim MyText As KryptonTextBox = CType(Ctrl, KryptonTextBox)
        AddHandler Ctrl.LostFocus, AddressOf Controls_LostFocus_Click
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        ' A mouse click is routed to the same handler as gaining focus.
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown

    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyText As KryptonTextBox = CType(sender, KryptonTextBox)
    End Sub

    Private Sub Controls_LostFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim MyText As KryptonTextBox = CType(sender, KryptonTextBox)

        ' The timeout box is left as typed, while each password block is zero-filled to 8
        ' characters. For example "123" becomes "00000123", and longer text is not cut.
        If MyText.Name = "txtTCPserverTimeout" Then

        Else
            ' Assigning Text raises Controls_TextChanged again, so the padded value also passes
            ' through the range clamp.
            MyText.Text = MyText.Text.PadLeft(8, "0"c)
        End If
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim MyText As KryptonTextBox = CType(sender, KryptonTextBox)

        ' Ctrl+C and Ctrl+V pass through untouched. Every other Alt or Ctrl combination is
        ' suppressed, and plain keys are limited to the digit row, the numeric keypad and the
        ' listed editing and navigation keys. Pasted text is not filtered here.
        If (e.Control) And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
        Else
            If e.Alt Or e.Control Then e.SuppressKeyPress = True
            If ((e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) _
                    AndAlso (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) _
                    AndAlso e.KeyCode <> Keys.Back _
                    AndAlso e.KeyCode <> Keys.Delete _
                    AndAlso e.KeyCode <> Keys.Home _
                    AndAlso e.KeyCode <> Keys.End _
                    AndAlso e.KeyCode <> Keys.Insert _
                    AndAlso e.KeyCode <> Keys.Left _
                    AndAlso e.KeyCode <> Keys.Right) Then
                e.SuppressKeyPress = True
            End If
        End If

    End Sub

    Private Sub Controls_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Clamps the box to 0..65535 for the timeout and 0..99999999 for a password block, the
        ' largest 8-digit number, which keeps every block within the 8 characters that
        ' SalvaConfigurazioneWiFi and CaricaConfigurazioneWiFi expect.
        Dim ValMax, ValMin As Long
        Dim MyText As KryptonTextBox = CType(sender, KryptonTextBox)
        ' Captured before the empty-to-"0" substitution, so the Finally block checks what the user
        ' actually produced.
        Dim NuovoValore As String = MyText.Text

        ' The guard sits after the Text read, so loading still reads the box but never rewrites
        ' it.
        If FlgOnLoad Then Exit Sub ' non far scattare l'evento quando carica il form

        Try
            ' Setting "0" re-enters this handler, and that nested call sees an in-range value. The
            ' outer call's NuovoValore is still empty, so its TryParse fails and it changes
            ' nothing more.
            If MyText.Text = String.Empty Then MyText.Text = "0"
            ValMin = 0

            If MyText.Name = "txtTCPserverTimeout" Then
                ValMax = 65535

            Else
                ValMax = 99999999
            End If

        Catch ex As Exception
            ' If the Try block fails, ValMax 0 makes the Finally block force any positive value to
            ' "0".
            ValMax = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Dim Valore As Long
            ' Text that does not parse as Long, such as pasted letters, is left as it is.
            ' Out-of-range numbers are replaced, for example "70000" in the timeout becomes
            ' "65535" and a pasted "-5" becomes "0". The replacement re-enters this handler with
            ' an in-range value, which then stops.
            If Long.TryParse(NuovoValore, Valore) Then
                If Convert.ToInt64(NuovoValore) < ValMin Then MyText.Text = ValMin.ToString
                If Convert.ToInt64(NuovoValore) > ValMax Then MyText.Text = ValMax.ToString
            End If
        End Try

    End Sub

    Private Sub SalvaConfigurazioneWiFi()

        WiFi_Enable_WiFi = rbWiFiON.Checked
        WiFi_Enable_BLE = rbBLEON.Checked
        WiFi_DATA = rbDATAON.Checked
        ' SelectedIndex -1 (no selection) counts the same as index 0, giving False.
        WiFi_Mode = (cmbMode.SelectedIndex = 1)   '0=Mini AP 1=Station
        WiFi_Safety = (cmbSafety.SelectedIndex = 1)   '0=WEP 1=None
        ' Builds the password from five 8-character blocks, each zero-filled on the left, so "12"
        ' in a box contributes "00000012" and the whole string is normally 40 characters long.
        WiFi_Pass = txtPass_0.Text.PadLeft(8, "0"c)
        WiFi_Pass &= txtPass_1.Text.PadLeft(8, "0"c)
        WiFi_Pass &= txtPass_2.Text.PadLeft(8, "0"c)
        WiFi_Pass &= txtPass_3.Text.PadLeft(8, "0"c)
        WiFi_Pass &= txtPass_4.Text.PadLeft(8, "0"c)
        ' Substring(2) drops the "= " prefix that CaricaConfigurazioneWiFi and the edit handlers
        ' put on every value label. A label shorter than two characters would throw here.
        WiFi_IP = lblValIPAddress.Text.Substring(2)
        WiFi_Mask = lblValSubnetMask.Text.Substring(2)
        WiFi_Gateway = lblValGateway.Text.Substring(2)
        WiFi_DNS = lblValDNSAddress.Text.Substring(2)
        WiFi_Port = lblValPort.Text.Substring(2)
        WiFi_SSID = txtSSID.Text
        WiFi_HostName = txtHostName.Text
        ' The timeout is stored as text, not converted to a number.
        WiFi_TCPserverTimeout = txtTCPserverTimeout.Text

    End Sub

    Private Sub CaricaConfigurazioneWiFi()

        ' Both radio buttons of each pair are set explicitly, so exactly one of them is checked
        ' whatever was selected in the designer.
        rbWiFiON.Checked = WiFi_Enable_WiFi
        rbWiFiOFF.Checked = Not WiFi_Enable_WiFi

        rbBLEON.Checked = WiFi_Enable_BLE
        rbBLEOFF.Checked = Not WiFi_Enable_BLE

        rbDATAON.Checked = WiFi_DATA
        rbDATAOff.Checked = Not WiFi_DATA

        cmbMode.SelectedIndex = If(WiFi_Mode, 1, 0)
        cmbSafety.SelectedIndex = If(WiFi_Safety, 1, 0)

        ' A stored password shorter than 40 characters shows as five zero blocks, and characters
        ' beyond position 40 are ignored. Each block is the 8-character slice at offset 0, 8, 16,
        ' 24 or 32.
        If WiFi_Pass.Length >= 40 Then
            txtPass_0.Text = WiFi_Pass.Substring(0, 8)
            txtPass_1.Text = WiFi_Pass.Substring(8, 8)
            txtPass_2.Text = WiFi_Pass.Substring(16, 8)
            txtPass_3.Text = WiFi_Pass.Substring(24, 8)
            txtPass_4.Text = WiFi_Pass.Substring(32, 8)

        Else
            txtPass_0.Text = "00000000"
            txtPass_1.Text = "00000000"
            txtPass_2.Text = "00000000"
            txtPass_3.Text = "00000000"
            txtPass_4.Text = "00000000"

        End If

        ' The "= " prefix is part of the format: SalvaConfigurazioneWiFi strips it with
        ' Substring(2), and the edit handlers start the first octet at index 2.
        lblValIPAddress.Text = "= " & WiFi_IP
        lblValSubnetMask.Text = "= " & WiFi_Mask
        lblValGateway.Text = "= " & WiFi_Gateway
        lblValDNSAddress.Text = "= " & WiFi_DNS
        lblValPort.Text = "= " & WiFi_Port

        txtSSID.Text = WiFi_SSID
        txtHostName.Text = WiFi_HostName
        txtTCPserverTimeout.Text = WiFi_TCPserverTimeout

    End Sub

    ''' <summary>
    ''' Reads IP, mask, gateway, DNS and port back over the serial link and rewrites the five value
    ''' labels. It returns True at once, without any I/O, when rbDATAOff is checked. It returns
    ''' False on a rejected reply or an exception, after showing a message, and the edit handlers
    ''' close the form in that case.
    ''' </summary>
    Private Function LeggiConfigurazione() As Boolean

        Dim RisOK As Boolean = True

        If rbDATAOff.Checked Then Return True

        Try
            FlgTx = 4
            FlgRemote = False

            ' Index 0 selects 9600, 2 selects 38400, 3 selects 115200, 4 selects 230400 and 5
            ' selects 460800. Any other value, index 1 included, falls back to 19200.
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

            Dim c As Integer = 0
            For i = 0 To 6

                Dim Cmd, CmdEnq As String
                ' The addresses match the registers the edit handlers write: hex 007C is 124 (IP,
                ' DATA.124..127), 0080 is 128 (mask), 0088 is 136 (gateway), 0084 is 132 (DNS) and
                ' 0091 is 145 (port). The first four ask for "04" words and the port asks for
                ' "01". Case Else covers i = 4, 5 and 6, so the port request is sent three times
                ' and fills three slots.
                Select Case i
                    Case 0
                        Cmd = "007C"
                        CmdEnq = "00d" & Cmd & "04"
                    Case 1
                        Cmd = "0080"
                        CmdEnq = "00d" & Cmd & "04"
                    Case 2
                        Cmd = "0088"
                        CmdEnq = "00d" & Cmd & "04"
                    Case 3
                        Cmd = "0084"
                        CmdEnq = "00d" & Cmd & "04"
                    Case Else
                        Cmd = "0091"
                        CmdEnq = "00d" & Cmd & "01"
                End Select

                ' Frames the request as STX (0x02), then the payload such as "00d007C04", then
                ' CalcolaCheck of that payload, then ETX (0x03).
                Cmd = Convert.ToChar(&H2).ToString & CmdEnq & CalcolaCheck(CmdEnq) & Convert.ToChar(&H3).ToString
                Dim Stringa As String = SendString(Cmd)

                ' A reply is accepted only if it has no 0x0F character and is at least 8
                ' characters long. A reply of 8 to 16 characters still makes the four-word parse
                ' below throw, and the Catch then returns False.
                If Not Stringa.Contains(Convert.ToChar(&HF).ToString) AndAlso Stringa.Length >= 8 Then
                Else
                    RisOK = False
                    Exit For
                End If

                Dim PuntáLista(5) As String
                Select Case i
                    Case 0
                        For k = 0 To 3
                            ' Word k is the 4 hex digits starting at index 1 + 4k, skipping the
                            ' first reply character. For example "00C0" gives 192 and "0001" gives
                            ' "  1", padded to width 3. The label therefore shows padded octets,
                            ' while ValConfEth keeps them trimmed.
                            PuntáLista(k) = Convert.ToInt32(Stringa.Substring(1 + k * 4, 4), 16).ToString.PadLeft(3)
                            ValConfEth(c) = PuntáLista(k).Trim
                            c += 1
                        Next
                        lblValIPAddress.Text = "= " & PuntáLista(0) & "." & PuntáLista(1) & "." & PuntáLista(2) & "." & PuntáLista(3)

                    Case 1
                        For k = 0 To 3
                            PuntáLista(k) = Convert.ToInt32(Stringa.Substring(1 + k * 4, 4), 16).ToString.PadLeft(3)
                            ValConfEth(c) = PuntáLista(k).Trim
                            c += 1
                        Next
                        lblValSubnetMask.Text = "= " & PuntáLista(0) & "." & PuntáLista(1) & "." & PuntáLista(2) & "." & PuntáLista(3)

                    Case 2
                        For k = 0 To 3
                            PuntáLista(k) = Convert.ToInt32(Stringa.Substring(1 + k * 4, 4), 16).ToString.PadLeft(3)
                            ValConfEth(c) = PuntáLista(k).Trim
                            c += 1
                        Next
                        lblValGateway.Text = "= " & PuntáLista(0) & "." & PuntáLista(1) & "." & PuntáLista(2) & "." & PuntáLista(3)

                    Case 3
                        For k = 0 To 3
                            PuntáLista(k) = Convert.ToInt32(Stringa.Substring(1 + k * 4, 4), 16).ToString.PadLeft(3)
                            ValConfEth(c) = PuntáLista(k).Trim
                            c += 1
                        Next
                        lblValDNSAddress.Text = "= " & PuntáLista(0) & "." & PuntáLista(1) & "." & PuntáLista(2) & "." & PuntáLista(3)

                    Case Else
                        '   .145=Port
                        PuntáLista(0) = Convert.ToInt32(Stringa.Substring(1, 4), 16).ToString
                        ValConfEth(c) = PuntáLista(0).Trim
                        c += 1
                        lblValPort.Text = "= " & PuntáLista(0)

                End Select
            Next

            ' Covers a rejected reply, which ends the loop without an exception.
            If Not RisOK Then
                MessageBox.Show(ResourcesLang(1283) & vbCrLf & ResourcesLang(112), ResourcesLang(1282), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            RisOK = False
            MessageBox.Show(ResourcesLang(1283) & vbCrLf & ex.Message, ResourcesLang(1282), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success, on a rejected reply and on an exception alike.
            ChiudiCom()
        End Try

        Return RisOK

    End Function

    Private Sub btnModifica_IP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_IP.Click

        Try

            '   IP Address
            frmIP_Address.lblTitolo.Text = "IP Address"
            Dim Pos0 As Integer = lblValIPAddress.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If(Pos0 > 0, lblValIPAddress.Text.Substring(2, Pos0 - 2), "0")
            Dim Pos1 As Integer = lblValIPAddress.Text.IndexOf(".", Pos0 + 1)
            frmIP_Address.txtIPAddr1.Text = If(Pos1 > 0, lblValIPAddress.Text.Substring(Pos0 + 1, (Pos1 - Pos0) - 1), "0")
            Pos0 = lblValIPAddress.Text.IndexOf(".", Pos1 + 1)
            frmIP_Address.txtIPAddr2.Text = If(Pos0 > 0, lblValIPAddress.Text.Substring(Pos1 + 1, (Pos0 - Pos1) - 1), "0")
            frmIP_Address.txtIPAddr3.Text = lblValIPAddress.Text.Substring(Pos0 + 1)
            ' The dialog is modal. A non-empty Risposta afterwards means the user confirmed, and
            ' the octets are taken from Risp_ETH(0..3).
            frmIP_Address.ShowDialog()

            If Not Risposta = String.Empty Then

                ' In DATA mode the four octets go to DATA.124..127, and the label is refreshed by
                ' LeggiConfigurazione from what the device reports rather than from Risp_ETH. A
                ' failed read-back closes the form. Otherwise only the label changes, and it is
                ' saved on OK.
                If rbDATAON.Checked Then
                    FlgTx = 4
                    FlgRemote = False
                    OpenSerRemPort()
                    frmDebug.WriteAddress("DATA.124", "WORD_WIDE", Risp_ETH(0))
                    frmDebug.WriteAddress("DATA.125", "WORD_WIDE", Risp_ETH(1))
                    frmDebug.WriteAddress("DATA.126", "WORD_WIDE", Risp_ETH(2))
                    frmDebug.WriteAddress("DATA.127", "WORD_WIDE", Risp_ETH(3))
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    lblValIPAddress.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                End If
            End If

        Catch ex As Exception
            ' In DATA mode the error is not shown here. It is stored in MessaggioDebug and
            ' TitoloDebug, and FlgStartDebug is cleared.
            If rbDATAON.Checked Then
                ChiudiCom()
                MessaggioDebug = ex.Message
                TitoloDebug = ResourcesLang(112) & " [B]"
                FlgStartDebug = False
            Else
                MessageBox.Show(ex.Message, ResourcesLang(112) & " [B]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            ' ChiudiCom can run several times for one click: inside LeggiConfigurazione, in the
            ' Catch and here.
            If rbDATAON.Checked Then ChiudiCom()
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the IP edit, for the subnet mask label, with registers DATA.128..131 and error
    ''' tag C.
    ''' </summary>
    Private Sub btnModifica_Subnet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_Subnet.Click

        Try
            '   Subnet Mask
            frmIP_Address.lblTitolo.Text = "Subnet Mask"
            Dim Pos0 As Integer = lblValSubnetMask.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If(Pos0 > 0, lblValSubnetMask.Text.Substring(2, Pos0 - 2), "0")
            Dim Pos1 As Integer = lblValSubnetMask.Text.IndexOf(".", Pos0 + 1)
            frmIP_Address.txtIPAddr1.Text = If(Pos1 > 0, lblValSubnetMask.Text.Substring(Pos0 + 1, (Pos1 - Pos0) - 1), "0")
            Pos0 = lblValSubnetMask.Text.IndexOf(".", Pos1 + 1)
            frmIP_Address.txtIPAddr2.Text = If(Pos0 > 0, lblValSubnetMask.Text.Substring(Pos1 + 1, (Pos0 - Pos1) - 1), "0")
            frmIP_Address.txtIPAddr3.Text = lblValSubnetMask.Text.Substring(Pos0 + 1)
            frmIP_Address.ShowDialog()

            If Not Risposta = String.Empty Then

                If rbDATAON.Checked Then
                    FlgTx = 4
                    FlgRemote = False
                    OpenSerRemPort()
                    frmDebug.WriteAddress("DATA.128", "WORD_WIDE", Risp_ETH(0))
                    frmDebug.WriteAddress("DATA.129", "WORD_WIDE", Risp_ETH(1))
                    frmDebug.WriteAddress("DATA.130", "WORD_WIDE", Risp_ETH(2))
                    frmDebug.WriteAddress("DATA.131", "WORD_WIDE", Risp_ETH(3))
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    lblValSubnetMask.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                End If
            End If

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
            If rbDATAON.Checked Then ChiudiCom()
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the IP edit, for the gateway label, with registers DATA.136..139 and error tag
    ''' D.
    ''' </summary>
    Private Sub btnModifica_Gateway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_Gateway.Click

        Try
            '   Gateway
            frmIP_Address.lblTitolo.Text = "Gateway"
            Dim Pos0 As Integer = lblValGateway.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If(Pos0 > 0, lblValGateway.Text.Substring(2, Pos0 - 2), "0")
            Dim Pos1 As Integer = lblValGateway.Text.IndexOf(".", Pos0 + 1)
            frmIP_Address.txtIPAddr1.Text = If(Pos1 > 0, lblValGateway.Text.Substring(Pos0 + 1, (Pos1 - Pos0) - 1), "0")
            Pos0 = lblValGateway.Text.IndexOf(".", Pos1 + 1)
            frmIP_Address.txtIPAddr2.Text = If(Pos0 > 0, lblValGateway.Text.Substring(Pos1 + 1, (Pos0 - Pos1) - 1), "0")
            frmIP_Address.txtIPAddr3.Text = lblValGateway.Text.Substring(Pos0 + 1)
            frmIP_Address.ShowDialog()

            If Not Risposta = String.Empty Then

                If rbDATAON.Checked Then
                    FlgTx = 4
                    FlgRemote = False
                    OpenSerRemPort()
                    frmDebug.WriteAddress("DATA.136", "WORD_WIDE", Risp_ETH(0))
                    frmDebug.WriteAddress("DATA.137", "WORD_WIDE", Risp_ETH(1))
                    frmDebug.WriteAddress("DATA.138", "WORD_WIDE", Risp_ETH(2))
                    frmDebug.WriteAddress("DATA.139", "WORD_WIDE", Risp_ETH(3))
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    lblValGateway.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                End If
            End If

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
            If rbDATAON.Checked Then ChiudiCom()
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the IP edit, for the DNS label, with registers DATA.132..135 and error tag E.
    ''' </summary>
    Private Sub btnModifica_DNSAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_DNSAddress.Click

        Try
            '   DNS Address
            frmIP_Address.lblTitolo.Text = "DNS Address"
            Dim Pos0 As Integer = lblValDNSAddress.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If(Pos0 > 0, lblValDNSAddress.Text.Substring(2, Pos0 - 2), "0")
            Dim Pos1 As Integer = lblValDNSAddress.Text.IndexOf(".", Pos0 + 1)
            frmIP_Address.txtIPAddr1.Text = If(Pos1 > 0, lblValDNSAddress.Text.Substring(Pos0 + 1, (Pos1 - Pos0) - 1), "0")
            Pos0 = lblValDNSAddress.Text.IndexOf(".", Pos1 + 1)
            frmIP_Address.txtIPAddr2.Text = If(Pos0 > 0, lblValDNSAddress.Text.Substring(Pos1 + 1, (Pos0 - Pos1) - 1), "0")
            frmIP_Address.txtIPAddr3.Text = lblValDNSAddress.Text.Substring(Pos0 + 1)
            frmIP_Address.ShowDialog()

            If Not Risposta = String.Empty Then

                If rbDATAON.Checked Then
                    FlgTx = 4
                    FlgRemote = False
                    OpenSerRemPort()
                    frmDebug.WriteAddress("DATA.132", "WORD_WIDE", Risp_ETH(0))
                    frmDebug.WriteAddress("DATA.133", "WORD_WIDE", Risp_ETH(1))
                    frmDebug.WriteAddress("DATA.134", "WORD_WIDE", Risp_ETH(2))
                    frmDebug.WriteAddress("DATA.135", "WORD_WIDE", Risp_ETH(3))
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    lblValDNSAddress.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                End If
            End If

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
            If rbDATAON.Checked Then ChiudiCom()
        End Try

    End Sub

    ''' <summary>
    ''' Asks for the port as text of at most 3 characters through frmRichiesta. The value is capped
    ''' at 255 and, in DATA mode, written as one word to DATA.145, the register read back by the
    ''' "0091" request.
    ''' </summary>
    Private Sub btnModifica_Port_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_Port.Click

        Try

            ImgBackRichiesta = 26
            FlgOK = False
            frmRichiesta.lblRichiesta.Text = ResourcesLang(400) & " : "
            frmRichiesta.Text = "Port"
            frmRichiesta.txtRisposta.Text = lblValPort.Text.Substring(2)
            frmRichiesta.txtRisposta.MaxLength = 3
            frmRichiesta.ShowDialog()

            If Not Risposta = String.Empty Then
                ' CInt throws on non-numeric input, and the Catch then reports it with tag F. For
                ' example "300" is replaced by "255" before anything is written or shown.
                If CInt(Risposta) > 255 Then Risposta = "255"
                If rbDATAON.Checked Then
                    FlgTx = 4
                    FlgRemote = False
                    OpenSerRemPort()
                    frmDebug.WriteAddress("DATA.145", "WORD_WIDE", CLng(Risposta))
                    If Not LeggiConfigurazione() Then Me.Close()
                Else
                    lblValPort.Text = "= " & Risposta
                End If
            End If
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
            If rbDATAON.Checked Then ChiudiCom()
        End Try

    End Sub


End Class
