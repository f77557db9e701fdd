' Click handlers of the variable editor: they copy another variable's image or string lists into
' the selected one, pick a data address from the list dialog, and change the symbolic name or
' comment of an operand. Operands are found through IdOperandi with an upper-case key built as
' area, Separatore, address, and the index it returns addresses ElencoOperandi and IdSimbolico.
' Each edit to an operand sits between SalvaUndo(3, True) and SalvaUndo(3, False). Option Compare
' Text makes string comparisons here case-insensitive, including the Select Case on the type.
Option Compare Text

Imports System.Resources

Partial Public Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub btnCopiaVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiaVar.Click
        ' The combo text is read as an index followed by a colon, so "7: NAME" gives iCopia = 7.
        ' The part before the first colon is trimmed and converted.
        Dim iCopia As Int32 = CInt(cmbCopiaVar.Text.Substring(0, cmbCopiaVar.Text.IndexOf(":")).Trim)
        Dim NomeBak As String = txtNomeVar.Text
        Dim i, j, k, l, m, n As Int32

        CaricaVariabile(iCopia)
        ' Only the lists that belong to the chosen type are copied from entry iCopia into entry
        ' SelectVar. TOUCH copies nothing.
        Select Case cmbTipoVar.Text
            Case "OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"
                ElencoVariabili(SelectVar).Ref_0 = ElencoVariabili(iCopia).Ref_0
                ElencoVariabili(SelectVar).Ref_1 = ElencoVariabili(iCopia).Ref_1
                ' The target V image list takes the source's length and the F list is emptied, so
                ' only V entries carry over.
                Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiV, ElencoVariabili(iCopia).ElencoImmaginiV.Count)
                Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiF, 0)
                For j = 0 To ElencoVariabili(iCopia).ElencoImmaginiV.Count - 1
                    ElencoVariabili(SelectVar).ElencoImmaginiV(j) = ElencoVariabili(iCopia).ElencoImmaginiV(j)
                Next
            Case "BIT_OBJ"
                ElencoVariabili(SelectVar).Ref_0 = ElencoVariabili(iCopia).Ref_0
                ElencoVariabili(SelectVar).Ref_1 = ElencoVariabili(iCopia).Ref_1
                ' BIT_OBJ keeps exactly one image in each of V and F, both taken from element 0 of
                ' the source.
                Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiV, 1)
                Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiF, 1)
                ElencoVariabili(SelectVar).ElencoImmaginiV(0) = ElencoVariabili(iCopia).ElencoImmaginiV(0)
                ElencoVariabili(SelectVar).ElencoImmaginiF(0) = ElencoVariabili(iCopia).ElencoImmaginiF(0)
            Case "STR", "TACHI"
                ' For each language index of the source, the target V string list is sized to
                ' match the source and F is cleared. The target is indexed with the same k, so it
                ' needs at least as many languages.
                For k = 0 To ElencoVariabili(iCopia).LingueStr.Count - 1
                    Array.Resize(ElencoVariabili(SelectVar).LingueStr(k).ElencoStringheV, ElencoVariabili(iCopia).LingueStr(k).ElencoStringheV.Count)
                    Array.Resize(ElencoVariabili(SelectVar).LingueStr(k).ElencoStringheF, 0)
                    For l = 0 To ElencoVariabili(iCopia).LingueStr(k).ElencoStringheV.Count - 1
                        ElencoVariabili(SelectVar).LingueStr(k).ElencoStringheV(l) = ElencoVariabili(iCopia).LingueStr(k).ElencoStringheV(l)
                    Next
                Next
            Case "BIT_STR"
                For m = 0 To ElencoVariabili(iCopia).LingueStr.Count - 1
                    ' BIT_STR fixes both lists at 16 entries per language, then copies V and F
                    ' pairs for as many entries as the source V list has.
                    Array.Resize(ElencoVariabili(SelectVar).LingueStr(m).ElencoStringheV, 16)
                    Array.Resize(ElencoVariabili(SelectVar).LingueStr(m).ElencoStringheF, 16)
                    For n = 0 To ElencoVariabili(iCopia).LingueStr(m).ElencoStringheV.Count - 1
                        ElencoVariabili(SelectVar).LingueStr(m).ElencoStringheV(n) = ElencoVariabili(iCopia).LingueStr(m).ElencoStringheV(n)
                        ElencoVariabili(SelectVar).LingueStr(m).ElencoStringheF(n) = ElencoVariabili(iCopia).LingueStr(m).ElencoStringheF(n)
                    Next
                Next
            Case "TOUCH"
        End Select

        Call VisualizzaOggetti(iCopia)
        ' Puts back the name captured before CaricaVariabile and VisualizzaOggetti ran, so the
        ' edited variable keeps its own name.
        txtNomeVar.Text = NomeBak
    End Sub
    Private Sub btnSfogliaData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfogliaData.Click

        ObjElenco = -1 'Apro l'elenco di I/R e nn di tutti i dati..
        IdElenco = cmbIndirizzoVar.Text

        frmElenco.SelezionaTipoDati(False)
        ' Sel_Elenco works both ways: before the dialog it preselects the current address in upper
        ' case, and after it holds the chosen key.
        Sel_Elenco = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text.ToUpper
        frmElenco.Text = ResourcesLang(674)

        frmElenco.ShowDialog()
        ' The fields are filled only when the dialog was confirmed and the returned key names a
        ' known operand. The address becomes the text after the first Separatore.
        If FlgOK And IdOperandi.ContainsKey(Sel_Elenco) Then
            txtIndirizzoVar.Text = Sel_Elenco.Substring(Sel_Elenco.IndexOf(Separatore) + 1)
            txtSimbolico.Text = Simb_Elenco
            txtCommento.Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Commento
        End If
    End Sub
    Private Sub btnScriviSimb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScriviSimb.Click
        Dim FlgErrore As Boolean
        Dim ValSimb As String
        Dim KeyEle As String = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text
        Dim KeySim As String

        ' Lookups use the upper-case key. Because Or does not short-circuit, both tests always
        ' run.
        If Not IdOperandi.ContainsKey(KeyEle.ToUpper) Or KeyEle = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If Terminale.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        FlgErrore = False : ImgBackRichiesta = 8
        frmRichiesta.Text = ResourcesLang(669)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & KeyEle & " ] "
        frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi(KeyEle.ToUpper)).Simbolico
        ' The prompt is prefilled with the current symbol. Risposta is cut to 12 characters again
        ' below, since MaxLength only limits typing.
        frmRichiesta.txtRisposta.MaxLength = 12
        frmRichiesta.ShowDialog()
        ValSimb = Risposta
        If ValSimb.Length > 12 Then ValSimb = ValSimb.Substring(0, 12)
        KeySim = KeyEle.ToUpper
        ' CheckSimbolico decides whether the name is accepted for this key. On rejection nothing
        ' is stored.
        If Not CheckSimbolico(ValSimb, KeySim) Then
            MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ValSimb = String.Empty
        Else
            ' Undo snapshots are taken before and after the change. IdSimbolico keeps the
            ' upper-case form used for lookups, while ElencoOperandi keeps the case as typed.
            Call SalvaUndo(3, True)
            ElencoOperandi(IdOperandi(KeyEle.ToUpper)).Simbolico = ValSimb
            IdSimbolico(IdOperandi(KeyEle.ToUpper)) = ValSimb.ToUpper
            Call SalvaUndo(3, False)
            txtSimbolico.Text = ValSimb
            FlgChangeSimb = True
        End If

    End Sub
    Private Sub btnSalvaComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaComm.Click
        Dim KeyEle As String = cmbIndirizzoVar.Text & Separatore & txtIndirizzoVar.Text

        If Not IdOperandi.ContainsKey(KeyEle.ToUpper) Or KeyEle = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' The comment is stored only after the user answers Yes to a prompt that shows the key and
        ' the new text.
        If MessageBox.Show(ResourcesLang(757) & " " & KeyEle.ToUpper & " ?" & vbCrLf & "[" & txtCommento.Text & "]", _
                           ResourcesLang(670), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Call SalvaUndo(3, True)
            ElencoOperandi(IdOperandi(KeyEle.ToUpper)).Commento = txtCommento.Text
            Call SalvaUndo(3, False)
        End If
    End Sub
End Class
