' Form for editing the UDP client settings held in shared variables: IP address, port, starting
' DATA address, DATA count and byte or word width. Load copies those variables into the controls.
' F7/F8 or the buttons open shared dialogs that hand back their answer through Risposta and
' Risp_ETH, and the IP and port are stored as soon as they are edited. The data fields and the
' width are written back only when the form is closed with btnAnnulla. The two data text boxes
' share handlers that select all text on focus, filter keys and clamp values. With Option Compare
' Text, string comparisons here, such as the Select Case on control names, ignore case.
Option Compare Text

Public Class frmUdpClient
    ''' <summary>
    ''' Shared by both data text boxes: Controls_TextChanged sets these on each change and its
    ''' Finally block clamps the text to them.
    ''' </summary>
    Private MinValueText, MaxValueText As Long

#Region " Handle Tastiere "

    ''' <summary>
    ''' F7 and F8 call the same handlers as the two buttons, passing the KeyEventArgs through as
    ''' plain EventArgs.
    ''' </summary>
    Private Sub frmUdpClient_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.F7
                btnUdpClientAddr_Click(sender, e)
            Case Is = Keys.F8
                btnUdpClientPort_Click(sender, e)
        End Select
    End Sub

#End Region

#Region " Questo modulo gestisce l'inizializzazione e le stampe del Form. "

    Private Sub frmUdpClient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = SceltaIconaForm()                                                    ' imposta l'icona form
        lblValUdpClientAddr.Text = "= " & UDP_Client_IP
        lblValUdpClientPort.Text = "= " & UDP_Client_Port
        txtUdpClientDataAddr.Text = UDP_Client_Data_Addr
        txtUdpClientDataNum.Text = UDP_Client_Data_Num
        ' Any stored value other than "0" selects word width.
        If UDP_Client_Config = "0" Then
            rbByteWide.Checked = True
        Else
            rbWordWide.Checked = True
        End If
        AggiornaTestiUdpClient()
        ' Handlers are attached after the text boxes are filled, so the values loaded at startup
        ' are not clamped by Controls_TextChanged.
        SetupEventHandlers()
    End Sub

    Private Sub AggiornaTestiUdpClient()
        Text = ResourcesLang(1432)                                                  ' Configurazione UDP Client
        lblUdpClientAddr.Text = ResourcesLang(991)                                  ' Address
        lblUdpClientPort.Text = ResourcesLang(992)                                  ' Port
        btnUdpClientAddr.Text = ResourcesLang(100) & " [F7]"                        ' Modifica [F7]
        btnUdpClientPort.Text = ResourcesLang(100) & " [F8]"                        ' Modifica [F8]
        lblUdpClientDataAddr.Text = ResourcesLang(1333)                             ' Indirizzo Iniziale : DATA
        lblUdpClientDataNum.Text = ResourcesLang(583)                               ' Numero DATA
        btnAnnulla.Text = ResourcesLang(202)                                        ' Chiudi
    End Sub

    ''' <summary>
    ''' Saves the data address, the count and the width ("0" byte, "1" word); IP and port were
    ''' already saved when they were edited.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        UDP_Client_Data_Addr = txtUdpClientDataAddr.Text
        UDP_Client_Data_Num = txtUdpClientDataNum.Text
        If rbByteWide.Checked Then
            UDP_Client_Config = "0"
        Else
            UDP_Client_Config = "1"
        End If
        Close()
    End Sub

#End Region

#Region " Codice che permette la configurazione dell'UDP Client. "

    Private Sub btnUdpClientAddr_Click(sender As Object, e As EventArgs) Handles btnUdpClientAddr.Click
        Try
            frmIP_Address.lblTitolo.Text = "UDP Client Address"
            Dim lPos1 As Integer = lblValUdpClientAddr.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If(lPos1 > 0, lblValUdpClientAddr.Text.Substring(2, lPos1 - 2), "0")
            Dim lPos2 As Integer = lblValUdpClientAddr.Text.IndexOf(".", lPos1 + 1)
            frmIP_Address.txtIPAddr1.Text = If(lPos2 > 0, lblValUdpClientAddr.Text.Substring(lPos1 + 1, lPos2 - lPos1 - 1), "0")
            lPos1 = lblValUdpClientAddr.Text.IndexOf(".", lPos2 + 1)
            frmIP_Address.txtIPAddr2.Text = If(lPos1 > 0, lblValUdpClientAddr.Text.Substring(lPos2 + 1, lPos1 - lPos2 - 1), "0")
            frmIP_Address.txtIPAddr3.Text = lblValUdpClientAddr.Text.Substring(lPos1 + 1)
            frmIP_Address.ShowDialog()
            ' A non-empty Risposta is taken as confirmation; the octets come from Risp_ETH, and
            ' Substring(2) strips the "= " prefix before storing.
            If Not Risposta = String.Empty Then
                lblValUdpClientAddr.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                UDP_Client_IP = lblValUdpClientAddr.Text.Substring(2)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112) & " [I]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnUdpClientPort_Click(sender As Object, e As EventArgs) Handles btnUdpClientPort.Click
        Try
            ' Prepares the shared request dialog; MaxLength 5 allows at most five digits.
            ImgBackRichiesta = 26
            FlgOK = False
            frmRichiesta.lblRichiesta.Text = ResourcesLang(400) & " : "             ' Valore nuovo
            frmRichiesta.Text = "Port"
            frmRichiesta.txtRisposta.Text = lblValUdpClientPort.Text.Substring(2)
            frmRichiesta.txtRisposta.MaxLength = 5
            frmRichiesta.ShowDialog()
            If Not Risposta = String.Empty Then
                ' Values above the port range are capped, e.g. "70000" becomes "65535". A
                ' non-numeric answer makes CInt throw, which ends in the message box tagged [J].
                If CInt(Risposta) > 65535 Then
                    Risposta = "65535"
                End If
                lblValUdpClientPort.Text = "= " & Risposta
                UDP_Client_Port = lblValUdpClientPort.Text.Substring(2)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112) & " [J]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the address box a one-character value is padded to two, e.g. "7" becomes "07".
    ''' The TextChanged check then parses it as 7 and leaves the text as is.
    ''' </summary>
    Private Sub CheckDataWrEnable(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUdpClientDataAddr.LostFocus
        Dim ktxtbox As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        If ktxtbox.Text.Length = 1 Then
            ktxtbox.Text = "0" & ktxtbox.Text
        End If
    End Sub

#End Region

#Region " Gestore Eventi per casella testo. "

    Private Sub SetupEventHandlers()
        AggiungiEventiTextBox(txtUdpClientDataAddr)
        AggiungiEventiTextBox(txtUdpClientDataNum)
    End Sub
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        ' DirectCast throws if a control other than a KryptonTextBox is passed.
        Dim KryptonTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(Ctrl, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub

    ''' <summary>
    ''' Bound to both GotFocus and Click so the whole value is selected and typing replaces it.
    ''' </summary>
    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ctrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Ctrl.SelectAll()
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl+C and Ctrl+V pass; any other Alt, Ctrl or Shift combination is blocked, and
        ' otherwise only digits and editing or cursor keys get through. Pasted text is still
        ' checked by Controls_TextChanged.
        If (e.Control And ((e.KeyCode = Keys.C) Or (e.KeyCode = Keys.V))) Then
            ' ok
        ElseIf (e.Alt Or e.Control Or e.Shift) Then
            e.SuppressKeyPress = True
        ElseIf (((e.KeyCode >= Keys.D0) AndAlso (e.KeyCode <= Keys.D9)) OrElse ((e.KeyCode >= Keys.NumPad0) AndAlso (e.KeyCode <= Keys.NumPad9)) OrElse (e.KeyCode = Keys.Back) OrElse (e.KeyCode = Keys.Delete) OrElse (e.KeyCode = Keys.Home) OrElse (e.KeyCode = Keys.End) OrElse (e.KeyCode = Keys.Insert) OrElse (e.KeyCode = Keys.Left) OrElse (e.KeyCode = Keys.Right)) Then
            ' ok
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the allowed range on each change, then clamps in Finally. Assigning Text here
    ''' raises TextChanged again, and the second pass finds the value in range and changes nothing.
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim KryptonTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Try
            MinValueText = 0
            ' An emptied box becomes "0" rather than staying blank.
            If KryptonTextBox.Text = String.Empty Then
                KryptonTextBox.Text = "0"
            End If
            Select Case KryptonTextBox.Name
                Case Is = "txtUdpClientDataAddr"
                    If Terminale.Plc = True Then
                        ' With a PLC terminal, the address limit is the number starting five
                        ' characters after the last "DATA" in Terminale.Data. If parsing fails,
                        ' the Catch sets the limit to 0.
                        MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                    Else
                        MaxValueText = 0
                    End If
                Case Else
                    ' The DATA count box is limited to 0 to 255.
                    MaxValueText = 255
            End Select
        Catch ex As Exception
            MaxValueText = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Dim ValoreText As Long
            ' Non-numeric or negative text falls to the minimum 0, and text above the limit is cut
            ' to it, e.g. a count of "300" becomes "255".
            If Not Long.TryParse(KryptonTextBox.Text, ValoreText) OrElse ValoreText < MinValueText Then
                KryptonTextBox.Text = MinValueText.ToString
            ElseIf ValoreText > MaxValueText Then
                KryptonTextBox.Text = MaxValueText.ToString
            End If
        End Try
    End Sub

#End Region

End Class
