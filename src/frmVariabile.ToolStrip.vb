' Handles the variable editor's toolbar buttons and keyboard shortcuts. Escape and Enter route to
' the cancel and save handlers. F3 to F9 fire other buttons only while those buttons are visible
' or enabled. Cancelling copies the backups in TmpElencoStr, TmpElencoObj and SaveRef_0/SaveRef_1
' back into the selected variable, then closes with FlgOK False. Saving validates the address and
' image lists, calls SalvaVariabile and closes with FlgOK True. Option Compare Text makes the
' type-name comparisons such as "BIT_OBJ" case-insensitive.
Option Compare Text

Partial Public Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Dichiarazioni varie "

#End Region

    Private Sub frmVariabile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Checking Visible or Enabled first means a shortcut can never run an action that its
        ' button does not currently offer.
        Select Case e.KeyCode
            Case Keys.Escape ' Esce
                tsbEsci_Click(sender, e)
            Case Keys.Enter ' Salva
                tsbSalva_Click(sender, e)
            Case Keys.F3
                If btnMassimo.Visible = True Then
                    btnMassimo_Click(sender, e)
                End If
            Case Keys.F4
                If btnScriviSimb.Enabled = True Then
                    btnScriviSimb_Click(sender, e)
                End If
            Case Keys.F5
                If btnSalvaComm.Enabled = True Then
                    btnSalvaComm_Click(sender, e)
                End If
            Case Keys.F6
                If btnSfogliaData.Enabled = True Then
                    btnSfogliaData_Click(sender, e)
                End If
            Case Keys.F7
                If tsbEditorStringhe.Enabled = True Then
                    tsbEditorStringhe_Click(sender, e)
                End If
            Case Keys.F8
                If tsbEditorImmagini.Enabled = True Then
                    tsbEditorImmagini_Click(sender, e)
                End If
            Case Keys.F9
                If tsbVarEsterne.Enabled = True Then
                    tsbVarEsterne_Click(sender, e)
                End If
            Case Keys.F11 ' Help
                Try
                    ' The help file is opened at a fixed topic, and any exception is shown as a
                    ' message instead of escaping the key handler.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "SetUpVariables.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select

    End Sub

    Private Sub tsbEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEsci.Click
        Dim ii, iii, i1 As Integer
        Dim iiF As Integer

        ' Symbols are refreshed even on cancel, before the variable's values are restored.
        If FlgChangeSimb = True Then AggiornaSimbolici()
        ' Recupero le precedenti impostazioni
        With ElencoVariabili(SelectVar)
            ' Ripristino le precedenti impostazioni
            ' Ripristino Valori Stringhe
            If TmpElencoStr.Count > 0 Then
                ' Each language's arrays are resized to the lengths saved for language 0, so all
                ' languages end up the same size. TmpElencoStr must hold one entry per language.
                For ii = 0 To Lingue.Count - 1
                    Array.Resize(.LingueStr(ii).ElencoStringheV, TmpElencoStr(0).ElencoStringheV.Count)
                    Array.Resize(.LingueStr(ii).ElencoStringheF, TmpElencoStr(0).ElencoStringheF.Count)

                    ' After the resize, language 0's count equals the saved count, so it bounds
                    ' the copy for every language.
                    For iii = 0 To .LingueStr(0).ElencoStringheV.Count - 1
                        .LingueStr(ii).ElencoStringheV(iii) = TmpElencoStr.Item(ii).ElencoStringheV(iii)
                    Next
                    For i1 = 0 To .LingueStr(0).ElencoStringheF.Count - 1
                        .LingueStr(ii).ElencoStringheF(i1) = TmpElencoStr.Item(ii).ElencoStringheF(i1)
                    Next
                Next
            End If
            ' Ripristino Valori Oggetti
            Array.Resize(.ElencoImmaginiV, TmpElencoObj.Count)
            ' The image list takes the backup's length before the copy. For example, three saved
            ' images after a new fourth was added gives back exactly three, and an empty backup
            ' gives an empty list.
            For iiF = 0 To .ElencoImmaginiV.Count - 1
                .ElencoImmaginiV(iiF) = TmpElencoObj(iiF)
            Next

            ' Ripristino valori REF
            .Ref_0 = SaveRef_0
            .Ref_1 = SaveRef_1
        End With

        ' FlgOK False tells whoever opened the form that the edit was abandoned.
        FlgOK = False
        Me.Close()
    End Sub

    Private Sub tsbSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalva.Click
        ' The address is required only while its field is shown.
        If txtIndirizzoVar.Visible = True And txtIndirizzoVar.Text = String.Empty Then
            MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Object-type variables need at least one image in the V list before they can be saved.
        If (cmbTipoVar.Text = "OBJ" OrElse cmbTipoVar.Text = "ANI_OBJ" OrElse cmbTipoVar.Text = "MOVING_OBJ" OrElse cmbTipoVar.Text = "ROTATING_OBJ") And ElencoVariabili(SelectVar).ElencoImmaginiV.Count = 0 Then
            MessageBox.Show(ResourcesLang(890), ResourcesLang(891), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' BIT_OBJ needs an image for both states, checked one after the other so the message names
        ' the missing bit, 1 for the V list and 0 for the F list.
        If cmbTipoVar.Text = "BIT_OBJ" And ElencoVariabili(SelectVar).ElencoImmaginiV.Count = 0 Then
            MessageBox.Show("BIT 1 : " & ResourcesLang(890), ResourcesLang(891), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If cmbTipoVar.Text = "BIT_OBJ" And ElencoVariabili(SelectVar).ElencoImmaginiF.Count = 0 Then
            MessageBox.Show("BIT 0 : " & ResourcesLang(890), ResourcesLang(891), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Any failure here aborts the save and leaves the form open.
        If ControllaSpazioVarPagine() = False Then Exit Sub

        SalvaVariabile()
        MDIMain.AggiornaPosizioneCursore()
        If FlgChangeSimb = True Then AggiornaSimbolici()

        FlgOK = True
        Me.Close()
    End Sub

    Private Sub tsbEditorStringhe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditorStringhe.Click
        frmEditorStringhe.ShowDialog()
    End Sub

    Private Sub tsbEditorImmagini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditorImmagini.Click
        ' The lists are trimmed before the image editor opens, so it sees only images that the
        ' current type can use.
        ControllaElenchiImmagini()
        frmEditObj.ShowDialog()
        ' A BIT_OBJ has two lists, so the single count label is updated only for other types.
        If cmbTipoVar.Text <> "BIT_OBJ" Then lblNumeroStrObj.Text = ResourcesLang(655) & " : " & ElencoVariabili(SelectVar).ElencoImmaginiV.Count
    End Sub

    Private Sub tsbVarEsterne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVarEsterne.Click
        frmSceltaVarExt.ShowDialog()
    End Sub

    Private Sub ControllaElenchiImmagini()
        If cmbTipoVar.Text = "BIT_OBJ" Then
            ' A BIT_OBJ keeps at most one image per state: three V images become just the first.
            If ElencoVariabili(SelectVar).ElencoImmaginiV.Count > 1 Then Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiV, 1)
            If ElencoVariabili(SelectVar).ElencoImmaginiF.Count > 1 Then Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiF, 1)
        Else
            Array.Resize(ElencoVariabili(SelectVar).ElencoImmaginiF, 0)
            lblNumeroStrObj.Text = ResourcesLang(655) & " : " & ElencoVariabili(SelectVar).ElencoImmaginiV.Count
        End If
    End Sub

End Class
