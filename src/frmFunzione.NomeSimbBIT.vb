' Fills the form's word and bit fields from a bit symbol typed by the user, using a
' case-insensitive lookup in ElencoBIT_DATA, with FlgChangeSim guarding against the re-entry its
' own text writes cause.
Option Compare Text

Partial Public Class frmFunzione
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    Private Sub txtNomeSimbBIT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeSimbBIT.TextChanged
        Dim i As Integer
        Dim IndexStart, lenght As Integer
        Dim dv, S As String
        ' If either flag is set, another update is writing the fields, so this change is ignored.
        If FlgChangeInd Or FlgChangeSim Then Exit Sub

        FlgChangeSim = True
        txtBit_0.Text = String.Empty
        txtCommentoBIT.Text = String.Empty

        If txtNomeSimbBIT.Text <> String.Empty Then
            ' Ricerca di un eventuale simbolo esistente
            For Each S In Variabili_Costanti.ElencoBIT_DATA.Keys
                ' Each key's list is read at indices 0 to 15, so it needs at least 16 entries; the
                ' first match found wins.
                For i = 0 To 2 * 8 - 1
                    If ((Variabili_Costanti.ElencoBIT_DATA(S)(i).Simbolico.ToUpper <> String.Empty) And (txtNomeSimbBIT.Text.ToUpper = Variabili_Costanti.ElencoBIT_DATA(S)(i).Simbolico.ToUpper)) Then
                        ' The address is the key with its first five characters dropped.
                        txtIndirizzo_1.Text = S.Substring(5)
                        dv = "DATA" & Variabili_Costanti.Separatore & txtIndirizzo_1.Text
                        ' The selection is saved because rewriting the text with the stored casing
                        ' moves the caret.
                        IndexStart = txtNomeSimbBIT.SelectionStart
                        lenght = txtNomeSimbBIT.SelectionLength

                        If Variabili_Costanti.IdOperandi.ContainsKey(dv) = True Then
                            txtNomeSimb.Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(dv)).Simbolico
                            txtCommento.Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(dv)).Commento
                        Else
                            txtNomeSimb.Text = String.Empty
                            txtCommento.Text = String.Empty
                        End If

                        txtBit_0.Text = Variabili_Costanti.ElencoBIT_DATA(S)(i).Indirizzo
                        txtCommentoBIT.Text = Variabili_Costanti.ElencoBIT_DATA(S)(i).Commento
                        ' This assignment raises TextChanged again, which returns at once while
                        ' FlgChangeSim is True.
                        txtNomeSimbBIT.Text = Variabili_Costanti.ElencoBIT_DATA(S)(i).Simbolico
                        txtNomeSimbBIT.Focus()
                        txtNomeSimbBIT.SelectionStart = IndexStart
                        txtNomeSimbBIT.SelectionLength = lenght
                        FlgChangeSim = False
                        Exit Sub
                    End If
                Next
            Next
        End If
        ' Reached when nothing matched, so the bit fields stay cleared.
        FlgChangeSim = False
    End Sub

End Class
