' A small menu form that opens the TCP client, MQTT and UDP client configuration dialogs, either
' from its buttons or from F7, F8 and F9. F11 opens a help topic, and the cancel button closes the
' form. On load it sets the icon and fills the captions from localized resource strings.
Option Compare Text

Imports System.Windows.Forms

Public Class frmConfigProtocolli
    Public Sub New()

        ' Chiamata richiesta da progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()

    End Sub
    'Gestione tasti funzione
    Private Sub frmConfigProtocolli_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
         Select Case e.KeyCode
            ' The button handlers are called directly, passing the KeyEventArgs on as their
            ' EventArgs, which they do not read.
            Case Windows.Forms.Keys.F7 : btnConfigTcpClient_Click(sender, e)
            Case Windows.Forms.Keys.F8 : btnConfigMqtt_Click(sender, e)
            Case Windows.Forms.Keys.F9 : btnConfigUdpClient_Click(sender, e)
            Case Windows.Forms.Keys.F11
                Try
                    Windows.Forms.Help.ShowHelp(Me, NomeFileHelp, Windows.Forms.HelpNavigator.Topic, "ShowEthernetPortConfiguration.htm")
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show(ex.Message, ResourcesLang(112), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub frmConfigProtocolli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        AggiornaTestiConfProt()
    End Sub

    Private Sub AggiornaTestiConfProt()
        Me.Text = ResourcesLang(1282)
        lblTitolo.Text = ResourcesLang(1282)
        btnAnnulla.Text = ResourcesLang(202)
        ' The appended key tags must stay in step with the KeyDown mapping.
        btnConfigTcpClient.Text = ResourcesLang(1377) & " [F7]"
        btnConfigMqtt.Text = ResourcesLang(1411) & " [F8]"
        btnConfigUdpClient.Text = ResourcesLang(1432) & " [F9]"
    End Sub
    Private Sub btnConfigTcpClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigTcpClient.Click
        ' ShowDialog is modal, so this menu waits until the dialog closes.
        frmTcpClient.ShowDialog()
    End Sub

    Private Sub btnConfigUdpClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigUdpClient.Click
        frmUdpClient.ShowDialog()
    End Sub
    Private Sub btnConfigMqtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigMqtt.Click
        frmMQTT.ShowDialog()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub
End Class
