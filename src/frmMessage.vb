' Shows a message form that takes its title, text and icon from values read on load, then closes
' itself when TimerMsg fires.
Option Compare Text
Option Strict On
Option Explicit On


Public Class frmMessage

    Private Sub TimerMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMsg.Tick
        ' Stops the timer first so it cannot tick again while the form closes.
        TimerMsg.Enabled = False
        Me.Close()
    End Sub

    Private Sub frmMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitolo.Text = Msg_Titolo
        lblMessaggio.Text = Msg_Messaggio

        ' OK shows for 2 seconds and the other three styles for 3. Any other value keeps the
        ' designer's interval and icon.
        Select Case Msg_Stile
            Case MsgStyle.OK
                TimerMsg.Interval = 2000
                picOK.BringToFront()
            Case MsgStyle.Alert
                TimerMsg.Interval = 3000
                picAlert.BringToFront()
            Case MsgStyle.No
                TimerMsg.Interval = 3000
                picNo.BringToFront()
            Case MsgStyle.Information
                TimerMsg.Interval = 3000
                picInfo.BringToFront()
        End Select


        ' Started only after Interval is set, so the countdown uses the chosen time.
        TimerMsg.Enabled = True

    End Sub

End Class
