' Lets the user read and change a device's Ethernet mode over the serial link handled by SerRem.
' On load, LeggiModalita reads the current value, and the buttons or the P/W keys call
' ScriviModalita with 1 or 2. Each exchange builds a framed command string, sets FlgTx and
' FlgRemote, opens the port, sends the string and closes the port in Finally. A failed read or
' write shows a message and then closes the form.
Option Compare Text
Imports System.Threading
Imports System.Windows.Forms
Imports System.Drawing
Public Class frmModeEth

#Region "Variabili"


#End Region ' Variabili
#Region "Costanti"

    ''' <summary>
    ''' Register address used in both the read and the write command, right after the command
    ''' letter, so both always target the same location.
    ''' </summary>
    Private Const ADDRESS_MODE_ETH As String = "0008"

#End Region 'Costanti

    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' '''''''''''''''''''''                                         ''''''''''''''''''''
    ' '''''''''''''''''''                BOTTONI PULSANTI           ''''''''''''''''''''
    ' '''''''''''''''''''''                                        ''''''''''''''''''''
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
#Region "Bottoni e Pulsanti"

    'Protocolli
    Private Sub btnProtocolli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocolli.Click
        ' A False result means the write failed or threw, and ScriviModalita has already shown the
        ' error, so the form closes.
        If Not ScriviModalita(1) Then
            Me.Close()
        End If
    End Sub

    'WebServer
    Private Sub btnWebServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebServer.Click
        If Not ScriviModalita(2) Then
            Me.Close()
        End If
    End Sub

#Region "Bottoni Comuni"

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        'Chiudo
        Me.Close()
    End Sub

#End Region 'Bottoni Comuni

#End Region 'Bottoni e Pulsanti
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' '''''''''''''''''''''                                         ''''''''''''''''''''
    ' '''''''''''''''''''               PROCEDURE GENERICHE         ''''''''''''''''''''
    ' '''''''''''''''''''''                                        ''''''''''''''''''''
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
#Region "Generiche"

    ''' <summary>
    ''' Keyboard shortcuts call the button handlers, passing the key event on as their EventArgs,
    ''' and the letters match the [ P ], [ W ] and [ C ] tags in the button captions. F11 opens the
    ''' help topic, and any help failure is shown in a message box instead of being raised.
    ''' </summary>
    Private Sub frmModeEth_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.P
                btnProtocolli_Click(sender, e)
            Case Keys.W
                btnWebServer_Click(sender, e)
            Case Keys.C
                btnChiudi_Click(sender, e)
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "SetEthernetMode.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

#End Region 'Generiche
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' '''''''''''''''''''''                                         ''''''''''''''''''''
    ' '''''''''''''''''''             BARRA MENU STRIP E PERSONALIZZATA        ''''''''''''''''''''
    ' '''''''''''''''''''''                                        ''''''''''''''''''''
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

#Region "Load"

#Region "Form Load"

    ''' <summary>
    ''' The icon and texts are set before the read, so the title label and any error message appear
    ''' in the current language.
    ''' </summary>
    Private Sub frmModeEth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Impost icona form
        Me.Icon = SceltaIconaForm()
        'Aggiornamento Testo
        AggiornaTestiModeEth()
        'Leggo Modalità
        If Not LeggiModalita() Then
            'Chiudo
            Me.Close()
        End If
    End Sub

    Private Sub AggiornaTestiModeEth()
        Me.Text = ResourcesLang(1229) '"Modalità Ethernet"
        btnProtocolli.Text = ResourcesLang(1231) & " : " & ResourcesLang(1232) & " [ P ]"  ' "Imposta : Protocolli"
        btnWebServer.Text = ResourcesLang(1231) & " : " & ResourcesLang(1233) & " [ W ]"    ' "Imposta : Web Server"
        btnChiudi.Text = ResourcesLang(202) & " [ C ]"  '"Chiudi"
    End Sub

#End Region ' Form Load
#End Region 'Load
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' '''''''''''''''''''''                                         ''''''''''''''''''''
    ' '''''''''''''''''''      PROCEDURE GENERICHE MODALITA ETHERNET        ''''''''''''''''''''
    ' '''''''''''''''''''''                                        ''''''''''''''''''''
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

#Region "Procedure Generiche Modalita ETH"

    ''' <summary>
    ''' Returns True only when a usable reply arrived. On success, lblTitolo shows the protocols
    ''' text for value 1 and the web server text for any other value.
    ''' </summary>
    Private Function LeggiModalita() As Boolean
        Dim ModeEth As Integer = 0
        Dim RigaStr As String
        Dim ky As String
        Dim Risultato As Boolean = False
        'Conversione esadecimale
        Dim IndBitExaDec As String = ADDRESS_MODE_ETH
        Try
            'Imposto il comando ( FC )
            RigaStr = "00" & "e" & IndBitExaDec & "0" & "1"
            ky = Convert.ToChar(CByte(2)) & RigaStr & SerRem.CalcolaCheck(RigaStr) & Convert.ToChar(CByte(3))
            'Flag Stato Trasmissione
            FlgTx = 4
            'Flag comando locale
            FlgRemote = False
            'Apro porta
            SerRem.OpenSerRemPort()
            'Invio La sequenza e leggo il risultato
            Dim risp As String = SerRem.SendString(ky)
            ' A reply containing character code 15, or shorter than 8 characters, counts as a
            ' failure. The length check also keeps the Substring below in range.
            If risp.Contains(Convert.ToChar(CByte(15))) OrElse risp.Length < 8 Then
                Risultato = False
            Else
                'Leggo Modalità
                ModeEth = Convert.ToInt32(risp.Substring(1, 4), 16)
                Risultato = True
            End If
            'Visualizzo Risultato
            If Risultato Then
                lblTitolo.Text = ResourcesLang(1230) & " " & ResourcesLang(If(ModeEth = 1, 1232, 1233))
            Else
                MessageBox.Show(ResourcesLang(1234), ResourcesLang(1229), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            Risultato = False
            'Invio errore
            MessageBox.Show(ResourcesLang(1234) & vbNewLine & ex.Message, ResourcesLang(1229), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Chiudo Porta
            SerRem.ChiudiCom()
        End Try
        'Rispondo
        Return Risultato
    End Function

    ''' <summary>
    ''' Writes ModeEth, which the buttons pass as 1 or 2, and returns True only when the reply
    ''' passes the check below.
    ''' </summary>
    Private Function ScriviModalita(ByVal ModeEth As Integer) As Boolean
        Dim RigaStr As String
        Dim ky As String
        Dim Risultato As Boolean = False
        'Conversione esadecimale
        Dim IndBitExaDec As String = ADDRESS_MODE_ETH
        Try
            'Imposto il comando ( FC )
            RigaStr = "00" & "E" & IndBitExaDec & Hex(ModeEth).PadLeft(4, "0"c) & Convert.ToChar(CByte(4))
            ky = Convert.ToChar(CByte(2)) & RigaStr & SerRem.CalcolaCheck(RigaStr) & Convert.ToChar(CByte(3))
            'Flag Stato Trasmissione
            FlgTx = 4
            'Flag comando locale
            FlgRemote = False
            'Apro porta
            SerRem.OpenSerRemPort()
            'Invio La sequenza e leggo il risultato
            Dim risp As String = SerRem.SendString(ky)
            ' Success needs character code 6 somewhere in the reply and a reply length of at least
            ' 5.
            If risp.Contains(Convert.ToChar(CByte(6))) AndAlso risp.Length >= 5 Then
                Risultato = True
            Else
                Risultato = False
            End If
            'Resetto
            frmTrasmetti.Ker_Command("RESET", False, Convert.ToChar(CByte(3)))
            Threading.Thread.Sleep(100)
            'Visualizzo Risultato
            If Risultato Then
                lblTitolo.Text = ResourcesLang(1230) & " " & ResourcesLang(If(ModeEth = 1, 1232, 1233))
                MessageBox.Show(ResourcesLang(353), lblTitolo.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The raw reply is added to the warning text so the device's answer can be seen.
                MessageBox.Show(ResourcesLang(399) & ControlChars.CrLf & "Err : " & risp, ResourcesLang(1229), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            Risultato = False
            'Invio errore
            MessageBox.Show(ResourcesLang(399) & vbNewLine & ex.Message, ResourcesLang(1229), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'Chiudo Porta
            SerRem.ChiudiCom()
        End Try
        'Rispondo
        Return Risultato
    End Function


#End Region 'Procedure Generiche Modalita ETH

End Class
