' Edits the TCP client connection settings and a list of data slots kept in shared globals such as
' TCP_Client_Slots, using a grid of slots and a group box that edits the selected slot. Only one
' slot is bound to the editor at a time: IdSelSlot records it, EseguiSalvataggioSlot writes the
' editor back before selection changes, adds and bulk edits, and CaricaDatiSlot loads the next
' slot. AggiornaListaSlots rebuilds the grid from the list, and the shared FlgOnLoad flag is
' raised around programmatic grid changes so the selection and combo handlers neither save nor
' load halfway through. Numeric text boxes are filtered on key down and clamped to per-field
' ranges on every text change. Option Compare Text makes the string comparisons below
' case-insensitive, including the control-name checks.
Option Compare Text

Public Class frmTcpClient

    ''' <summary>
    ''' Both range fields are reset on each Controls_TextChanged call, from the name of the box
    ''' being edited, and are read in its Finally block to clamp the text.
    ''' </summary>
    Private MinValueText As Long      'valore minimo del testo nella casella di testo
    Private MaxValueText As Long      'valore massimo del testo nella casella di testo
    Private FlgModify As Boolean
    ''' <summary>
    ''' -1 means no slot is bound, so a later save does nothing. CaricaDatiSlot sets it only after a
    ''' slot loads completely, and NascondiDatiSlot clears it.
    ''' </summary>
    Private IdSelSlot As Int32        'indice dello slot selezionato nella lista degli slot

    ''' <summary>
    ''' F7 and F8 are shortcuts that forward to the address and port buttons, matching the "[F7]"
    ''' and "[F8]" captions.
    ''' </summary>
    Private Sub frmTcpClient_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F7
                Call btnTcpClientAddr_Click(sender, e)
            Case Windows.Forms.Keys.F8
                Call btnTcpClientPort_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Header values are copied into the boxes before SetupEventHandlers runs, so the range checks
    ''' in Controls_TextChanged are not applied during this first fill. A Device Id left empty
    ''' starts as "0".
    ''' </summary>
    Private Sub frmTcpClient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        IdSelSlot = -1
        If TCP_Client_Device_Id = String.Empty Then TCP_Client_Device_Id = "0"
        lblValTcpClientAddr.Text = "= " + TCP_Client_IP
        lblValTcpClientPort.Text = "= " + TCP_Client_Port
        txtTcpClientDeviceId.Text = TCP_Client_Device_Id
        txtTcpClientPlantId.Text = TCP_Client_Plant_Id
        txtTcpClientPlantToken.Text = TCP_Client_Plant_Token
        txtTcpClientCmdToken.Text = TCP_Client_Cmd_Token
        Call AggiornaTestiTcpClient()
        Call SetupEventHandlers()
        ' Filling the grid last also selects row 0 and loads that slot into the editor.
        Call AggiornaListaSlots()
    End Sub

    ''' <summary>
    ''' Column 0 gets no caption here. It holds the 1-based slot number, which the other handlers
    ''' turn back into a list index by subtracting 1.
    ''' </summary>
    Private Sub AggiornaTestiTcpClient()
        Me.Text = ResourcesLang(1377)
        lblTcpClientAddr.Text = ResourcesLang(991)
        lblTcpClientPort.Text = ResourcesLang(992)
        btnTcpClientAddr.Text = ResourcesLang(100) + " [F7]"
        btnTcpClientPort.Text = ResourcesLang(100) + " [F8]"
        gbImpSlotTcpClient.Text = ResourcesLang(1387)
        btnAggiungiSlot.Text = ResourcesLang(1378)
        btnAggiungiXSlots.Text = ResourcesLang(1379)
        btnCancellaSlot.Text = ResourcesLang(1380)
        btnCancellaXSlots.Text = ResourcesLang(1381)
        btnAnnulla.Text = ResourcesLang(202)
        dgvSlotsTcpClient.Columns(1).HeaderText = ResourcesLang(446)
        dgvSlotsTcpClient.Columns(2).HeaderText = ResourcesLang(215)
        dgvSlotsTcpClient.Columns(3).HeaderText = ResourcesLang(272)
    End Sub

    ''' <summary>
    ''' Before closing, the header boxes and the slot currently in the editor are written back to
    ''' the globals.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        TCP_Client_Device_Id = txtTcpClientDeviceId.Text
        TCP_Client_Plant_Id = txtTcpClientPlantId.Text
        TCP_Client_Plant_Token = txtTcpClientPlantToken.Text
        TCP_Client_Cmd_Token = txtTcpClientCmdToken.Text
        Call EseguiSalvataggioSlot(IdSelSlot)
        Me.Close()
    End Sub

    Private Sub btnTcpClientAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTcpClientAddr.Click
        Dim PosPunto1 As Integer
        Dim PosPunto2 As Integer
        Try
            frmIP_Address.lblTitolo.Text = "TCP Client Address"
            PosPunto1 = lblValTcpClientAddr.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If(PosPunto1 > 0, lblValTcpClientAddr.Text.Substring(2, PosPunto1 - 2), "0")
            PosPunto2 = lblValTcpClientAddr.Text.IndexOf(".", PosPunto1 + 1)
            frmIP_Address.txtIPAddr1.Text = If(PosPunto2 > 0, lblValTcpClientAddr.Text.Substring(PosPunto1 + 1, PosPunto2 - PosPunto1 - 1), "0")
            PosPunto1 = lblValTcpClientAddr.Text.IndexOf(".", PosPunto2 + 1)
            frmIP_Address.txtIPAddr2.Text = If(PosPunto1 > 0, lblValTcpClientAddr.Text.Substring(PosPunto2 + 1, PosPunto1 - PosPunto2 - 1), "0")
            frmIP_Address.txtIPAddr3.Text = lblValTcpClientAddr.Text.Substring(PosPunto1 + 1)
            frmIP_Address.ShowDialog()
            ' An empty Risposta after the dialog is treated as no answer, and the address is left
            ' unchanged. Otherwise the four parts in Risp_ETH are joined again, and the global
            ' keeps only the text after "= ".
            If Risposta <> String.Empty Then
                lblValTcpClientAddr.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                TCP_Client_IP = lblValTcpClientAddr.Text.Substring(2)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112) + " [G]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' MaxLength 5 still allows values up to 99999, so the answer is clamped: "70000" becomes
    ''' "65535". Text that is not a number makes CInt throw, which is reported by the Catch below.
    ''' </summary>
    Private Sub btnTcpClientPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTcpClientPort.Click
        Try
            ImgBackRichiesta = 26
            FlgOK = False
            frmRichiesta.lblRichiesta.Text = ResourcesLang(400) + " : "
            frmRichiesta.Text = "Port"
            frmRichiesta.txtRisposta.Text = lblValTcpClientPort.Text.Substring(2)
            frmRichiesta.txtRisposta.MaxLength = 5
            frmRichiesta.ShowDialog()
            If Risposta <> String.Empty Then
                If CInt(Risposta) > 65535 Then Risposta = "65535"
                lblValTcpClientPort.Text = "= " + Risposta
                TCP_Client_Port = lblValTcpClientPort.Text.Substring(2)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112) + " [H]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The combo text is mirrored into column 2 of the current row so the grid shows the change at
    ''' once. This is skipped while FlgOnLoad marks a programmatic reload.
    ''' </summary>
    Private Sub cmbEnabled_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEnabled.SelectedIndexChanged
        If Not FlgOnLoad Then
            dgvSlotsTcpClient.Item(2, dgvSlotsTcpClient.CurrentCellAddress.Y).Value = cmbEnabled.Text
        End If
    End Sub

    ''' <summary>
    ''' A new slot is always appended, so after a successful add the last row is the one selected.
    ''' </summary>
    Private Sub AggiungiSlot(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiSlot.Click
        If EseguiAggiungiSlot(-1) Then Call SelectThisSlot(TCP_Client_Slots.Count - 1)
    End Sub

    ''' <summary>
    ''' Up to 999 slots can be requested. The loop stops at the first add that fails, either when
    ''' the 256-slot limit is reached or when the name prompt is cancelled, and the slots already
    ''' added are kept.
    ''' </summary>
    Private Sub btnAggiungiXSlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiXSlots.Click
        ImgBackRichiesta = 27
        frmRichiesta.lblRichiesta.Text = ResourcesLang(1388)
        frmRichiesta.Text = ResourcesLang(1379)
        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        frmRichiesta.ShowDialog()
        If Risposta = String.Empty Then Exit Sub
        If CInt(Risposta) = 0 Then Exit Sub
        For c As Integer = 0 To CInt(Risposta) - 1
            If Not EseguiAggiungiSlot(c) Then
                Exit For
            End If
        Next
        If TCP_Client_Slots.Count > 0 Then Call SelectThisSlot(TCP_Client_Slots.Count - 1)
    End Sub

    ''' <summary>
    ''' AggiornaListaSlots always ends with row 0 selected and clears FlgOnLoad. The flag is raised
    ''' again here so that moving the selection to IdToSelect does not make SelectionChanged save or
    ''' load, and the editor is then loaded explicitly.
    ''' </summary>
    Private Sub SelectThisSlot(ByVal IdToSelect As Int32)
        Call AggiornaListaSlots()
        FlgOnLoad = True
        dgvSlotsTcpClient.Rows(IdToSelect).Selected = True
        dgvSlotsTcpClient(0, IdToSelect).Selected = True
        dgvSlotsTcpClient.FirstDisplayedScrollingRowIndex = IdToSelect
        Call CaricaDatiSlot()
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Returns False when the list already holds 256 slots or the name prompt returns empty. The
    ''' editor is saved first because the caller rebuilds the grid afterwards.
    ''' </summary>
    Private Function EseguiAggiungiSlot(ByVal NumSlot As Int32) As Boolean
        Dim NomeSlot As String
        If TCP_Client_Slots.Count >= 256 Then
            MessageBox.Show(ResourcesLang(1385), ResourcesLang(1377), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Call EseguiSalvataggioSlot(IdSelSlot)
        ' The default name is "SLOT_" plus the current count padded to three digits: with 7 slots
        ' it is "SLOT_007". In a batch the prompt adds the 1-based position, so NumSlot 0 shows "
        ' [1]".
        NomeSlot = InputBox(ResourcesLang(1384) + If(NumSlot >= 0, " [" + (NumSlot + 1).ToString + "]", String.Empty) + vbNewLine + "[MAX 20 char]", ResourcesLang(1378), "SLOT_" + TCP_Client_Slots.Count.ToString.PadLeft(3, "0"c), -1, -1)
        If NomeSlot = String.Empty Then Return False
        TCP_Client_Slots.Add(New StrutturaSlotTcpClient)
        ' Names are cut to their first 20 characters, matching the "[MAX 20 char]" hint in the
        ' prompt.
        If NomeSlot.Length > 20 Then
            TCP_Client_Slots(TCP_Client_Slots.Count - 1).Nome = NomeSlot.Substring(0, 20)
        Else
            TCP_Client_Slots(TCP_Client_Slots.Count - 1).Nome = NomeSlot
        End If
        Return True
    End Function

    Private Sub btnCancellaSlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancellaSlot.Click
        Dim CanToDel As Int32
        Dim Rispo As Windows.Forms.DialogResult

        Try
            ' The index comes from the slot number in column 0 of the current row, not from the
            ' row position.
            CanToDel = CInt(dgvSlotsTcpClient(0, dgvSlotsTcpClient.CurrentCellAddress.Y).Value) - 1
            Rispo = MessageBox.Show(ResourcesLang(1386) + vbNewLine + (CanToDel + 1).ToString + " : " + TCP_Client_Slots(CanToDel).Nome, ResourcesLang(1380), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Rispo = Windows.Forms.DialogResult.Yes Then
                TCP_Client_Slots.RemoveAt(CanToDel)
                Call AggiornaListaSlots()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every pass reads the same current row, and the grid is rebuilt only after the loop, so the
    ''' same list index is removed each time. With the row showing 3 and an answer of 2, index 2 is
    ''' removed twice, which deletes slots 3 and 4. Running past the end of the list throws, and the
    ''' Catch closes the form with the earlier removals kept.
    ''' </summary>
    Private Sub btnCancellaXSlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancellaXSlots.Click
        Dim CanToDel As Int32
        Try
            ImgBackRichiesta = 28
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1389)
            frmRichiesta.Text = ResourcesLang(1381)
            frmRichiesta.txtRisposta.Text = "1"
            frmRichiesta.txtRisposta.MaxLength = 3
            StartIdVar = dgvSlotsTcpClient.SelectedRows(0).Index
            frmRichiesta.ShowDialog()
            If Risposta = String.Empty Then Exit Sub
            If CInt(Risposta) = 0 Then Exit Sub
            For c As Integer = 0 To CInt(Risposta) - 1
                CanToDel = CInt(dgvSlotsTcpClient(0, dgvSlotsTcpClient.CurrentCellAddress.Y).Value) - 1
                TCP_Client_Slots.RemoveAt(CanToDel)
            Next
            Call AggiornaListaSlots()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The range check makes both -1 and an index left stale by a deletion a no-op. Text fields are
    ''' stored as typed, and Enabled is derived from the combo text through Check_True.
    ''' </summary>
    Private Sub EseguiSalvataggioSlot(ByVal IdV As Int32)
        If IdV < 0 Or IdV > (TCP_Client_Slots.Count - 1) Then Exit Sub
        TCP_Client_Slots(IdV).Enabled = Check_True(cmbEnabled.Text)
        TCP_Client_Slots(IdV).Var_Id = txtVarId.Text
        TCP_Client_Slots(IdV).Sensor_Id = txtSensorId.Text
        TCP_Client_Slots(IdV).E_Mode = txtE_Mode.Text
        TCP_Client_Slots(IdV).Timer_Sec = txtTimerSec.Text
        TCP_Client_Slots(IdV).Mem_Address = txtMemAddr.Text
        TCP_Client_Slots(IdV).Mem_Type = txtMemType.Text
    End Sub

    ''' <summary>
    ''' The group box is made visible before the checks, so an early exit leaves it shown with the
    ''' previous values. Setting SelectedIndex and the text boxes raises their change handlers, and
    ''' the text handler clamps each value as it is loaded.
    ''' </summary>
    Private Sub CaricaDatiSlot()
        Dim SlotSelected As Int32
        Try
            gbImpSlotTcpClient.Visible = True
            If dgvSlotsTcpClient.CurrentCellAddress.Y < 0 Then Exit Sub
            SlotSelected = CInt(dgvSlotsTcpClient(0, dgvSlotsTcpClient.CurrentCellAddress.Y).Value) - 1
            If SlotSelected < 0 Then Exit Sub
            cmbEnabled.Items.Clear()
            cmbEnabled.Items.Add(ResourcesLang(1383))
            cmbEnabled.Items.Add(ResourcesLang(1382))
            ' Item 1 stands for enabled and item 0 for disabled, so the two Add calls above must
            ' keep this order.
            cmbEnabled.SelectedIndex = If(TCP_Client_Slots(SlotSelected).Enabled = True, 1, 0)
            txtVarId.Text = TCP_Client_Slots(SlotSelected).Var_Id
            txtSensorId.Text = TCP_Client_Slots(SlotSelected).Sensor_Id
            txtE_Mode.Text = TCP_Client_Slots(SlotSelected).E_Mode
            txtTimerSec.Text = TCP_Client_Slots(SlotSelected).Timer_Sec
            txtMemAddr.Text = TCP_Client_Slots(SlotSelected).Mem_Address
            txtMemType.Text = TCP_Client_Slots(SlotSelected).Mem_Type
            IdSelSlot = SlotSelected
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only edits in column 1, the name column, are handled. An empty or cleared name is put back
    ''' from the stored slot, and any other text becomes the slot's new name.
    ''' </summary>
    Private Sub dgvSlotsTcpClient_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSlotsTcpClient.CellValueChanged
        Dim Id As Integer
        If dgvSlotsTcpClient.CurrentCellAddress.X = 1 Then
            Id = CInt(dgvSlotsTcpClient(0, dgvSlotsTcpClient.CurrentCellAddress.Y).Value) - 1
            If dgvSlotsTcpClient(1, dgvSlotsTcpClient.CurrentCellAddress.Y).Value IsNot Nothing AndAlso dgvSlotsTcpClient(1, dgvSlotsTcpClient.CurrentCellAddress.Y).Value.ToString <> String.Empty Then
                TCP_Client_Slots(Id).Nome = dgvSlotsTcpClient(1, dgvSlotsTcpClient.CurrentCellAddress.Y).Value.ToString
            Else
                dgvSlotsTcpClient(1, dgvSlotsTcpClient.CurrentCellAddress.Y).Value = TCP_Client_Slots(Id).Nome
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the slot that was bound before the change, then loads the new one when exactly one row
    ''' is selected. With zero rows or several rows selected, the editor is hidden and unbound.
    ''' </summary>
    Private Sub dgvSlotsTcpClient_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSlotsTcpClient.SelectionChanged
        Try
            If FlgOnLoad Then Exit Sub
            Call EseguiSalvataggioSlot(IdSelSlot)
            If dgvSlotsTcpClient.SelectedRows.Count = 1 Then
                Call CaricaDatiSlot()
            Else
                Call NascondiDatiSlot()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The flag only picks which prompt and background the dialog uses. The starting row is stored
    ''' in StartIdVar before the dialog opens, and the count entered comes back in Risposta.
    ''' </summary>
    Private Sub InizializzaCopiaIncrementaSlot(ByVal FlgCopiaVarExt As Boolean)
        If FlgCopiaVarExt Then
            ImgBackRichiesta = 29
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1391)
        Else
            ImgBackRichiesta = 30
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1390)
        End If
        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        StartIdVar = dgvSlotsTcpClient.SelectedRows(0).Index
        frmRichiesta.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each of these buttons opens the count dialog, then calls RichiestaNumSlot with a field code:
    ''' 0 Enabled, 1 Var_Id, 2 Sensor_Id, 3 E_Mode, 4 Timer_Sec, 5 Mem_Address, 6 Mem_Type.
    ''' </summary>
    Private Sub btnEnabledConsecutivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnabledConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(215)
        Call InizializzaCopiaIncrementaSlot(True)
        Call RichiestaNumSlot(0)
    End Sub

    Private Sub btnVarIdConsecutivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarIdConsecutivi.Click
        frmRichiesta.Text = "Var Id"
        Call InizializzaCopiaIncrementaSlot(True)
        Call RichiestaNumSlot(1)
    End Sub

    Private Sub btnSensorIdConsecutivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSensorIdConsecutivi.Click
        frmRichiesta.Text = "Sensor Id"
        Call InizializzaCopiaIncrementaSlot(False)
        Call RichiestaNumSlot(2)
    End Sub

    Private Sub btnE_ModeConsecutivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE_ModeConsecutivi.Click
        frmRichiesta.Text = "E Mode"
        Call InizializzaCopiaIncrementaSlot(False)
        Call RichiestaNumSlot(3)
    End Sub

    Private Sub btnTimerSecConsecutivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerSecConsecutivi.Click
        frmRichiesta.Text = "Timer Sec"
        Call InizializzaCopiaIncrementaSlot(False)
        Call RichiestaNumSlot(4)
    End Sub

    Private Sub btnMemAddrConsecutivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemAddrConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(272)
        Call InizializzaCopiaIncrementaSlot(False)
        Call RichiestaNumSlot(5)
    End Sub

    Private Sub btnMemTypwConsecutivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemTypeConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(270)
        Call InizializzaCopiaIncrementaSlot(True)
        Call RichiestaNumSlot(6)
    End Sub

    ''' <summary>
    ''' Writes a field into N consecutive rows, starting at the current row, and reads each row's
    ''' slot index from its column 0. Row c gets the editor value plus Incremento times c, and a
    ''' result past the field's limit is pinned to the limit. Example: Var Id 100, Incremento 5 and
    ''' N 3 give 100, 105 and 110, while a base of 65530 makes the third row 65540, which is stored
    ''' as "65535". Enabled copies the same value to every row. Running past the last row throws,
    ''' and the Catch closes the form with the earlier rows already changed.
    ''' </summary>
    Public Sub RichiestaNumSlot(ByVal IdRichiesta As Int32)
        Dim IdSlotSel As Integer
        Dim IdSlotDest As Integer
        Dim c As Integer
        Try
            If Risposta = String.Empty Then Exit Sub
            If CInt(Risposta) = 0 Then Exit Sub
            IdSlotSel = dgvSlotsTcpClient.CurrentCellAddress.Y
            For c = 0 To CInt(Risposta) - 1
                IdSlotDest = CInt(dgvSlotsTcpClient(0, dgvSlotsTcpClient.CurrentCellAddress.Y + c).Value) - 1
                Select Case IdRichiesta
                    Case 0
                        TCP_Client_Slots(IdSlotDest).Enabled = Check_True(cmbEnabled.Text)
                    Case 1
                        If CInt(txtVarId.Text) + Incremento * c < 65536 Then
                            TCP_Client_Slots(IdSlotDest).Var_Id = (CInt(txtVarId.Text) + Incremento * c).ToString
                        Else
                            TCP_Client_Slots(IdSlotDest).Var_Id = "65535"
                        End If
                    Case 2
                        If CLng(txtSensorId.Text) + Incremento * c < 4294967296L Then
                            TCP_Client_Slots(IdSlotDest).Sensor_Id = (CLng(txtSensorId.Text) + Incremento * c).ToString
                        Else
                            TCP_Client_Slots(IdSlotDest).Sensor_Id = "4294967295"
                        End If
                    Case 3
                        If CInt(txtE_Mode.Text) + Incremento * c < 256 Then
                            TCP_Client_Slots(IdSlotDest).E_Mode = (CInt(txtE_Mode.Text) + Incremento * c).ToString
                        Else
                            TCP_Client_Slots(IdSlotDest).E_Mode = "255"
                        End If
                    Case 4
                        If CInt(txtTimerSec.Text) + Incremento * c < 2147483647L Then
                            TCP_Client_Slots(IdSlotDest).Timer_Sec = (CInt(txtTimerSec.Text) + Incremento * c).ToString
                        Else
                            TCP_Client_Slots(IdSlotDest).Timer_Sec = (2147483647L).ToString
                        End If
                    Case 5
                        ' The Mem_Address limit comes from NumDATA, and a value past it becomes
                        ' NumDATA - 1.
                        If CInt(txtMemAddr.Text) + Incremento * c < NumDATA Then
                            TCP_Client_Slots(IdSlotDest).Mem_Address = (CInt(txtMemAddr.Text) + Incremento * c).ToString
                        Else
                            TCP_Client_Slots(IdSlotDest).Mem_Address = (NumDATA - 1).ToString
                        End If
                    Case 6
                        If CInt(txtMemType.Text) + Incremento * c < 256 Then
                            TCP_Client_Slots(IdSlotDest).Mem_Type = (CInt(txtMemType.Text) + Incremento * c).ToString
                        Else
                            TCP_Client_Slots(IdSlotDest).Mem_Type = "255"
                        End If
                End Select
            Next
            ' The editor's own slot is saved, and since row 0 of the loop already set its field to
            ' the base value, that value is kept. The grid is then rebuilt and the original row is
            ' selected again.
            Call EseguiSalvataggioSlot(IdSelSlot)
            Call AggiornaListaSlots()
            Call SelectThisSlot(IdSlotSel)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The delete buttons stay disabled unless there is at least one slot. FlgOnLoad is raised for
    ''' the whole rebuild, so clearing and refilling rows does not run the save and load in
    ''' SelectionChanged. It is lowered on both exit paths.
    ''' </summary>
    Private Sub AggiornaListaSlots()
        Dim Riga As DataGridViewRow
        Dim i As Int32 = 0
        btnCancellaSlot.Enabled = False
        btnCancellaXSlots.Enabled = False
        FlgOnLoad = True
        dgvSlotsTcpClient.Rows.Clear()
        If TCP_Client_Slots.Count = 0 Then
            Call NascondiDatiSlot()
            FlgOnLoad = False
            Exit Sub
        End If
        ' Rows.Add with a count creates all rows at once. Their cells are then filled by row
        ' index, which matches the list index.
        dgvSlotsTcpClient.Rows.Add(TCP_Client_Slots.Count)
        For Each Riga In dgvSlotsTcpClient.Rows
            dgvSlotsTcpClient.Item(0, Riga.Index).Value = (Riga.Index + 1).ToString
            dgvSlotsTcpClient.Item(1, Riga.Index).Value = TCP_Client_Slots(Riga.Index).Nome
            dgvSlotsTcpClient.Item(2, Riga.Index).Value = TCP_Client_Slots(Riga.Index).Enabled
            dgvSlotsTcpClient.Item(3, Riga.Index).Value = TCP_Client_Slots(Riga.Index).Mem_Address
        Next
        ' After every rebuild row 0 is selected and its slot is loaded. Callers that need a
        ' different row use SelectThisSlot.
        dgvSlotsTcpClient.Rows(0).Selected = True
        dgvSlotsTcpClient(0, 0).Selected = True
        dgvSlotsTcpClient.FirstDisplayedScrollingRowIndex = 0
        btnCancellaSlot.Enabled = True
        btnCancellaXSlots.Enabled = True
        Call CaricaDatiSlot()
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' IdSelSlot is reset so that the next save cannot write the hidden editor's values into any
    ''' slot.
    ''' </summary>
    Private Sub NascondiDatiSlot()
        IdSelSlot = -1
        gbImpSlotTcpClient.Visible = False
        btnCancellaSlot.Enabled = False
        btnCancellaXSlots.Enabled = False
    End Sub

    ''' <summary>
    ''' When the memory address box loses focus, a one-character value is padded with a leading
    ''' zero, so "7" becomes "07". The text handler that this raises accepts "07" because it parses
    ''' to 7.
    ''' </summary>
    Private Sub CheckDataWrEnable(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemAddr.LostFocus
        Dim TxtCtrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        TxtCtrl = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        If TxtCtrl.Text.Length = 1 Then TxtCtrl.Text = "0" & TxtCtrl.Text
    End Sub

    ''' <summary>
    ''' Looks for text boxes in the first child container of the slot group box, in panels directly
    ''' inside it, and in nested group boxes one level down. Deeper controls are not reached.
    ''' </summary>
    Private Sub SetupEventHandlers()
        For Each gb As ComponentFactory.Krypton.Toolkit.KryptonGroupBox In New ComponentFactory.Krypton.Toolkit.KryptonGroupBox() {gbImpSlotTcpClient}
            For Each ctrl As Control In gb.Controls(0).Controls
                If TypeOf ctrl Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                    Call AggiungiEventiTextBox(ctrl)
                ElseIf TypeOf ctrl Is ComponentFactory.Krypton.Toolkit.KryptonPanel Then
                    For Each CtrInside As Control In ctrl.Controls
                        If TypeOf CtrInside Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                            Call AggiungiEventiTextBox(CtrInside)
                        End If
                    Next
                ElseIf TypeOf ctrl Is ComponentFactory.Krypton.Toolkit.KryptonGroupBox Then
                    For Each CtrInside As Control In ctrl.Controls(0).Controls
                        If TypeOf CtrInside Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                            Call AggiungiEventiTextBox(CtrInside)
                        End If
                    Next
                End If
            Next
        Next

        ' Three of these four are skipped by name in AggiungiEventiTextBox, so among the header
        ' boxes only Device Id gets numeric filtering and range checks.
        Call AggiungiEventiTextBox(txtTcpClientDeviceId)
        Call AggiungiEventiTextBox(txtTcpClientPlantId)
        Call AggiungiEventiTextBox(txtTcpClientPlantToken)
        Call AggiungiEventiTextBox(txtTcpClientCmdToken)

    End Sub

    ''' <summary>
    ''' Each box gets select-all on focus and on click, key filtering, and range clamping. The
    ''' excluded names keep free text.
    ''' </summary>
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        Dim TxtCtrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        TxtCtrl = CType(Ctrl, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        If TxtCtrl.Name = "txtTcpClientPlantId" OrElse TxtCtrl.Name = "txtTcpClientPlantToken" OrElse TxtCtrl.Name = "txtTcpClientCmdToken" Then Exit Sub
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TxtCtrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        TxtCtrl = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        TxtCtrl.SelectAll()
    End Sub

    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass untouched. Any other combination with Alt, Ctrl or Shift is
    ''' suppressed, which blocks shifted digits. Apart from that, only digits, keypad digits, Back,
    ''' Delete, Home, End, Insert, Left and Right are let through, so pasted text is the only way
    ''' non-digits arrive, and the text handler below deals with them.
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V)) Then Exit Sub
        If e.Alt Or e.Control Or e.Shift Then
            e.SuppressKeyPress = True
        End If
        If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Every assignment to Text inside this handler raises it again. The nested call sees the
    ''' corrected value and changes nothing more, so clamping settles after one extra pass.
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TxtCtrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Dim ValoreTesto As Long
        TxtCtrl = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Try
            MinValueText = 0
            If TxtCtrl.Text = String.Empty Then TxtCtrl.Text = "0"
            Select Case TxtCtrl.Name
                Case "txtMemAddr"
                    ' With Terminale.Plc set, the limit is the number that starts five characters
                    ' after the last "DATA" in Terminale.Data. Otherwise the limit is 0, which
                    ' forces the address to 0.
                    If Terminale.Plc Then
                        MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                    Else
                        MaxValueText = 0
                    End If
                ' Device Id shares the 0-255 range with E Mode and Mem Type. Any box not named
                ' here is limited to 65535.
                Case "txtE_Mode", "txtMemType", "txtTcpClientDeviceId"
                    MaxValueText = 255
                Case "txtSensorId"
                    MaxValueText = 4294967295L
                Case "txtTimerSec"
                    MaxValueText = 255
                Case Else
                    MaxValueText = 65535
            End Select
        Catch ex As Exception
            MaxValueText = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Text that does not parse as a Long, including a value too large for one, is reset to
            ' the minimum. In range: a Sensor Id of "5000000000" becomes "4294967295".
            If Not Long.TryParse(TxtCtrl.Text, ValoreTesto) Then TxtCtrl.Text = MinValueText.ToString
            If Convert.ToInt64(TxtCtrl.Text) < MinValueText Then TxtCtrl.Text = MinValueText.ToString
            If Convert.ToInt64(TxtCtrl.Text) > MaxValueText Then TxtCtrl.Text = MaxValueText.ToString
            ' The clamped memory address is mirrored into column 3 of the current row, unless a
            ' programmatic reload is under way or no row is current.
            If TxtCtrl.Name = "txtMemAddr" AndAlso Not FlgOnLoad AndAlso dgvSlotsTcpClient.CurrentCellAddress.Y >= 0 Then
                dgvSlotsTcpClient.Item(3, dgvSlotsTcpClient.CurrentCellAddress.Y).Value = txtMemAddr.Text
            End If
        End Try
    End Sub

End Class
