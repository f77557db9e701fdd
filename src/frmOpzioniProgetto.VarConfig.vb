' Manages the project options dialog's list of configuration variables (VariabiliConfig, shown in
' dgvVarConfCAN) and the adding of CAN nodes (NodiCAN, shown in dgvNodi), including single and
' bulk add, delete, edit and consecutive-fill actions. The detail controls act as an editor:
' before another row is loaded or the list changes, their contents are written back into the item
' whose index is held in IdSelItem(2) (IdSelItem(1) for nodes), so save-before-load order keeps
' edits from being lost. FlgOnLoad is raised while code moves the grid selection itself, so the
' selection and combo handlers neither write back nor reload halfway through. Bulk actions open
' the modal frmRichiesta and then read the count from Risposta. Option Compare Text makes the =
' and <> string comparisons here case-insensitive.
Option Compare Text

Partial Public Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Lays out the data-read controls for the current target. The bit-filter checkbox exists only
    ''' for ARM processors, and on any other processor it is forced unchecked so the first branch
    ''' below can never be taken with a hidden, checked box.
    ''' </summary>
    Public Sub VisualizzazioneNumDataRead()
        chkFiltraBitVar.Visible = Terminale.Microprocessore.Contains("ARM")
        If Not Terminale.Microprocessore.Contains("ARM") Then
            chkFiltraBitVar.Checked = False
        End If

        ' ARM with filtering on swaps the data-read combo for the filter-count combo and uses the
        ' filter help strings.
        If Terminale.Microprocessore.Contains("ARM") AndAlso chkFiltraBitVar.Checked Then
            lblHelpDataRead.Visible = True
            lblNumDataRead.Visible = True
            cmbNumDataRead.Visible = False
            cmbNumFiltriBitVar.Visible = True
            lblNumDataRead.Text = ResourcesLang(1434)
            ToolTipHelp.SetToolTip(lblHelpDataRead, ResourcesLang(1435))
            lblHelpDataRead.Text = ResourcesLang(1443)
        Else
            ' Without the filter, the data-read controls show when Opzioni(11) is set or an ARM
            ' target uses WORD_WIDE size, compared case-insensitively; a non-ARM target with
            ' Opzioni(11) off hides all three.
            lblHelpDataRead.Visible = (Terminale.Opzioni(11)) Or (Terminale.Microprocessore.Contains("ARM") And cmbDimensione.Text = "WORD_WIDE")
            lblNumDataRead.Visible = (Terminale.Opzioni(11)) Or (Terminale.Microprocessore.Contains("ARM") And cmbDimensione.Text = "WORD_WIDE")
            cmbNumDataRead.Visible = (Terminale.Opzioni(11)) Or (Terminale.Microprocessore.Contains("ARM") And cmbDimensione.Text = "WORD_WIDE")
            cmbNumFiltriBitVar.Visible = False
            lblNumDataRead.Text = ResourcesLang(981) & " :"
            ToolTipHelp.SetToolTip(lblHelpDataRead, ResourcesLang(1261) & vbNewLine & ResourcesLang(1262) & vbNewLine & ResourcesLang(1263) & vbNewLine)
            ' Index 0 selects help string 1441, any other index 1442, matching
            ' ImpostaTestoHelpData.
            lblHelpDataRead.Text = ResourcesLang(If(cmbNumDataRead.SelectedIndex = 0, 1441, 1442))
        End If
    End Sub

    Private Sub cmbNumDataRead_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbNumDataRead.SelectedIndexChanged
        ' With an empty list there is no real selection to describe, so the help text is left
        ' unchanged.
        If cmbNumDataRead.Items.Count <= 0 Then
            Exit Sub
        End If

        ImpostaTestoHelpData()
    End Sub

    ''' <summary>
    ''' Same text choice as VisualizzazioneNumDataRead, but changes only the help label, not
    ''' visibility.
    ''' </summary>
    Private Sub ImpostaTestoHelpData()
        If Terminale.Microprocessore.Contains("ARM") AndAlso chkFiltraBitVar.Checked Then
            lblHelpDataRead.Text = ResourcesLang(1443)
        Else
            lblHelpDataRead.Text = ResourcesLang(If(cmbNumDataRead.SelectedIndex = 0, 1441, 1442))
        End If
    End Sub

    Private Sub cmbSerialeConfCan_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSerialeConfCan.SelectedIndexChanged
        ' While SelectThisVarConfig or CaricaDatiVariabileConfig fill the combos, the change must
        ' not be echoed into the grid row.
        If FlgOnLoad Then Exit Sub
        ' Column 2 of the current grid row mirrors the serial port; column 3 mirrors the CAN
        ' address in the handler below.
        dgvVarConfCAN.Item(2, dgvVarConfCAN.CurrentCellAddress.Y).Value = cmbSerialeConfCan.Text
    End Sub

    Private Sub cmbIndirizzoCAN_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbIndirizzoCAN.SelectedIndexChanged
        If FlgOnLoad Then Exit Sub
        dgvVarConfCAN.Item(3, dgvVarConfCAN.CurrentCellAddress.Y).Value = cmbIndirizzoCAN.Text
    End Sub

    Private Sub AggiungiVariabileConfig(sender As System.Object, e As System.EventArgs) Handles btnAggiungiVarConfCan.Click
        ' -1 means a single add, so the name prompt gets no "[n]" suffix; the last item is
        ' selected even if the prompt was cancelled.
        EseguiAggiungiVariabileConfig(-1)

        ' Seleziono l'ultima variabile config
        SelectThisVarConfig(VariabiliConfig.Count - 1)
    End Sub

    Private Sub btnAggiungiXVarConfCan_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiungiXVarConfCan.Click
        ImgBackRichiesta = 12
        frmRichiesta.lblRichiesta.Text = ResourcesLang(965)
        frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(470)
        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        frmRichiesta.ShowDialog()

        Dim i As Integer

        ' An empty answer or zero is treated as cancel.
        If Risposta = String.Empty Then Exit Sub
        If CInt(Risposta) = 0 Then Exit Sub

        ' Stops at the first failed add (512 limit reached or blank name), so answering 3 and
        ' cancelling the second prompt leaves one new variable.
        For i = 0 To CInt(Risposta) - 1
            If Not EseguiAggiungiVariabileConfig(i) Then Exit For
        Next

        SelectThisVarConfig(VariabiliConfig.Count - 1)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid first so the row exists, then selects it under FlgOnLoad and loads its
    ''' details explicitly, since the suppressed SelectionChanged handler won't. A negative index
    ''' (empty list) only refreshes.
    ''' </summary>
    Private Sub SelectThisVarConfig(IdToSelect As Integer)
        AggiornaListaVariabili(False)
        If IdToSelect < 0 Then Exit Sub

        FlgOnLoad = True
        dgvVarConfCAN.CurrentCell = dgvVarConfCAN.Item(0, IdToSelect)
        dgvVarConfCAN.Rows(IdToSelect).Selected = True
        dgvVarConfCAN.Item(0, IdToSelect).Selected = True
        dgvVarConfCAN.FirstDisplayedScrollingRowIndex = IdToSelect
        CaricaDatiVariabileConfig()
        FlgOnLoad = False
    End Sub

    Private Function EseguiAggiungiVariabileConfig(NumVarConfig As Integer) As Boolean
        ' Hard cap of 512 variables; returning False also ends the bulk-add loop.
        If VariabiliConfig.Count >= 512 Then
            MessageBox.Show(ResourcesLang(269), ResourcesLang(209), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' Writes the editor back into the currently selected variable before the list grows and
        ' the editor is reloaded.
        EseguiSalvataggioVarConfig(IdSelItem(2))

        ' Aggiungo una variabile config
        Dim NomeVariabile As String = InputBox(ResourcesLang(235) & If(NumVarConfig < 0, String.Empty, " [" & (NumVarConfig + 1).ToString & "]") & vbNewLine & "[MAX 20 char]", ResourcesLang(220), "CONFIG_VAR_" & VariabiliConfig.Count.ToString.PadLeft(3, "0"c))

        ' The default name is built from the current count, e.g. with 7 variables
        ' "CONFIG_VAR_007", and bulk adds show "[i+1]" in the prompt; an empty result, such as
        ' from Cancel, adds nothing.
        If NomeVariabile = String.Empty Then Return False

        VariabiliConfig.Add(New StrutturaVariabileConfig)

        ' Names are cut to 20 characters, so a 25-character entry keeps its first 20.
        If NomeVariabile.Length > 20 Then
            VariabiliConfig(VariabiliConfig.Count - 1).Nome = NomeVariabile.Substring(0, 20)
        Else
            VariabiliConfig(VariabiliConfig.Count - 1).Nome = NomeVariabile
        End If

        Return True
    End Function

    Private Sub CancellaVariabileConfig(sender As Object, e As System.EventArgs) Handles btnCancellaVarConfCan.Click
        Dim iVar As Integer
        Dim Risp As DialogResult

        Try
            ' Column 0 holds the 1-based variable number, so subtracting 1 gives the list index.
            ' Any exception here shows the message, clears FlgOK and closes the whole dialog.
            iVar = CInt(dgvVarConfCAN.Item(0, dgvVarConfCAN.CurrentCellAddress.Y).Value) - 1
            Risp = MessageBox.Show(ResourcesLang(240) & vbNewLine & (iVar + 1).ToString & " : " & VariabiliConfig(iVar).Nome, ResourcesLang(221), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Risp = Windows.Forms.DialogResult.Yes Then
                VariabiliConfig.RemoveAt(iVar)
                ' Rebuilding the grid renumbers the rows so column 0 again matches list positions.
                AggiornaListaVariabili(False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub btnCancellaXVarConfCan_Click(sender As System.Object, e As System.EventArgs) Handles btnCancellaXVarConfCan.Click
        Dim i As Integer, iVar As Integer

        Try
            ImgBackRichiesta = 13
            frmRichiesta.lblRichiesta.Text = ResourcesLang(966)
            frmRichiesta.Text = ResourcesLang(23) & " X " & ResourcesLang(470)
            frmRichiesta.txtRisposta.Text = "1"
            frmRichiesta.txtRisposta.MaxLength = 3
            ' The first selected row's index is recorded in StartIdVar before the count dialog
            ' opens.
            StartIdVar = dgvVarConfCAN.SelectedRows.Item(0).Index
            frmRichiesta.ShowDialog()

            If Risposta = String.Empty Then Exit Sub
            If CInt(Risposta) = 0 Then Exit Sub

            For i = 0 To CInt(Risposta) - 1
                ' The grid is not refreshed inside the loop, so every pass reads the same number
                ' and removes the same index, deleting consecutive items from the selected one:
                ' row showing 4 with answer 3 removes original items 4, 5 and 6.
                iVar = CInt(dgvVarConfCAN.Item(0, dgvVarConfCAN.CurrentCellAddress.Y).Value) - 1
                VariabiliConfig.RemoveAt(iVar)
            Next

            AggiornaListaVariabili(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub EseguiSalvataggioVarConfig(IdV As Integer)
        ' An index of -1 (no single row selected) or past the end is ignored, so nothing is saved.
        If IdV < 0 Or IdV > VariabiliConfig.Count - 1 Then Exit Sub
        'modifica
        VariabiliConfig(IdV).Com = cmbSerialeConfCan.Text
        VariabiliConfig(IdV).Valore = txtValore.Text
        VariabiliConfig(IdV).NodeAddr = cmbIndirizzoCAN.Text
        VariabiliConfig(IdV).Indice = txtIndice.Text
        VariabiliConfig(IdV).SubIndice = txtSubIndice.Text
        VariabiliConfig(IdV).DimVar = cmbDimensioneCAN.Text
    End Sub

    ''' <summary>
    ''' Fills the editor from the variable in the current row. The serial list is rebuilt from
    ''' TmpTerm.Seriali without "INTERNAL", plus "CAN_0" when the terminal has CanOpen, and at the
    ''' end IdSelItem(2) is set so the next save targets this variable.
    ''' </summary>
    Private Sub CaricaDatiVariabileConfig()
        Dim iVarConfig As Integer, i As Integer

        Try
            gbImpVarConfCan.Visible = True

            ' Recupero Id della config var.
            If dgvVarConfCAN.CurrentCellAddress.Y < 0 Then Exit Sub
            ' Grid number minus one gives the list index; a row without a valid number stops the
            ' load.
            iVarConfig = CInt(dgvVarConfCAN.Item(0, dgvVarConfCAN.CurrentCellAddress.Y).Value) - 1
            If iVarConfig < 0 Then Exit Sub

            ' serial
            cmbSerialeConfCan.Items.Clear()
            cmbSerialeConfCan.Items.AddRange(RiempiCombo(TmpTerm.Seriali))
            cmbSerialeConfCan.Items.Remove("INTERNAL")
            If Terminale.CanOpen Then cmbSerialeConfCan.Items.Add("CAN_0")
            cmbSerialeConfCan.SelectedItem = VariabiliConfig(iVarConfig).Com

            ' Indirizzo
            cmbIndirizzoCAN.Items.Clear()
            ' Addresses 0 to 127 are added as strings so SelectedItem can match the stored
            ' NodeAddr text.
            For i = 0 To 127
                cmbIndirizzoCAN.Items.Add(i.ToString)
            Next
            cmbIndirizzoCAN.SelectedItem = VariabiliConfig(iVarConfig).NodeAddr
            txtValore.Text = VariabiliConfig(iVarConfig).Valore

            ' Indice 
            txtIndice.Text = VariabiliConfig(iVarConfig).Indice

            ' Sub Indice
            txtSubIndice.Text = VariabiliConfig(iVarConfig).SubIndice

            ' Dimensione
            cmbDimensioneCAN.SelectedItem = VariabiliConfig(iVarConfig).DimVar

            ' Salvo ID nodo selezionato
            IdSelItem(2) = iVarConfig
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only edits to column 1, the name, are handled; a blank name is reverted to the stored one.
    ''' </summary>
    Private Sub dgvVarConfCAN_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvVarConfCAN.CellValueChanged
        ' Modificato nome variabile
        If dgvVarConfCAN.CurrentCellAddress.X <> 1 Then Exit Sub
        Dim iVar As Integer = CInt(dgvVarConfCAN.Item(0, dgvVarConfCAN.CurrentCellAddress.Y).Value) - 1

        ' Non-empty text is copied into the variable named by column 0 of the same row.
        If dgvVarConfCAN.Item(1, dgvVarConfCAN.CurrentCellAddress.Y).Value IsNot Nothing _
           AndAlso dgvVarConfCAN.Item(1, dgvVarConfCAN.CurrentCellAddress.Y).Value.ToString <> String.Empty Then
            VariabiliConfig(iVar).Nome = dgvVarConfCAN.Item(1, dgvVarConfCAN.CurrentCellAddress.Y).Value.ToString
        Else
            dgvVarConfCAN.Item(1, dgvVarConfCAN.CurrentCellAddress.Y).Value = VariabiliConfig(iVar).Nome
        End If
    End Sub

    ''' <summary>
    ''' Saves the previously selected variable first, then loads the new one. With zero or several
    ''' rows selected, IdSelItem(2) becomes -1 so later saves are skipped, and the details are
    ''' hidden.
    ''' </summary>
    Private Sub dgvVarConfCAN_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvVarConfCAN.SelectionChanged
        Try
            ' Salvataggio variabile
            If FlgOnLoad Then Exit Sub
            EseguiSalvataggioVarConfig(IdSelItem(2))

            If dgvVarConfCAN.SelectedRows.Count = 1 Then
                CaricaDatiVariabileConfig()
            Else
                IdSelItem(2) = -1
                NascondiDatiVariabili(False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' True gives the copy prompt (1109), used for COM and dimension; False gives the increment
    ''' prompt (967) for numeric fields.
    ''' </summary>
    Private Sub InizializzaCopiaIncrementaVarConfig(FlgCopiaVarExt As Boolean)
        If FlgCopiaVarExt Then
            ImgBackRichiesta = 23
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1109)
        Else
            ImgBackRichiesta = 14
            frmRichiesta.lblRichiesta.Text = ResourcesLang(967)
        End If
        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        ' Requires a selected row; the first selected index goes to StartIdVar.
        StartIdVar = dgvVarConfCAN.SelectedRows.Item(0).Index
        frmRichiesta.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each consecutive-fill button sets its title, opens the shared count dialog and passes a
    ''' field code 0–5 to RichiestaNumVarConfig.
    ''' </summary>
    Private Sub btnSerVarConfConsecutivi_Click(sender As System.Object, e As System.EventArgs) Handles btnSerVarConfConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(223)
        InizializzaCopiaIncrementaVarConfig(True)
        RichiestaNumVarConfig(0) ' COM
    End Sub

    Private Sub btnValVarConfConsecutivi_Click(sender As System.Object, e As System.EventArgs) Handles btnValVarConfConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(262)
        InizializzaCopiaIncrementaVarConfig(False)
        RichiestaNumVarConfig(1) ' Valore
    End Sub


    Private Sub btnAddrVarConfConsecutivi_Click(sender As System.Object, e As System.EventArgs) Handles btnAddrVarConfConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(224)
        InizializzaCopiaIncrementaVarConfig(False)
        RichiestaNumVarConfig(2) ' Addr
    End Sub


    Private Sub btnIndVarConfConsecutivi_Click(sender As System.Object, e As System.EventArgs) Handles btnIndVarConfConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(263)
        InizializzaCopiaIncrementaVarConfig(False)
        RichiestaNumVarConfig(3) ' Indice
    End Sub

    Private Sub btnSubVarConfConsecutivi_Click(sender As System.Object, e As System.EventArgs) Handles btnSubVarConfConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(231)
        InizializzaCopiaIncrementaVarConfig(False)
        RichiestaNumVarConfig(4) ' SubIndice
    End Sub

    Private Sub btnDimVarConfConsecutivi_Click(sender As System.Object, e As System.EventArgs) Handles btnDimVarConfConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(228)
        InizializzaCopiaIncrementaVarConfig(True)
        RichiestaNumVarConfig(5) ' Dimensione
    End Sub

    ''' <summary>
    ''' Applies the editor's value to Risposta rows starting at the current grid row, row by row.
    ''' COM and dimension are copied, numeric fields get start + Incremento * i, clamped at the top:
    ''' address 120 with Incremento 5 over 3 rows gives 120, 125, 127.
    ''' </summary>
    Public Sub RichiestaNumVarConfig(IdRichiesta As Integer)
        Dim i As Integer, iRiga As Integer, IdVar As Integer

        Try
            If Risposta = String.Empty Then Exit Sub
            If CInt(Risposta) = 0 Then Exit Sub
            ' The starting row is kept so it can be reselected after the grid is rebuilt.
            iRiga = dgvVarConfCAN.CurrentCellAddress.Y
            For i = 0 To CInt(Risposta) - 1
                ' Prendo l'id della variabile
                IdVar = CInt(dgvVarConfCAN.Item(0, dgvVarConfCAN.CurrentCellAddress.Y + i).Value) - 1
                ' Incremento il valore
                Select Case IdRichiesta
                    Case 0 ' COM
                        VariabiliConfig(IdVar).Com = cmbSerialeConfCan.Text
                    Case 1 ' Valore
                        VariabiliConfig(IdVar).Valore = (CInt(txtValore.Text) + (Incremento * i)).ToString
                    Case 2 ' Indirizzo CAN
                        If (CInt(cmbIndirizzoCAN.Text) + (Incremento * i)) < 128 Then
                            VariabiliConfig(IdVar).NodeAddr = (CInt(cmbIndirizzoCAN.Text) + (Incremento * i)).ToString
                        Else
                            VariabiliConfig(IdVar).NodeAddr = "127"
                        End If
                    Case 3 ' Indice
                        ' Index values of 65535 or more are stored as "65535", subindex values of
                        ' 255 or more as "255"; there is no lower clamp.
                        If (CInt(txtIndice.Text) + (Incremento * i)) < 65535 Then
                            VariabiliConfig(IdVar).Indice = (CInt(txtIndice.Text) + (Incremento * i)).ToString
                        Else
                            VariabiliConfig(IdVar).Indice = "65535"
                        End If
                    Case 4 ' SubIndice
                        If (CInt(txtSubIndice.Text) + (Incremento * i)) < 255 Then
                            VariabiliConfig(IdVar).SubIndice = (CInt(txtSubIndice.Text) + (Incremento * i)).ToString
                        Else
                            VariabiliConfig(IdVar).SubIndice = "255"
                        End If
                    Case 5 ' Dimensione
                        VariabiliConfig(IdVar).DimVar = cmbDimensioneCAN.Text
                End Select
            Next

            ' The selected variable is also row i = 0, so this save writes the same start values
            ' the loop gave it.
            EseguiSalvataggioVarConfig(IdSelItem(2))

            ' Aggiorno lista variabili
            AggiornaListaVariabili(False)
            ' Rebuilding the grid loses the selection, so the starting row is selected and
            ' reloaded again.
            SelectThisVarConfig(iRiga)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub AggiungiNodo(sender As System.Object, e As System.EventArgs) Handles btnAggiungiNodo.Click
        ' Same pattern as variables: -1 means a single add without a "[n]" prompt suffix.
        EseguiAggiungiNodo(-1)

        ' Seleziono l'utlimo nodo
        SelectLastNodo()
    End Sub

    Private Sub btnAggiungiXNodi_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiungiXNodi.Click
        ImgBackRichiesta = 15
        frmRichiesta.lblRichiesta.Text = ResourcesLang(970)
        frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(210)
        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        frmRichiesta.ShowDialog()

        Dim i As Integer

        ' Only an empty answer cancels here; zero simply runs no iterations.
        If Risposta = String.Empty Then Exit Sub

        For i = 0 To CInt(Risposta) - 1
            If Not EseguiAggiungiNodo(i) Then Exit For
        Next

        ' Seleziono l'utlimo nodo
        SelectLastNodo()
    End Sub

    ''' <summary>
    ''' Rebuilds the node grid, then selects and loads the last node under FlgOnLoad so selection
    ''' handlers don't interfere; an empty list stops after the refresh.
    ''' </summary>
    Private Sub SelectLastNodo()
        AggiornaElencoNodi()

        If NodiCAN.Count <= 0 Then Exit Sub

        FlgOnLoad = True
        dgvNodi.CurrentCell = dgvNodi.Item(0, NodiCAN.Count - 1)
        dgvNodi.Rows(NodiCAN.Count - 1).Selected = True
        dgvNodi.Item(0, NodiCAN.Count - 1).Selected = True
        dgvNodi.FirstDisplayedScrollingRowIndex = NodiCAN.Count - 1
        CaricaDatiNodo()
        FlgOnLoad = False
    End Sub

    Private Function EseguiAggiungiNodo(NumNodo As Integer) As Boolean
        ' Hard cap of 128 nodes; False also ends the bulk-add loop.
        If NodiCAN.Count >= 128 Then
            MessageBox.Show(ResourcesLang(268), ResourcesLang(210), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim NomeNodo As String

        ' Salvo il nome del nodo corrente
        EseguiSalvataggioNodo(IdSelItem(1))

        ' Creo un nuovo nodo
        NomeNodo = InputBox(ResourcesLang(961) & vbNewLine & "[MAX 30 char]", ResourcesLang(247), "NODE_CAN_" & NodiCAN.Count.ToString.PadLeft(3, "0"c))

        ' Default name follows the count, e.g. "NODE_CAN_003" with three nodes; an empty result
        ' adds no node.
        If NomeNodo = String.Empty Then Return False

        NodiCAN.Add(New StrutturaNodoCan)

        ' Node names are cut to 30 characters.
        If NomeNodo.Length > 30 Then
            NodiCAN(NodiCAN.Count - 1).Nome = NomeNodo.Substring(0, 30)
        Else
            NodiCAN(NodiCAN.Count - 1).Nome = NomeNodo
        End If

        Return True
    End Function

End Class
