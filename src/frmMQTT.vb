' Edits the MQTT connection settings, which are held in shared variables, and the list of slot
' records in MQTT_List_JSON, which is shown one row per slot in dgvSlotsMqtt. Load copies the
' shared values into the controls, attaches numeric-entry handlers and builds the grid. When the
' grid selection changes, the editor fields are first written back into the slot named by
' IdSelSlot, and then the newly selected slot is loaded. FlgOnLoad stops that save/load cycle
' while the grid is being rebuilt by code. The modal forms frmRichiesta and frmIP_Address pass
' their answers back through the shared Risposta and Risp_ETH. Option Compare Text makes string
' tests such as "BOOL_WIDE" case-insensitive.
Option Compare Text

Public Class frmMQTT

    ''' <summary>
    ''' Bounds set by Controls_TextChanged just before it clamps a text box in its Finally block;
    ''' the minimum is always 0.
    ''' </summary>
    Dim MinValueText As Long
    Dim MaxValueText As Long
    Dim FlgModify As Boolean
    ''' <summary>
    ''' Index into MQTT_List_JSON of the slot whose data is in the editor, or -1 for none;
    ''' EseguiSalvataggioSlot ignores -1 and out-of-range values.
    ''' </summary>
    Dim IdSelSlot As Integer

    ''' <summary>
    ''' F7 and F8 run the same code as the IP and port buttons, matching the "[F7]" and "[F8]"
    ''' captions set in AggiornaTestiMqtt.
    ''' </summary>
    Private Sub frmMQTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F7
                btnMqttIpAddr_Click(sender, e)
            Case Keys.F8
                btnMqttPort_Click(sender, e)
        End Select
    End Sub

    Private Sub frmMQTT_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = SceltaIconaForm()
        ' Starts at -1 so that no slot is overwritten with empty editor fields before one has been
        ' loaded.
        IdSelSlot = -1
        'set cifre di comparazioni
        cmbCifreIntere.Items.Clear()
        cmbCifreDecimali.Items.Clear()
        ' Integer digits can be 0 to 16 and decimal digits 0 to 4; index 0 makes both show 0 until
        ' a slot is loaded.
        For i = 0 To 16
            cmbCifreIntere.Items.Add(i)
        Next
        For i = 0 To 4
            cmbCifreDecimali.Items.Add(i)
        Next
        If cmbCifreIntere.Items.Count > 0 Then cmbCifreIntere.SelectedIndex = 0
        If cmbCifreDecimali.Items.Count > 0 Then cmbCifreDecimali.SelectedIndex = 0
        'carica dati
        lblValMqttIpAddr.Text = "= " & MQTT_IP
        lblValMqttPort.Text = "= " & MQTT_Port
        txtMqttClient.Text = MQTT_Client
        txtMqttAccessToken.Text = MQTT_AccessToken
        txtMqttPass.Text = MQTT_Password
        txtMqttTopic.Text = MQTT_Topic
        txtMqttSubscribe.Text = MQTT_Subscribe
        txtMqttRequest.Text = MQTT_Request
        txtMqttResponse.Text = MQTT_Response
        txtMqttTimer.Text = MQTT_Timer.ToString
        txtMqttKeepAlive.Text = MQTT_KeepAlive.ToString
        'aggiorna testi
        AggiornaTestiMqtt()
        'setta eventi
        SetupEventHandlers()
        AggiornaListaSlots()

    End Sub

    Private Sub AggiornaTestiMqtt()

        ' Captions come from ResourcesLang by index; only grid columns 1 to 3 get new headers, and
        ' column 0 keeps its designer header.
        Me.Text = ResourcesLang(1411)

        lblMqttIpAddr.Text = ResourcesLang(991)
        lblMqttPort.Text = ResourcesLang(992)
        lblMqttAccessToken.Text = "Access Token"
        btnMqttIpAddr.Text = ResourcesLang(100) & " [F7]"
        btnMqttPort.Text = ResourcesLang(100) & " [F8]"

        gbImpListaMqtt.Text = ResourcesLang(1387)
        btnAggiungiSlot.Text = ResourcesLang(1378)
        btnAggiungiXSlots.Text = ResourcesLang(1379)
        btnCancellaSlot.Text = ResourcesLang(1380)
        btnCancellaXSlots.Text = ResourcesLang(1381)
        btnAnnulla.Text = ResourcesLang(202)

        dgvSlotsMqtt.Columns(1).HeaderText = ResourcesLang(446)
        dgvSlotsMqtt.Columns(2).HeaderText = "DATA"
        dgvSlotsMqtt.Columns(3).HeaderText = "Timer"

        lblTesto.Text = ResourcesLang(116) & " :"
        lblCifreIntere.Text = ResourcesLang(279) & " :"
        lblCifreDecimali.Text = ResourcesLang(280) & " :"
        lblHelpLogTimer.Text = ResourcesLang(1426)
        lblDimensione.Text = ResourcesLang(228) & " :"

    End Sub

    ''' <summary>
    ''' Commits the text fields to the shared MQTT variables and saves the loaded slot before
    ''' closing. IP and port are not copied here because their own handlers write MQTT_IP and
    ''' MQTT_Port directly. The timer boxes go through Controls_TextChanged, which keeps them
    ''' numeric for CInt.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click

        MQTT_Client = txtMqttClient.Text
        MQTT_AccessToken = txtMqttAccessToken.Text
        MQTT_Password = txtMqttPass.Text
        MQTT_Topic = txtMqttTopic.Text
        MQTT_Subscribe = txtMqttSubscribe.Text
        MQTT_Request = txtMqttRequest.Text
        MQTT_Response = txtMqttResponse.Text
        MQTT_Timer = CInt(txtMqttTimer.Text)
        MQTT_KeepAlive = CInt(txtMqttKeepAlive.Text)

        EseguiSalvataggioSlot(IdSelSlot)

        Me.Close()

    End Sub

    Private Sub btnMqttIpAddr_Click(sender As Object, e As EventArgs) Handles btnMqttIpAddr.Click
        Try
            'setta testi
            frmIP_Address.lblTitolo.Text = "MQTT IP Address"
            Dim a As Integer = lblValMqttIpAddr.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If(a > 0, lblValMqttIpAddr.Text.Substring(2, a - 2), "0")
            Dim b As Integer = lblValMqttIpAddr.Text.IndexOf(".", a + 1)
            frmIP_Address.txtIPAddr1.Text = If(b > 0, lblValMqttIpAddr.Text.Substring(a + 1, b - a - 1), "0")
            a = lblValMqttIpAddr.Text.IndexOf(".", b + 1)
            frmIP_Address.txtIPAddr2.Text = If(a > 0, lblValMqttIpAddr.Text.Substring(b + 1, a - b - 1), "0")
            'ultimo numero indirizzo ip
            frmIP_Address.txtIPAddr3.Text = lblValMqttIpAddr.Text.Substring(a + 1)

            ' A non-empty Risposta means the dialog was confirmed; the four octets then come back
            ' in Risp_ETH(0..3).
            frmIP_Address.ShowDialog()

            If Risposta <> String.Empty Then
                lblValMqttIpAddr.Text = "= " & Risp_ETH(0) & "." & Risp_ETH(1) & "." & Risp_ETH(2) & "." & Risp_ETH(3)
                ' The shared value is stored without the "= " prefix.
                MQTT_IP = lblValMqttIpAddr.Text.Substring(2)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112) & " [G]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnMqttPort_Click(sender As Object, e As EventArgs) Handles btnMqttPort.Click
        Try
            ' frmRichiesta is set up through its controls and shared fields before it is shown;
            ' its reply comes back in Risposta, which is empty when nothing was confirmed.
            ImgBackRichiesta = 26
            FlgOK = False
            frmRichiesta.lblRichiesta.Text = ResourcesLang(400) & " : "
            frmRichiesta.Text = "Port"
            frmRichiesta.txtRisposta.Text = lblValMqttPort.Text.Substring(2)
            frmRichiesta.txtRisposta.MaxLength = 5
            frmRichiesta.ShowDialog()
            If Risposta <> String.Empty Then
                ' MaxLength 5 allows at most five digits, and anything above 65535 is capped, so
                ' "70000" becomes "65535"; text that is not numeric makes CInt throw, which is
                ' handled in the Catch.
                If CInt(Risposta) > 65535 Then Risposta = "65535"
                lblValMqttPort.Text = "= " & Risposta
                MQTT_Port = lblValMqttPort.Text.Substring(2)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112) & " [H]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Passing -1 leaves the "[n]" counter out of the prompt; the grid is then rebuilt and the last
    ''' row, which is the new slot, is selected.
    ''' </summary>
    Private Sub AggiungiSlot(sender As Object, e As EventArgs) Handles btnAggiungiSlot.Click
        'aggiunge un nuovo slot
        EseguiAggiungiSlot(-1)
        If MQTT_List_JSON.Count > 0 Then SelectThisSlot(MQTT_List_JSON.Count - 1)
    End Sub

    Private Sub btnAggiungiXSlots_Click(sender As Object, e As EventArgs) Handles btnAggiungiXSlots.Click

        ' Asks for a count of up to three digits; the loop stops at the first failed add, either
        ' because the limit was reached or because the name was left empty.
        ImgBackRichiesta = 27
        frmRichiesta.lblRichiesta.Text = ResourcesLang(1388)
        frmRichiesta.Text = ResourcesLang(1379)
        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        frmRichiesta.ShowDialog()

        If Risposta = String.Empty Then Return
        If CInt(Risposta) = 0 Then Return

        For i = 0 To CInt(Risposta) - 1
            'aggiunge un nuovo slot
            If EseguiAggiungiSlot(i) = False Then Exit For
        Next

        If MQTT_List_JSON.Count > 0 Then SelectThisSlot(MQTT_List_JSON.Count - 1)

    End Sub

    ''' <summary>
    ''' AggiornaListaSlots itself selects and loads row 0. The selection is then moved with
    ''' FlgOnLoad set, so SelectionChanged does not save row 0's fields, and the target is loaded
    ''' explicitly. IdToSelect must be an existing row index.
    ''' </summary>
    Private Sub SelectThisSlot(IdToSelect As Integer)
        AggiornaListaSlots()
        FlgOnLoad = True
        'seleziona quello appena creato
        dgvSlotsMqtt.CurrentCell = dgvSlotsMqtt.Item(0, IdToSelect)
        dgvSlotsMqtt.Rows(IdToSelect).Selected = True
        dgvSlotsMqtt.Item(0, IdToSelect).Selected = True
        dgvSlotsMqtt.FirstDisplayedScrollingRowIndex = IdToSelect
        CaricaDatiSlot()
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Returns False when the list already holds 256 slots or the name is empty, so multi-add loops
    ''' stop. The loaded slot is saved first because the later grid rebuild reloads the editor.
    ''' </summary>
    Private Function EseguiAggiungiSlot(NumSlot As Integer) As Boolean

        'aggiunge un nuovo slot
        If MQTT_List_JSON.Count >= 256 Then
            MessageBox.Show(ResourcesLang(1385), ResourcesLang(1377), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        EseguiSalvataggioSlot(IdSelSlot)

        Dim str As String = ResourcesLang(1384) & _
                    If(NumSlot < 0, String.Empty, " [" & (NumSlot + 1).ToString & "]") & _
                    vbCrLf & "[MAX 20 char]"

        ' The default name is "SLOT_" plus the current count padded to three digits, for example
        ' "SLOT_007" when 7 slots exist; cancelling the InputBox returns an empty string.
        Dim NewName As String = InputBox(str, ResourcesLang(1378), "SLOT_" & MQTT_List_JSON.Count.ToString.PadLeft(3, "0"c))
        If NewName = String.Empty Then Return False

        'aggiunge slot
        MQTT_List_JSON.Add(New StrutturaMqttListJson)
        ' Names longer than 20 characters are cut to their first 20 characters.
        If NewName.Length > 20 Then MQTT_List_JSON(MQTT_List_JSON.Count - 1).Nome = NewName.Substring(0, 20) Else MQTT_List_JSON(MQTT_List_JSON.Count - 1).Nome = NewName

        Return True

    End Function


    Private Sub btnCancellaSlot_Click(sender As Object, e As EventArgs) Handles btnCancellaSlot.Click
        Try
            'ricava indice salvato nella prima colonna della tabella
            Dim IdSlot As Integer = CInt(dgvSlotsMqtt.Item(0, dgvSlotsMqtt.CurrentCellAddress.Y).Value) - 1

            Dim Risp As DialogResult = MessageBox.Show(ResourcesLang(1386) & vbCrLf & (IdSlot + 1).ToString & " : " & MQTT_List_JSON(IdSlot).Nome, ResourcesLang(1380), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Risp = Windows.Forms.DialogResult.Yes Then
                MQTT_List_JSON.RemoveAt(IdSlot)
                ' The rebuild reloads row 0, which resets IdSelSlot, or sets it to -1 when the
                ' list is now empty.
                AggiornaListaSlots()
            End If
        Catch ex As Exception
            ' Any error shows the message, clears FlgOK and closes the form.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub btnCancellaXSlots_Click(sender As Object, e As EventArgs) Handles btnCancellaXSlots.Click
        Try
            ImgBackRichiesta = 28
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1389)
            frmRichiesta.Text = ResourcesLang(1381)
            frmRichiesta.txtRisposta.Text = "1"
            frmRichiesta.txtRisposta.MaxLength = 3
            StartIdVar = dgvSlotsMqtt.SelectedRows(0).Index
            frmRichiesta.ShowDialog()
            If Risposta = String.Empty Then Return
            If CInt(Risposta) = 0 Then Return
            ' The grid is rebuilt only after the loop, so every pass reads the same current-row
            ' index and removes it again, which deletes the following slots as they shift down.
            ' For example, row number 3 with a count of 2 removes the original slots 3 and 4.
            ' Going past the end of the list throws, which is handled in the Catch.
            For i = 0 To CInt(Risposta) - 1
                Dim IdVar As Integer = CInt(dgvSlotsMqtt.Item(0, dgvSlotsMqtt.CurrentCellAddress.Y).Value) - 1
                MQTT_List_JSON.RemoveAt(IdVar)
            Next
            AggiornaListaSlots()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores every editor field into slot IdV as control text, so callers can pass IdSelSlot
    ''' without checking it first.
    ''' </summary>
    Private Sub EseguiSalvataggioSlot(IdV As Integer)

        'esce se non è selezionato nessuna variabile
        If IdV < 0 Or IdV > MQTT_List_JSON.Count - 1 Then Exit Sub

        'salva dati negli slot
        MQTT_List_JSON(IdV).Testo = txtTesto.Text
        MQTT_List_JSON(IdV).Data_Addr = txtDataAddr.Text
        MQTT_List_JSON(IdV).Data_Timer = txtDataTimer.Text
        MQTT_List_JSON(IdV).Log_Timer = txtLogTimer.Text
        MQTT_List_JSON(IdV).Data_Wide = cmbDimensione.Text
        MQTT_List_JSON(IdV).Dig = cmbCifreIntere.Text
        MQTT_List_JSON(IdV).Dec = cmbCifreDecimali.Text

    End Sub

    ''' <summary>
    ''' Loads the slot named in column 0 of the current row into the editor. BOOL_WIDE changes the
    ''' integer-digits caption and hides the decimal controls. It then records IdSelSlot so that the
    ''' next selection change saves back into this slot. Setting the text boxes fires
    ''' Controls_TextChanged, which clamps the values.
    ''' </summary>
    Private Sub CaricaDatiSlot()
        Try
            gbImpListaMqtt.Visible = True
            If dgvSlotsMqtt.CurrentCellAddress.Y < 0 Then Exit Sub

            Dim SelSlot As Integer = CInt(dgvSlotsMqtt.Item(0, dgvSlotsMqtt.CurrentCellAddress.Y).Value) - 1
            'carica slot
            If SelSlot < 0 Then Exit Sub

            txtTesto.Text = MQTT_List_JSON(SelSlot).Testo
            txtDataAddr.Text = MQTT_List_JSON(SelSlot).Data_Addr
            txtDataTimer.Text = MQTT_List_JSON(SelSlot).Data_Timer
            txtLogTimer.Text = MQTT_List_JSON(SelSlot).Log_Timer
            cmbCifreIntere.Text = MQTT_List_JSON(SelSlot).Dig
            cmbCifreDecimali.Text = MQTT_List_JSON(SelSlot).Dec
            cmbDimensione.Text = MQTT_List_JSON(SelSlot).Data_Wide
            lblCifreIntere.Text = If(cmbDimensione.Text = "BOOL_WIDE", ResourcesLang(587), ResourcesLang(279))
            lblCifreDecimali.Visible = If(cmbDimensione.Text = "BOOL_WIDE", False, True)
            cmbCifreDecimali.Visible = If(cmbDimensione.Text = "BOOL_WIDE", False, True)
            btnDecConsecutivi.Visible = If(cmbDimensione.Text = "BOOL_WIDE", False, True)

            'salva var. attuale
            IdSelSlot = SelSlot

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub dgvSlotsMqtt_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSlotsMqtt.CellValueChanged

        Dim IdSlot As Integer

        ' Only edits in the name column (1) are handled: an emptied name is put back from the
        ' list, and any other text becomes the slot's new name.
        If dgvSlotsMqtt.CurrentCellAddress.X = 1 Then
            'legge dati indice e colonna della tabella
            IdSlot = CInt(dgvSlotsMqtt.Item(0, dgvSlotsMqtt.CurrentCellAddress.Y).Value) - 1
            If dgvSlotsMqtt.Item(1, dgvSlotsMqtt.CurrentCellAddress.Y).Value Is Nothing OrElse
                dgvSlotsMqtt.Item(1, dgvSlotsMqtt.CurrentCellAddress.Y).Value.ToString = String.Empty Then
                dgvSlotsMqtt.Item(1, dgvSlotsMqtt.CurrentCellAddress.Y).Value = MQTT_List_JSON(IdSlot).Nome
            Else
                'aggiorna dati
                MQTT_List_JSON(IdSlot).Nome = dgvSlotsMqtt.Item(1, dgvSlotsMqtt.CurrentCellAddress.Y).Value.ToString
            End If
        End If

    End Sub

    Private Sub dgvSlotsMqtt_SelectionChanged(sender As Object, e As EventArgs) Handles dgvSlotsMqtt.SelectionChanged
        Try
            ' Skipped while code is changing the selection. Otherwise the previous slot is saved,
            ' and then the new row is loaded, or the editor is hidden when anything other than
            ' exactly one row is selected.
            If FlgOnLoad = True Then Exit Sub
            EseguiSalvataggioSlot(IdSelSlot)

            If dgvSlotsMqtt.SelectedRows.Count = 1 Then
                CaricaDatiSlot()
            Else
                NascondiDatiSlot()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The flag only chooses the prompt text shown for copy mode or increment mode; the count
    ''' entered ends up in Risposta, which RichiestaNumSlot reads right after.
    ''' </summary>
    Private Sub InizializzaCopiaIncrementaSlot(ByVal FlgCopiaVarExt As Boolean)
        If FlgCopiaVarExt = True Then
            ImgBackRichiesta = 29
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1391)
        Else
            ImgBackRichiesta = 30
            frmRichiesta.lblRichiesta.Text = ResourcesLang(1390)
        End If

        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        StartIdVar = dgvSlotsMqtt.SelectedRows(0).Index
        frmRichiesta.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each button sets the dialog title and passes a field code to RichiestaNumSlot: 2 for the
    ''' DATA address, 3 for the DATA timer, 4 for the log timer and 7 for the width.
    ''' </summary>
    Private Sub btnDataConsecutivi_Click(sender As Object, e As EventArgs) Handles btnDataAddrConsecutivi.Click
        frmRichiesta.Text = "DATA Addr"
        InizializzaCopiaIncrementaSlot(False)
        RichiestaNumSlot(2)
    End Sub
    Private Sub btnDataTimerConsecutivi_Click(sender As Object, e As EventArgs) Handles btnDataTimerConsecutivi.Click
        frmRichiesta.Text = "DATA Timer"
        InizializzaCopiaIncrementaSlot(False)
        RichiestaNumSlot(3)
    End Sub
    Private Sub btnLogTimerConsecutivi_Click(sender As Object, e As EventArgs) Handles btnLogTimerConsecutivi.Click
        frmRichiesta.Text = "Log Timer"
        InizializzaCopiaIncrementaSlot(False)
        RichiestaNumSlot(4)
    End Sub
    Private Sub btnDataWideConsecutivi_Click(sender As Object, e As EventArgs) Handles btnDataWideConsecutivi.Click
        frmRichiesta.Text = ResourcesLang(228)
        InizializzaCopiaIncrementaSlot(True)
        RichiestaNumSlot(7)
    End Sub

    ''' <summary>
    ''' Applies the editor's value for one field to Risposta consecutive rows, starting at the
    ''' current row. Numeric fields grow by Incremento for each row and are capped. For example,
    ''' txtDataAddr 10 with Incremento 2, count 3 and NumDATA 13 gives 10, 12, 12. Rows past the end
    ''' make Item throw, and the form closes through the Catch.
    ''' </summary>
    Sub RichiestaNumSlot(ByVal IdRichiesta As Integer)

        Try
            If Risposta = String.Empty Then Exit Sub
            If CInt(Risposta) = 0 Then Exit Sub

            Dim IdVarSel As Integer = dgvSlotsMqtt.CurrentCellAddress.Y
            For i = 0 To CInt(Risposta) - 1
                Dim IdVar As Integer = CInt(dgvSlotsMqtt.Item(0, dgvSlotsMqtt.CurrentCellAddress.Y + i).Value) - 1

                Select Case IdRichiesta
                    Case 1
                        MQTT_List_JSON(IdVar).Testo = txtTesto.Text
                    Case 2
                        If CInt(txtDataAddr.Text) + Incremento * i < NumDATA Then
                            MQTT_List_JSON(IdVar).Data_Addr = (CInt(txtDataAddr.Text) + Incremento * i).ToString
                        Else
                            MQTT_List_JSON(IdVar).Data_Addr = (NumDATA - 1).ToString
                        End If
                    Case 3
                        If CInt(txtDataTimer.Text) + Incremento * i < NumDATA Then
                            MQTT_List_JSON(IdVar).Data_Timer = (CInt(txtDataTimer.Text) + Incremento * i).ToString
                        Else
                            MQTT_List_JSON(IdVar).Data_Timer = (NumDATA - 1).ToString
                        End If
                    Case 4
                        ' The log timer is capped at 600 instead of NumDATA - 1.
                        If CInt(txtLogTimer.Text) + Incremento * i < 600 Then
                            MQTT_List_JSON(IdVar).Log_Timer = (CInt(txtLogTimer.Text) + Incremento * i).ToString
                        Else
                            MQTT_List_JSON(IdVar).Log_Timer = "600"
                        End If
                    Case 5
                        MQTT_List_JSON(IdVar).Dig = cmbCifreIntere.Text
                    Case 6
                        MQTT_List_JSON(IdVar).Dec = cmbCifreDecimali.Text
                    Case 7
                        MQTT_List_JSON(IdVar).Data_Wide = cmbDimensione.Text

                End Select
            Next
            ' Writes the editor into the selected slot, which for i = 0 already got the same
            ' value; the rebuild then moves the selection back to the starting row.
            EseguiSalvataggioSlot(IdSelSlot)
            AggiornaListaSlots()
            SelectThisSlot(IdVarSel)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with FlgOnLoad set. Column 0 gets the 1-based number, column 1 the name,
    ''' column 2 the DATA address and column 3 "timer+log". BOOL_WIDE rows are painted yellow. Row 0
    ''' is selected and loaded, and an empty list hides the editor with the delete buttons left
    ''' disabled.
    ''' </summary>
    Private Sub AggiornaListaSlots()

        Dim fc As Integer = 0

        btnCancellaSlot.Enabled = False
        btnCancellaXSlots.Enabled = False
        FlgOnLoad = True
        dgvSlotsMqtt.Rows.Clear()

        'se non ce' nessuno slot allora nasconde tutto
        If MQTT_List_JSON.Count = 0 Then
            NascondiDatiSlot()
            FlgOnLoad = False
            Exit Sub
        End If

        dgvSlotsMqtt.Rows.Add(MQTT_List_JSON.Count)
        For Each c As DataGridViewRow In dgvSlotsMqtt.Rows
            dgvSlotsMqtt.Item(0, c.Index).Value = (c.Index + 1).ToString
            dgvSlotsMqtt.Item(1, c.Index).Value = MQTT_List_JSON(c.Index).Nome
            dgvSlotsMqtt.Item(2, c.Index).Value = MQTT_List_JSON(c.Index).Data_Addr
            dgvSlotsMqtt.Item(3, c.Index).Value = MQTT_List_JSON(c.Index).Data_Timer & "+" & MQTT_List_JSON(c.Index).Log_Timer
            If MQTT_List_JSON(c.Index).Data_Wide = "BOOL_WIDE" Then dgvSlotsMqtt.Rows(c.Index).DefaultCellStyle.BackColor = Color.Yellow
        Next

        dgvSlotsMqtt.Rows(0).Selected = True
        dgvSlotsMqtt.Item(0, 0).Selected = True
        dgvSlotsMqtt.FirstDisplayedScrollingRowIndex = 0
        btnCancellaSlot.Enabled = True
        btnCancellaXSlots.Enabled = True
        CaricaDatiSlot()
        FlgOnLoad = False

    End Sub

    ''' <summary>
    ''' Setting -1 makes later saves do nothing until a slot is loaded again.
    ''' </summary>
    Private Sub NascondiDatiSlot()

        IdSelSlot = -1
        gbImpListaMqtt.Visible = False
        btnCancellaSlot.Enabled = False
        btnCancellaXSlots.Enabled = False

    End Sub

    Private Sub cmbDimensione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDimensione.SelectedIndexChanged

        ' Does nothing when no slot is loaded, so setting the combo from CaricaDatiSlot on the
        ' first load is not checked.
        If IdSelSlot < 0 Or dgvSlotsMqtt.CurrentCellAddress.Y < 0 Then Exit Sub 'solo se si sta facendo evento da fuori alla var

        Dim Quanti As Integer = 0
        ' Counts the other slots already set to BOOL_WIDE, matching list index against grid row
        ' because rows follow list order. A 17th one is refused and the combo is switched to
        ' WORD_WIDE, so at most 16 BOOL_WIDE slots are allowed.
        If cmbDimensione.Text = "BOOL_WIDE" Then
            For i = 0 To MQTT_List_JSON.Count - 1
                If MQTT_List_JSON(i).Data_Wide = "BOOL_WIDE" AndAlso i <> dgvSlotsMqtt.CurrentCellAddress.Y Then
                    Quanti += 1
                    If Quanti >= 16 Then
                        cmbDimensione.Text = "WORD_WIDE"
                        MessageBox.Show(ResourcesLang(1423) & vbCrLf & ResourcesLang(1422), ResourcesLang(1104), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If
            Next
        End If

        ' Only the row color and the controls change here; the list keeps the old width until
        ' EseguiSalvataggioSlot runs.
        dgvSlotsMqtt.Rows(dgvSlotsMqtt.CurrentCellAddress.Y).DefaultCellStyle.BackColor = If(cmbDimensione.Text = "BOOL_WIDE", Color.Yellow, Color.White)

        lblCifreIntere.Text = If(cmbDimensione.Text = "BOOL_WIDE", ResourcesLang(587), ResourcesLang(279))
        lblCifreDecimali.Visible = If(cmbDimensione.Text = "BOOL_WIDE", False, True)
        cmbCifreDecimali.Visible = If(cmbDimensione.Text = "BOOL_WIDE", False, True)
        btnDecConsecutivi.Visible = If(cmbDimensione.Text = "BOOL_WIDE", False, True)

    End Sub

    ''' <summary>
    ''' Pads a one-character address to two characters when focus leaves, for example "5" becomes
    ''' "05"; the numeric check that follows leaves "05" unchanged.
    ''' </summary>
    Private Sub CheckDataWrEnable(sender As Object, e As EventArgs) Handles txtDataAddr.LostFocus
        Dim txt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = sender
        If txt.Text.Length = 1 Then txt.Text = "0" & txt.Text
    End Sub

    ''' <summary>
    ''' Looks for text boxes in the first child container of gbImpListaMqtt, one level inside any
    ''' panels, and in the first child container of any nested group boxes. The two MQTT timer boxes
    ''' sit outside that group, so they are added directly.
    ''' </summary>
    Private Sub SetupEventHandlers()
        ' Click su tutti gli altri controlli KryptonTextBox
        For Each ctr1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox In {gbImpListaMqtt}
            For Each ctr0 As Control In ctr1.Controls(0).Controls
                If TypeOf ctr0 Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                    AggiungiEventiTextBox(ctr0)
                ElseIf TypeOf ctr0 Is ComponentFactory.Krypton.Toolkit.KryptonPanel Then
                    For Each ctr As Control In ctr0.Controls
                        If TypeOf ctr Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                            AggiungiEventiTextBox(ctr)
                        End If
                    Next
                ElseIf TypeOf ctr0 Is ComponentFactory.Krypton.Toolkit.KryptonGroupBox Then
                    For Each ctr As Control In ctr0.Controls(0).Controls
                        If TypeOf ctr Is ComponentFactory.Krypton.Toolkit.KryptonTextBox Then
                            AggiungiEventiTextBox(ctr)
                        End If
                    Next
                End If
            Next
        Next
        AggiungiEventiTextBox(txtMqttTimer)
        AggiungiEventiTextBox(txtMqttKeepAlive)
    End Sub
    Private Sub AggiungiEventiTextBox(Ctrl As Control)
        Dim key As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(Ctrl, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' txtTesto is skipped so that it accepts free text without the digit filter or the range
        ' clamp; CType expects every control passed in to be a KryptonTextBox.
        If key.Name = "txtTesto" Then Exit Sub
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub

    Private Sub Controls_GotFocus_Click(sender As Object, e As EventArgs)
        'seleziona tutto quando ha il focus o quando ci clicchi con mouse
        Dim txtKey As ComponentFactory.Krypton.Toolkit.KryptonTextBox = sender
        txtKey.SelectAll()
    End Sub

    Private Sub Controls_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl+C and Ctrl+V go through; every other key combined with Alt, Ctrl or Shift stays
        ' suppressed, because the allowed-keys branch below never clears the flag, so Shift+5 is
        ' blocked.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub
        If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True
        ' Only digits, keypad digits, Backspace, Delete, Home, End, Insert and the left and right
        ' arrows reach the text box.
        If (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse
            (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse
            e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse
            e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse
            e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse
            e.KeyCode = Keys.Right Then
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub Controls_TextChanged(sender As Object, e As EventArgs)

        Dim txtKey As ComponentFactory.Krypton.Toolkit.KryptonTextBox = sender

        Try

            MinValueText = 0
            'evita valore vuoto
            If txtKey.Text = String.Empty Then txtKey.Text = "0"

            'assegna il massimo per controllare i numeri troppo grandi
            Select Case txtKey.Name
                Case "txtDataAddr", "txtDataTimer"
                    If Terminale.Plc = True Then
                        ' When Terminale.Plc is set, the limit is parsed from Terminale.Data
                        ' starting five characters after the last "DATA"; otherwise the data
                        ' fields are limited to 0.
                        MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                    Else
                        MaxValueText = 0
                    End If
                Case "txtLogTimer", "txtMqttTimer", "txtMqttKeepAlive"
                    MaxValueText = 65535
                Case Else
                    ' Any other numeric box is limited to 255, so typing "300" turns into "255".
                    MaxValueText = 255
            End Select

        Catch ex As Exception
            ' If working out the limit fails, the field is clamped to 0 in the Finally block.
            MaxValueText = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'controlla massimo e minimo
            Dim Valore As Long
            ' Text that does not parse as a Long, such as pasted letters, is replaced by the
            ' minimum. Each replacement fires TextChanged again, and that second pass finds the
            ' value within range.
            If Not Long.TryParse(txtKey.Text, Valore) Then txtKey.Text = MinValueText.ToString
            If Convert.ToInt64(txtKey.Text) < MinValueText Then txtKey.Text = MinValueText.ToString
            If Convert.ToInt64(txtKey.Text) > MaxValueText Then txtKey.Text = MaxValueText.ToString

            'visualizza data sulla dGrid
            If txtKey.Name = "txtDataAddr" AndAlso Not FlgOnLoad AndAlso dgvSlotsMqtt.CurrentCellAddress.Y >= 0 Then dgvSlotsMqtt.Item(2, dgvSlotsMqtt.CurrentCellAddress.Y).Value = txtDataAddr.Text
            If txtKey.Name = "txtDataTimer" OrElse txtKey.Name = "txtLogTimer" Then
                If Not FlgOnLoad AndAlso dgvSlotsMqtt.CurrentCellAddress.Y >= 0 Then dgvSlotsMqtt.Item(3, dgvSlotsMqtt.CurrentCellAddress.Y).Value = txtDataTimer.Text & "+" & txtLogTimer.Text
            End If
        End Try

    End Sub

End Class
