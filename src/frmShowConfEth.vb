' Reads the device's Ethernet settings over a serial link and lets the user change them one field
' at a time. Loading the form runs LeggiConfigurazione, which sends seven framed read requests,
' fills the address and port labels, and caches each octet and port number in ValConfEth. If that
' read fails, the form closes. Each edit handler, reached by its button or by F1–F6, seeds a
' dialog from the cache, writes the new words through frmDebug.WriteAddress, then calls
' LeggiConfigurazione again so the labels and the cache show what the device now holds. Under
' Option Compare Text, string comparisons with = are case-insensitive.
Option Compare Text

Public Class frmShowConfEth

    ''' <summary>
    ''' Cache of trimmed decimal values, filled in read order: indexes 0–3 hold the IP, 4–7 the
    ''' subnet, 8–11 the gateway, 12–15 the SMTP server, 16 the SMTP port and 17 the HTTPD port. The
    ''' MAC address is displayed but never stored here.
    ''' </summary>
    Dim ValConfEth(18) As String


    ''' <summary>
    ''' Function keys call the click handlers directly, matching the [F1]–[F6] hints on the buttons.
    ''' F11 opens the help topic, and a help failure is shown in a message box rather than thrown.
    ''' </summary>
    Private Sub frmShowConfEth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1 : btnModifica_IP_Click(sender, e)
            Case Keys.F2 : btnModifica_Subnet_Click(sender, e)
            Case Keys.F3 : btnModifica_Gateway_Click(sender, e)
            Case Keys.F4 : btnModifica_SMTPServer_Click(sender, e)
            Case Keys.F5 : btnModifica_SMTPPort_Click(sender, e)
            Case Keys.F6 : btnModifica_HTTPDPort_Click(sender, e)

            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ShowEthernetPortConfiguration.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

        End Select
    End Sub

    ''' <summary>
    ''' Texts are set before the device read. If the read fails, LeggiConfigurazione has already
    ''' shown its error, and the form is closed without displaying partial values.
    ''' </summary>
    Private Sub frmShowConfEth_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = SceltaIconaForm()

        AggiornaTestiShowConfEth()

        If LeggiConfigurazione() = False Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Every edit button gets the same localised caption and differs only in its function-key hint.
    ''' </summary>
    Private Sub AggiornaTestiShowConfEth()
        Me.Text = ResourcesLang(1282)

        btnAnnulla.Text = ResourcesLang(202)

        btnModifica_IP.Text = ResourcesLang(100) + " [F1]"
        btnModifica_Subnet.Text = ResourcesLang(100) + " [F2]"
        btnModifica_Gateway.Text = ResourcesLang(100) + " [F3]"
        btnModifica_SMTPServer.Text = ResourcesLang(100) + " [F4]"
        btnModifica_SMTPPort.Text = ResourcesLang(100) + " [F5]"
        btnModifica_HTTPDPort.Text = ResourcesLang(100) + " [F6]"

    End Sub


    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns False on the first bad reply or on any exception, after showing one error box. The
    ''' serial port is closed in Finally on every path.
    ''' </summary>
    Private Function LeggiConfigurazione() As Boolean
        Dim RetVal As Boolean = True


        Try
            FlgTx = 4
            FlgRemote = False

            OpenSerRemPort()

            Dim Riferimento As Integer
            Dim ProxRiferimento As String
            Dim StringaTx As String
            Dim StringRx As String
            Dim tos() As String
            Dim n As Integer
            Dim y As Integer
            Dim s As Integer
            Dim i As Integer
            Dim m As Integer
            Dim z As Integer

            ' Riferimento walks ValConfEth across all seven requests and is never reset per
            ' request, so the order of the cases decides which slots each field lands in.
            Riferimento = 0
            For x As Integer = 0 To 6
                Select Case x
                    Case 0
                        ' Each request names a start address and, in its last two characters, how
                        ' many values to read: 04 for the four-part addresses, 01 for each port
                        ' and 06 for the MAC. These counts match the number of 4-digit groups
                        ' parsed from the reply below.
                        ProxRiferimento = "007C" : StringaTx = "00d" + ProxRiferimento + "04"
                    Case 1
                        ProxRiferimento = "0080" : StringaTx = "00d" + ProxRiferimento + "04"
                    Case 2
                        ProxRiferimento = "0088" : StringaTx = "00d" + ProxRiferimento + "04"
                    Case 3
                        ProxRiferimento = "008C" : StringaTx = "00d" + ProxRiferimento + "04"
                    Case 4
                        ProxRiferimento = "0090" : StringaTx = "00d" + ProxRiferimento + "01"
                    Case 5
                        ProxRiferimento = "0091" : StringaTx = "00d" + ProxRiferimento + "01"
                    Case Else
                        ProxRiferimento = "0092" : StringaTx = "00d" + ProxRiferimento + "06"
                End Select


                'invio serialmente il comando: DATA.xxxx, ad esempio :  $00d008001
                ProxRiferimento = Convert.ToChar(2) + StringaTx + CalcolaCheck(StringaTx) + Convert.ToChar(3)

                ' The frame is the request plus its CalcolaCheck checksum, wrapped between ASCII
                ' STX (2) and ETX (3). A reply that contains character code 15, or is shorter than
                ' 8 characters, aborts the loop and leaves the later labels and cache slots as
                ' they were.
                StringRx = SendString(ProxRiferimento)
                If StringRx.Contains(Convert.ToChar(15)) Then
                    RetVal = False
                    Exit For
                End If

                If StringRx.Length < 8 Then
                    RetVal = False
                    Exit For
                End If

                ReDim tos(5)

                Select Case x
                    Case 0
                        For i = 0 To 3
                            ' Each value is 4 hex digits read after the reply's first character,
                            ' with group i starting at 1 + 4*i, so the fourth octet comes from
                            ' characters 13–16. For example, "00C0" gives 192. A value of 5 is
                            ' padded to "  5" for aligned label text, while the trimmed "5" goes
                            ' into the cache.
                            tos(i) = Convert.ToInt32(StringRx.Substring(1 + (i * 4), 4), 16).ToString.PadLeft(3, " ")
                            ValConfEth(Riferimento) = tos(i).Trim : Riferimento = Riferimento + 1
                        Next
                        lblValIPAddress.Text = "= " + tos(0) + "." + tos(1) + "." + tos(2) + "." + tos(3)
                    Case 1
                        For i = 0 To 3
                            tos(i) = Convert.ToInt32(StringRx.Substring(1 + (i * 4), 4), 16).ToString.PadLeft(3, " ")
                            ValConfEth(Riferimento) = tos(i).Trim : Riferimento = Riferimento + 1
                        Next
                        lblValSubnetMask.Text = "= " + tos(0) + "." + tos(1) + "." + tos(2) + "." + tos(3)
                    Case 2
                        For i = 0 To 3
                            tos(i) = Convert.ToInt32(StringRx.Substring(1 + (i * 4), 4), 16).ToString.PadLeft(3, " ")
                            ValConfEth(Riferimento) = tos(i).Trim : Riferimento = Riferimento + 1
                        Next
                        lblValGateway.Text = "= " + tos(0) + "." + tos(1) + "." + tos(2) + "." + tos(3)
                    Case 3
                        For i = 0 To 3
                            tos(i) = Convert.ToInt32(StringRx.Substring(1 + (i * 4), 4), 16).ToString.PadLeft(3, " ")
                            ValConfEth(Riferimento) = tos(i).Trim : Riferimento = Riferimento + 1
                        Next
                        lblValSTMPServer.Text = "= " + tos(0) + "." + tos(1) + "." + tos(2) + "." + tos(3)
                    Case 4
                        ' A port is a single value shown without padding, so only the group at
                        ' characters 1–4 is read; "0050" would give 80.
                        tos(0) = Convert.ToInt32(StringRx.Substring(1, 4), 16).ToString
                        ValConfEth(Riferimento) = tos(0).Trim : Riferimento = Riferimento + 1
                        lblValSTMPPort.Text = "= " + tos(0)
                    Case 5
                        tos(0) = Convert.ToInt32(StringRx.Substring(1, 4), 16).ToString
                        ValConfEth(Riferimento) = tos(0).Trim : Riferimento = Riferimento + 1
                        lblValHTTPDPort.Text = "= " + tos(0)
                    Case Else
                        ' Six groups are parsed for the MAC and shown as padded decimal numbers
                        ' joined by dots. Riferimento is not advanced here, so nothing is cached.
                        For i = 0 To 5
                            tos(i) = Convert.ToInt32(StringRx.Substring(1 + (i * 4), 4), 16).ToString.PadLeft(3, " ")
                        Next
                        lblValMACAddress.Text = "= " + tos(0) + "." + tos(1) + "." + tos(2) + "." + tos(3) + "." + tos(4) + "." + tos(5)
                End Select

            Next

            ' Reached only when no exception occurred; exceptions are reported by the Catch block
            ' instead, so the user sees a single message either way.
            If Not RetVal Then MessageBox.Show(ResourcesLang(1283) + vbNewLine + ResourcesLang(112), ResourcesLang(1282), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex As Exception
            RetVal = False

            MessageBox.Show(ResourcesLang(1283) + vbNewLine + ex.Message, ResourcesLang(1282), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ChiudiCom()
        End Try
        Return RetVal
    End Function

    ''' <summary>
    ''' Seeds the address dialog with the cached IP octets. After it closes, an empty Risposta means
    ''' the user cancelled and nothing is written; otherwise the four words in Risp_ETH are written
    ''' to consecutive DATA addresses.
    ''' </summary>
    Private Sub btnModifica_IP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_IP.Click
        Try
            frmIP_Address.lblTitolo.Text = "IP Address"

            frmIP_Address.txtIPAddr0.Text = ValConfEth(0)
            frmIP_Address.txtIPAddr1.Text = ValConfEth(1)
            frmIP_Address.txtIPAddr2.Text = ValConfEth(2)
            frmIP_Address.txtIPAddr3.Text = ValConfEth(3)

            frmIP_Address.ShowDialog()
            If Risposta = String.Empty Then Exit Sub

            FlgTx = 4
            FlgRemote = False

            OpenSerRemPort()
            frmDebug.WriteAddress("DATA.124", "WORD_WIDE", Risp_ETH(0))
            frmDebug.WriteAddress("DATA.125", "WORD_WIDE", Risp_ETH(1))
            frmDebug.WriteAddress("DATA.126", "WORD_WIDE", Risp_ETH(2))
            frmDebug.WriteAddress("DATA.127", "WORD_WIDE", Risp_ETH(3))

            ' Re-reading refreshes the labels and ValConfEth so the next edit starts from the
            ' device's current values. If the re-read fails, the form closes.
            If LeggiConfigurazione() = False Then Me.Close()

        Catch ex As Exception
            ChiudiCom()

            ' Errors are not shown here. The message and a title tagged [A] are stored in
            ' MessaggioDebug and TitoloDebug, and FlgStartDebug is cleared; the other handlers use
            ' tags B–F, one per field. The port is closed both here and in Finally.
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(112) + " [A]"
            FlgStartDebug = False
        Finally
            ChiudiCom()

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the IP handler, using cache slots 4–7 and DATA.128–131.
    ''' </summary>
    Private Sub btnModifica_Subnet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_Subnet.Click
        Try
            frmIP_Address.lblTitolo.Text = "Subnet Mask"

            frmIP_Address.txtIPAddr0.Text = ValConfEth(4)
            frmIP_Address.txtIPAddr1.Text = ValConfEth(5)
            frmIP_Address.txtIPAddr2.Text = ValConfEth(6)
            frmIP_Address.txtIPAddr3.Text = ValConfEth(7)

            frmIP_Address.ShowDialog()
            If Risposta = String.Empty Then Exit Sub

            FlgTx = 4
            FlgRemote = False

            OpenSerRemPort()
            frmDebug.WriteAddress("DATA.128", "WORD_WIDE", Risp_ETH(0))
            frmDebug.WriteAddress("DATA.129", "WORD_WIDE", Risp_ETH(1))
            frmDebug.WriteAddress("DATA.130", "WORD_WIDE", Risp_ETH(2))
            frmDebug.WriteAddress("DATA.131", "WORD_WIDE", Risp_ETH(3))

            If LeggiConfigurazione() = False Then Me.Close()

        Catch ex As Exception
            ChiudiCom()

            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(112) + " [B]"
            FlgStartDebug = False
        Finally
            ChiudiCom()

        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the gateway, using cache slots 8–11 and DATA.136–139.
    ''' </summary>
    Private Sub btnModifica_Gateway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_Gateway.Click
        Try
            frmIP_Address.lblTitolo.Text = "Gateway"

            frmIP_Address.txtIPAddr0.Text = ValConfEth(8)
            frmIP_Address.txtIPAddr1.Text = ValConfEth(9)
            frmIP_Address.txtIPAddr2.Text = ValConfEth(10)
            frmIP_Address.txtIPAddr3.Text = ValConfEth(11)

            frmIP_Address.ShowDialog()
            If Risposta = String.Empty Then Exit Sub

            FlgTx = 4
            FlgRemote = False

            OpenSerRemPort()
            frmDebug.WriteAddress("DATA.136", "WORD_WIDE", Risp_ETH(0))
            frmDebug.WriteAddress("DATA.137", "WORD_WIDE", Risp_ETH(1))
            frmDebug.WriteAddress("DATA.138", "WORD_WIDE", Risp_ETH(2))
            frmDebug.WriteAddress("DATA.139", "WORD_WIDE", Risp_ETH(3))

            If LeggiConfigurazione() = False Then Me.Close()

        Catch ex As Exception
            ChiudiCom()

            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(112) + " [C]"
            FlgStartDebug = False
        Finally
            ChiudiCom()

        End Try
    End Sub

    ''' <summary>
    ''' Same flow for the SMTP server, using cache slots 12–15 and DATA.140–143.
    ''' </summary>
    Private Sub btnModifica_SMTPServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_SMTPServer.Click
        Try
            frmIP_Address.lblTitolo.Text = "SMTP Server"

            frmIP_Address.txtIPAddr0.Text = ValConfEth(12)
            frmIP_Address.txtIPAddr1.Text = ValConfEth(13)
            frmIP_Address.txtIPAddr2.Text = ValConfEth(14)
            frmIP_Address.txtIPAddr3.Text = ValConfEth(15)

            frmIP_Address.ShowDialog()
            If Risposta = String.Empty Then Exit Sub

            FlgTx = 4
            FlgRemote = False

            OpenSerRemPort()
            frmDebug.WriteAddress("DATA.140", "WORD_WIDE", Risp_ETH(0))
            frmDebug.WriteAddress("DATA.141", "WORD_WIDE", Risp_ETH(1))
            frmDebug.WriteAddress("DATA.142", "WORD_WIDE", Risp_ETH(2))
            frmDebug.WriteAddress("DATA.143", "WORD_WIDE", Risp_ETH(3))

            If LeggiConfigurazione() = False Then Me.Close()

        Catch ex As Exception
            ChiudiCom()

            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(112) + " [D]"
            FlgStartDebug = False
        Finally
            ChiudiCom()

        End Try
    End Sub

    ''' <summary>
    ''' Ports use the single-field frmRichiesta dialog instead of the address dialog, seeded here
    ''' with cache slot 16.
    ''' </summary>
    Private Sub btnModifica_SMTPPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_SMTPPort.Click
        Try

            ImgBackRichiesta = 26
            FlgOK = False

            frmRichiesta.lblRichiesta.Text = ResourcesLang(400) + " : "
            frmRichiesta.Text = "SMTP Port"

            frmRichiesta.txtRisposta.Text = ValConfEth(16)
            ' Caps what the user can type at three characters.
            frmRichiesta.txtRisposta.MaxLength = 3

            frmRichiesta.ShowDialog()
            If Risposta = String.Empty Then Exit Sub

            FlgTx = 4
            FlgRemote = False

            OpenSerRemPort()
            ' CLng throws on non-numeric text. That exception lands in the Catch below and is
            ' recorded with the [E] tag, so nothing is written.
            frmDebug.WriteAddress("DATA.144", "WORD_WIDE", CLng(Risposta))
            If LeggiConfigurazione() = False Then Me.Close()

        Catch ex As Exception
            ChiudiCom()

            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(112) + " [E]"
            FlgStartDebug = False
        Finally
            ChiudiCom()

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the SMTP port, using cache slot 17, a four-character input limit and DATA.145.
    ''' </summary>
    Private Sub btnModifica_HTTPDPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_HTTPDPort.Click
        Try
            ImgBackRichiesta = 26
            FlgOK = False

            frmRichiesta.lblRichiesta.Text = ResourcesLang(400) + " : "
            frmRichiesta.Text = "HTTPD Port"

            frmRichiesta.txtRisposta.Text = ValConfEth(17)
            frmRichiesta.txtRisposta.MaxLength = 4

            frmRichiesta.ShowDialog()
            If Risposta = String.Empty Then Exit Sub

            FlgTx = 4
            FlgRemote = False

            OpenSerRemPort()
            frmDebug.WriteAddress("DATA.145", "WORD_WIDE", CLng(Risposta))
            If LeggiConfigurazione() = False Then Me.Close()

        Catch ex As Exception
            ChiudiCom()

            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(112) + " [F]"
            FlgStartDebug = False
        Finally
            ChiudiCom()

        End Try
    End Sub
End Class
