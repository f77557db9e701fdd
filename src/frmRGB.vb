' Lets the user enter red, green and blue components and shows their 16-bit color value in hex and
' decimal. On load it sets localized captions, puts 0 in the three text boxes and attaches the
' same focus, click, key and text-change handlers to each. The key handler limits typing to digits
' and editing keys. The text-change handler clamps values to 0–255 and turns blank or non-numeric
' text into 0, so the convert button normally gets usable numbers.
Option Compare Text
Option Explicit On
Imports System.Convert

Partial Public Class frmRGB

#Region "Initialize Form"

    Private Sub frmRGB_Address_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = SceltaIconaForm()

        Me.lblTitolo.Text = ResourcesLang(1418)
        Me.btnChiudi.Text = ResourcesLang(202)
        Me.btnConverti.Text = ResourcesLang(1417)
        Me.lblColore16Bit.Text = ResourcesLang(1419)

        Me.txtR.Text = "0"
        Me.txtG.Text = "0"
        Me.txtB.Text = "0"

        AggiungiEventiTextBox(Me.txtR)
        AggiungiEventiTextBox(Me.txtG)
        AggiungiEventiTextBox(Me.txtB)

    End Sub

    Private Sub btnConverti_Click(sender As Object, e As EventArgs) Handles btnConverti.Click

        ' The three texts are implicitly converted to integers for FromArgb, which rejects any
        ' component outside 0–255.
        Dim Colore16Bit As String = ConvertiColore16Bit(Drawing.Color.FromArgb(Me.txtR.Text, Me.txtG.Text, Me.txtB.Text), False)

        ' The returned string is read as hex, so a result of F800 would display as 0xF800 Hex and
        ' 63488 Dec.
        lblColore16Bit.Text = ResourcesLang(1419) & vbCrLf & "0x" & Colore16Bit & " Hex" & vbCrLf & Convert.ToInt32(Colore16Bit, 16) & " Dec"

    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click

        Risposta = String.Empty
        Me.Close()

    End Sub

    ''' <summary>
    ''' The cast fails for any control that is not a KryptonTextBox, so only those boxes should be
    ''' passed.
    ''' </summary>
    Private Sub AggiungiEventiTextBox(Ctrl As Control)

        Dim CtrlTXT As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(Ctrl, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown

    End Sub

    ''' <summary>
    ''' Selecting all on focus or click means a new entry replaces the whole value.
    ''' </summary>
    Private Sub Controls_GotFocus_Click(sender As Object, e As EventArgs)

        Dim CtrlTXT As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        If Not CtrlTXT Is Nothing Then
            CtrlTXT.SelectAll()
        End If

    End Sub

    Private Sub Controls_KeyDown(sender As Object, e As KeyEventArgs)

        Dim CtrlTXT As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        ' Pasted text skips this key filter and is checked only by the text-change handler.
        If e.Control = True And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            'Copia o incolla del testo dentro le varie textbox, allora esci
            Exit Sub
        ElseIf e.Alt = True Or e.Control = True Then
            'Impedisci imput combinazione Alt+Ctrl(AltGr)
            e.SuppressKeyPress = True
        ElseIf Not (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) AndAlso _
            Not (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) AndAlso _
            Not e.KeyCode = Keys.Back AndAlso Not e.KeyCode = Keys.Delete AndAlso _
            Not e.KeyCode = Keys.Home AndAlso Not e.KeyCode = Keys.End AndAlso _
            Not e.KeyCode = Keys.Insert AndAlso _
            Not e.KeyCode = Keys.Left AndAlso Not e.KeyCode = Keys.Right Then
            'Impedisce l'imput di caratteri non consentiti
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub Controls_TextChanged(sender As Object, e As EventArgs)

        Dim CtrlTXT As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Dim Testo As String = CtrlTXT.Text
        Dim ValMax As Long, ValMin As Long

        ' While FlgOnLoad is True, no validation or correction happens.
        If FlgOnLoad = True Then
            Exit Sub
        End If

        Try
            ' Testo still holds the empty text, and IsNumeric of an empty string is False, so
            ' Finally leaves the new 0 alone.
            If CtrlTXT.Text = String.Empty Then
                CtrlTXT.Text = "0"
            End If
            ValMin = 0
            ValMax = 255

        Catch ex As Exception
            ValMax = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Setting Text raises this handler again, so "300" becomes 255 and a pasted "-5"
            ' becomes "00".
            If IsNumeric(Testo) Then

                If CDbl(Testo) < ValMin Then
                    CtrlTXT.Text = ValMin.ToString.PadLeft(2, "0")
                End If

                If CDbl(Testo) > ValMax Then
                    CtrlTXT.Text = ValMax.ToString
                End If
            ElseIf Testo <> String.Empty Then
                CtrlTXT.Text = "0"
            End If
        End Try

    End Sub

#End Region

End Class
