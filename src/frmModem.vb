' Dialog that collects a phone number for the modem, lets only digit and editing keys through, and
' hands the result back in the ModemNumber variable outside this form. Confirming trims the text,
' stores it in ModemNumber and saves it to the settings, so it is shown again next time;
' cancelling empties ModemNumber instead. The confirm button is enabled only while the box holds
' text.
Option Compare Text
Public Class frmModem

    Private Sub btnChiama_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChiama.Click
        ModemNumber = Trim(txtNumero.Text)
        My.Settings.ModemNumber = ModemNumber
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ModemNumber = String.Empty
        Me.Close()
    End Sub

    Private Sub frmModem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNumero.Text = My.Settings.ModemNumber
        btnChiama.Enabled = txtNumero.Text <> String.Empty
        Me.Icon = SceltaIconaForm()
        AggiornaTestiModem()
    End Sub

    Private Sub AggiornaTestiModem()
        Me.Text = ResourcesLang(56)
        btnAnnulla.Text = ResourcesLang(10)
        btnChiama.Text = ResourcesLang(493)
        lblNumero.Text = ResourcesLang(494) & " : "
    End Sub

    Private Sub txtNumero_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero.KeyDown
        ' Ctrl+C and Ctrl+V return early so copy and paste still work; pasted text skips the key
        ' checks below.
        If (e.Control = True) And ((e.KeyCode = Keys.C) Or (e.KeyCode = Keys.V)) Then
            Return
        End If

        ' Every other Alt, Ctrl or Shift combination is dropped, so Shift plus a digit never types
        ' a symbol.
        Dim bEvent As Boolean = e.Alt = True Or e.Control = True Or e.Shift = True
        If bEvent = True Then
            e.SuppressKeyPress = True
        Else
            ' Authorizes numbers 0 to 9 from either the keyboard or the numeric keypad.
            If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse _
               e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse _
               e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse _
               e.KeyCode = Keys.Right) Then
                ' Letters or a minus sign are dropped here, while the listed navigation and delete
                ' keys pass through.
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    Private Sub txtNumero_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero.TextChanged
        btnChiama.Enabled = txtNumero.Text <> String.Empty
    End Sub

End Class
