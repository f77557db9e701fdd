' Dialog that asks for four numbers, each kept within 0 to 255 in its own text box, like the four
' parts of an IP address. On load the four boxes share one set of handlers: focus or click selects
' all text, KeyDown filters keys, and TextChanged clamps the value. OK copies the boxes in order
' into Variabili_Costanti.Risp_ETH(0) to (3) and sets Risposta to "OK". Cancel leaves Risposta
' empty instead.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Public Class frmIP_Address
    Private Sub frmIP_Address_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Funzioni_Programma.SceltaIconaForm
        btnAnnulla.Text = Variabili_Costanti.ResourcesLang(10)

        AggiungiEventiTextBox(txtIPAddr0)
        AggiungiEventiTextBox(txtIPAddr1)
        AggiungiEventiTextBox(txtIPAddr2)
        AggiungiEventiTextBox(txtIPAddr3)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Index order follows the box names, so Risp_ETH(0) holds the first box. CLng relies on
        ' TextChanged having already turned an empty or non-numeric box into a number.
        Variabili_Costanti.Risp_ETH(0) = CLng(txtIPAddr0.Text)
        Variabili_Costanti.Risp_ETH(1) = CLng(txtIPAddr1.Text)
        Variabili_Costanti.Risp_ETH(2) = CLng(txtIPAddr2.Text)
        Variabili_Costanti.Risp_ETH(3) = CLng(txtIPAddr3.Text)

        Variabili_Costanti.Risposta = "OK"

        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Only OK sets Risposta to "OK", so an empty value marks a closed dialog with no values
        ' stored.
        Variabili_Costanti.Risposta = String.Empty
        Me.Close()
    End Sub

  ' / / /    C O N T R O L L O  I / O / B O X
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        Dim txtBox As KryptonTextBox
        txtBox = CType(Ctrl, KryptonTextBox)
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        ' A click on a box that already has focus raises no GotFocus, so Click also runs the
        ' select-all handler.
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click    ' Risolve problema Fast-Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub

    ' / / / / / / / / / / / / / / / / / / / / / / / / / / /   
    Private Sub Controls_GotFocus_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs)
        Dim txtBox As KryptonTextBox
        txtBox = CType(sender, KryptonTextBox)
        If Not txtBox Is Nothing Then txtBox.SelectAll()
    End Sub

    ' / / / / / / / / / / / / / / / / / / / / / / / / / / / 
    Private Sub Controls_KeyDown(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim txtBox As KryptonTextBox
        txtBox = CType(sender, KryptonTextBox)

        ' Ctrl+C and Ctrl+V pass through so copy and paste work. Pasted text is checked afterwards
        ' by Controls_TextChanged.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            'IGNORE
        ElseIf e.Alt Or e.Control Then
            ' Every other Alt or Ctrl combination is dropped.
            e.SuppressKeyPress = True
        ElseIf Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse _
            (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse _
            e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse _
            e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse _
            e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse _
            e.KeyCode = Keys.Right) Then
            'Nn permetto di digitare lettere
            e.SuppressKeyPress = True
        End If

    End Sub

    ' / / / / / / / / / / / / / / / / / / / / / / / / / / / 
    Private Sub Controls_TextChanged(ByVal sender As Object, _
                                     ByVal e As System.EventArgs)
        Dim Z As KryptonTextBox = sender
        Dim intChar As String = Z.Text
        Dim Max As Long
        Dim Min As Long

        ' Se sto caricando i dati dal database allora ignoro tutto
        If Variabili_Costanti.FlgOnLoad = True Then Exit Sub

        ' intChar was read before an emptied box is set to "0". For an empty box, IsNumeric("") is
        ' False, so Finally also writes "0".
        Try
            ' Se ho eliminato tutto allora scrivo uno 0
            If Z.Text = String.Empty Then Z.Text = "0"
            Min = 0
            Max = 255
        Catch ex As Exception
            ' If setting up the range fails, Max becomes 0, so any positive value is then clamped
            ' to "0".
            Max = 0
            MessageBox.Show(ex.Message, _
                            Variabili_Costanti.ResourcesLang(112), _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error _
                            )
        Finally
            ' Typing "300" gives 300 > 255, so the text becomes "255". That change raises
            ' TextChanged again, which finds 255 in range and stops.
            If IsNumeric(intChar) Then
                ' The keys that could type a minus sign are blocked, so a value below Min mostly
                ' arrives by paste. For example, "-5" becomes "00" through PadLeft(2).
                If CDbl(intChar) < Min Then
                    ' Se il valore è inferiore allora lo imposto al Minimo
                    Z.Text = Min.ToString.PadLeft(2, "0"c)
                End If
                If CDbl(intChar) > Max Then
                    Z.Text = Max.ToString ' Imposto il valore Massimo
                End If
            Else
                ' Non-numeric text, such as a pasted "abc", is reset to "0".
                Z.Text = "0"
            End If
        End Try
    End Sub
    ' / / /  F I N E   C O N T R O L L O   I / O / B O X

End Class
