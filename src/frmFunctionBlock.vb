Option Compare Text
' Non-modal viewer of the function block called by the ladder cell under the cursor: its variables, the
' operands the call passes to them and, while debugging, their online values.

Public Class frmFunctionBlock

    ' The viewer follows the cursor without taking the keyboard from the ladder grid.
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Public Sub MostraBlocco(ByVal Comp As StrutturaComponente)
        Dim FB As StrutturaFunctionBlock = FunctionBlock(Comp.Fronte)
        Text = ResourcesLang(1000) & " : " & FB.Nome
        lblBlocco.Text = FB.Titolo & If(FB.Commento <> String.Empty, " : " & FB.Commento, String.Empty)
        Dim Intestazioni() As String = {ResourcesLang(242), ResourcesLang(270), ResourcesLang(272), ResourcesLang(739), "Online"}
        For i As Integer = 0 To Intestazioni.Length - 1
            dgvParametri.Columns(i).HeaderText = Intestazioni(i)
        Next
        ' Online values come as "Val I:v1,v2," in Data(2) and "Val O:..." in Data(3).
        Dim ValInp() As String = ValoriOnline(Comp.Data(2))
        Dim ValOut() As String = ValoriOnline(Comp.Data(3))
        dgvParametri.Rows.Clear()
        Dim IdInp As Integer = 0, IdOut As Integer = 0
        For Each VarFB As StrutturaVariabileFunctionBlock In FB.ElencoVarFB
            Dim Parametro As String = String.Empty, Valore As String = String.Empty
            If VarFB.Tipo = "INPUT" Then
                If IdInp < ElencoInpFB.Count Then Parametro = ElencoInpFB(IdInp)
                If IdInp < ValInp.Length Then Valore = ValInp(IdInp)
                IdInp += 1
            Else
                If IdOut < ElencoOutFB.Count Then Parametro = ElencoOutFB(IdOut)
                If IdOut < ValOut.Length Then Valore = ValOut(IdOut)
                IdOut += 1
            End If
            dgvParametri.Rows.Add(VarFB.Indirizzo, VarFB.Tipo, VarFB.Operando, Parametro, Valore)
        Next
    End Sub

    Private Function ValoriOnline(ByVal Testo As String) As String()
        If Testo Is Nothing OrElse Not Testo.StartsWith("Val ") OrElse Testo.IndexOf(":") < 0 Then Return New String() {}
        Return Testo.Substring(Testo.IndexOf(":") + 1).TrimEnd(","c).Split(","c)
    End Function

End Class
