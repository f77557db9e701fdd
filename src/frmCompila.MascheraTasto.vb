' Records a key for a page by setting that key's bit in two hex-string masks stored per page and
' type: function keys named "F_n" go in an 8-digit mask, and the other keys in a 4-digit mask.
' Option Compare Text makes every id comparison below case-insensitive.
Option Compare Text

Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub s20MascheraTasto(id As String, IdP As Integer, Tipo As Integer)
        Dim KeyMask As Double
        Dim KeyMaskKey As Double
        ' When this option is set, only A to D map, to bits 1, 2, 5 and 0, and "F_" ids are
        ' ignored.
        If Variabili_Costanti.Terminale.Opzioni(7) Then
            Select Case id
                Case "A"
                    KeyMaskKey = 2 ^ 1
                Case "B"
                    KeyMaskKey = 2 ^ 2
                Case "C"
                    KeyMaskKey = 2 ^ 5
                Case "D"
                    KeyMaskKey = 2 ^ 0
                Case Else
            End Select
        Else
            Select Case id
            Case "STOP"
                KeyMaskKey = 2 ^ 14
            Case "FRD", "START"
                KeyMaskKey = 2 ^ 13
            Case "FLU", "MODE"
                KeyMaskKey = 2 ^ 12
            Case ".", "MAN"
                KeyMaskKey = 2 ^ 11
            Case "+-", "SETUP"
                KeyMaskKey = 2 ^ 10
            Case "K", "SAVE"
                KeyMaskKey = 2 ^ 9
            Case "PRG", "EDIT"
                KeyMaskKey = 2 ^ 8
            Case "INF", "SHIFT"
                KeyMaskKey = 2 ^ 7
            Case "ALR", "A"
                KeyMaskKey = 2 ^ 6
            Case "R"
                KeyMaskKey = 2 ^ 5
            Case "L"
                KeyMaskKey = 2 ^ 4
            Case "D"
                KeyMaskKey = 2 ^ 3
            Case "U"
                KeyMaskKey = 2 ^ 2
            Case "C", "ESC"
                KeyMaskKey = 2 ^ 1
            Case "E"
                KeyMaskKey = 2 ^ 0
            End Select
            ' For "F_3", KeyMask is 2^2 = 4, so bit 2 is set. CInt throws if the suffix is not
            ' numeric.
            If (id.Length >= 2 AndAlso id.Substring(0, 2) = "F_") Then KeyMask = 2 ^ (CInt(id.Substring(2)) - 1)
        End If
        ' The stored hex is parsed, ORed with the new bit and written back in upper case, padded
        ' to 8 digits. An unmatched id leaves the bit at 0, so the value is unchanged.
        PaginaS20(IdP).KeyMask(Tipo) = Convert.ToString(Convert.ToInt32(PaginaS20(IdP).KeyMask(Tipo), 16) Or Convert.ToInt32(KeyMask), 16).PadLeft(8, "0").ToUpper
        ' For example, "STOP" on "0001" gives 4000 Or 1, which is "4001".
        PaginaS20(IdP).KeyMaskKey(Tipo) = Convert.ToString(Convert.ToInt32(PaginaS20(IdP).KeyMaskKey(Tipo), 16) Or Convert.ToInt32(KeyMaskKey), 16).PadLeft(4, "0").ToUpper
    End Sub
End Class
