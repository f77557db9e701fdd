' Fills the external-variable and CAN configuration grids from their lists, switches which option
' group box is on top, and enables or disables controls from the protocol, motor, modem and
' multi-port choices. It also rewrites every reference to an old main COM port across the
' variables and the page buttons. FlgOnLoad is shared state: AggiornaListaVariabili holds it True
' while it writes rows, and AggiornaMultiPort returns early while it is set. Option Compare Text
' makes the string comparisons here case-insensitive, so "modbus" matches "MODBUS" and "com1"
' matches "COM1".
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmOpzioniProgetto
    Inherits KryptonForm

    ''' <summary>
    ''' Rebuilds one grid from scratch: FlgExtVar True selects dgvVariabiliEsterne from
    ''' VariabiliEsterne, False selects dgvVarConfCAN from VariabiliConfig. Each exit path clears
    ''' FlgOnLoad.
    ''' </summary>
    Private Sub AggiornaListaVariabili(ByVal FlgExtVar As Boolean)
        Dim Riga As DataGridViewRow
        Dim i As Integer = 0
        ' Six counters, indices 0 to 5, one for each final digit of a Com name, giving a running
        ' number per port.
        Dim arrayID(5) As Integer
        If FlgExtVar Then
            ' The delete buttons stay disabled while the grid is rebuilt, and they stay disabled
            ' if the list turns out empty.
            btnCancellaVar.Enabled = False
            btnCancellaXVar.Enabled = False

            FlgOnLoad = True
            dgvVariabiliEsterne.Rows.Clear()
            ' An empty list leaves the grid empty, hides the detail group and returns before any
            ' row is selected.
            If VariabiliEsterne.Count = 0 Then
                NascondiDatiVariabili(True)
                FlgOnLoad = False
                Exit Sub
            End If
            ' Adds all blank rows at once, so a row's Index equals its position in
            ' VariabiliEsterne and is used to read the matching item.
            dgvVariabiliEsterne.Rows.Add(VariabiliEsterne.Count)
            Dim NumID As Integer
            For Each Riga In dgvVariabiliEsterne.Rows
                dgvVariabiliEsterne.Item(0, Riga.Index).Value = (Riga.Index + 1).ToString
                'contatori per porta seriale (1,2,3,4...)
                Dim strIDC As String
                ' NumID stays 0 when Com is empty or its last character is not a digit.
                NumID = 0
                If VariabiliEsterne.Item(Riga.Index).Com <> String.Empty Then
                    ' Only the last character is read. For Com values "COM1", "COM2", "COM1" the
                    ' counters give NumID 1, 1, then 2.
                    strIDC = VariabiliEsterne.Item(Riga.Index).Com.Last
                    If IsNumeric(strIDC) Then
                        arrayID(strIDC) += 1
                        NumID = arrayID(CInt(strIDC))
                    End If
                End If
                dgvVariabiliEsterne.Item(1, Riga.Index).Value = NumID.ToString
                dgvVariabiliEsterne.Item(2, Riga.Index).Value = VariabiliEsterne.Item(Riga.Index).Nome
                dgvVariabiliEsterne.Item(3, Riga.Index).Value = VariabiliEsterne.Item(Riga.Index).Com
                dgvVariabiliEsterne.Item(4, Riga.Index).Value = VariabiliEsterne.Item(Riga.Index).NodeAddr
            Next

            ' The first row and cell are selected and scrolled into view before the details are
            ' loaded, with FlgOnLoad still True.
            dgvVariabiliEsterne.Rows(0).Selected = True
            dgvVariabiliEsterne.Item(0, 0).Selected = True
            dgvVariabiliEsterne.FirstDisplayedScrollingRowIndex = 0

            btnCancellaVar.Enabled = True
            btnCancellaXVar.Enabled = True

            CaricaDatiVariabileEsterna()
        Else
            btnCancellaVarConfCan.Enabled = False
            btnCancellaXVarConfCan.Enabled = False

            FlgOnLoad = True
            ' Same rebuild for the CAN configuration list, without the per-port counter column.
            dgvVarConfCAN.Rows.Clear()
            If VariabiliConfig.Count = 0 Then
                NascondiDatiVariabili(False)
                FlgOnLoad = False
                Exit Sub
            End If
            dgvVarConfCAN.Rows.Add(VariabiliConfig.Count)
            For Each Riga In dgvVarConfCAN.Rows
                dgvVarConfCAN.Item(0, Riga.Index).Value = (Riga.Index + 1).ToString
                dgvVarConfCAN.Item(1, Riga.Index).Value = VariabiliConfig.Item(Riga.Index).Nome
                dgvVarConfCAN.Item(2, Riga.Index).Value = VariabiliConfig.Item(Riga.Index).Com
                dgvVarConfCAN.Item(3, Riga.Index).Value = VariabiliConfig.Item(Riga.Index).NodeAddr
            Next

            dgvVarConfCAN.Rows(0).Selected = True
            dgvVarConfCAN.Item(0, 0).Selected = True
            dgvVarConfCAN.FirstDisplayedScrollingRowIndex = 0

            btnCancellaVarConfCan.Enabled = True
            btnCancellaXVarConfCan.Enabled = True

            CaricaDatiVariabileConfig()
        End If

        ' Reached only after a non-empty list; CaricaDatiVariabileEsterna or
        ' CaricaDatiVariabileConfig has already run.
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Hides the detail group of the chosen list and disables both of its delete buttons.
    ''' </summary>
    Private Sub NascondiDatiVariabili(ByVal FlgExtVar As Boolean)
        If FlgExtVar Then
            gbImpVarExt.Visible = False
            btnCancellaVar.Enabled = False
            btnCancellaXVar.Enabled = False
        Else
            gbImpVarConfCan.Visible = False
            btnCancellaVarConfCan.Enabled = False
            btnCancellaXVarConfCan.Enabled = False
        End If

    End Sub

    Private Sub ImpostaModbusWriteMode()
        Dim arrayCombo() As KryptonComboBox = {cmbProtoCom0, cmbProtoCom1, cmbProtoCom2, cmbProtoCom3, cmbProtoCom4, cmbProtoCom5}
        Dim i As Integer

        ' chkWr06 is enabled only when at least one of the six port combos shows MODBUS or
        ' MOD_SLAVE. Otherwise it is also unchecked, so it cannot stay checked while disabled.
        chkWr06.Enabled = False
        For i = 0 To arrayCombo.Count - 1
            If (arrayCombo(i).Text = "MODBUS") Or (arrayCombo(i).Text = "MOD_SLAVE") Then
                chkWr06.Enabled = True
                Exit For
            End If
        Next
        If chkWr06.Enabled = False Then chkWr06.Checked = False
    End Sub

    Private Sub View_UserIntInibit()
    End Sub


    Private Sub EnaMotor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnaMotor1.CheckedChanged, chkEnaMotor0.CheckedChanged, chkEnaPWM.CheckedChanged
        ' PWM and the two motors exclude each other: PWM is usable only when neither motor is
        ' checked, and the motors only when PWM is unchecked. All three are disabled when
        ' TmpTerm.Versione_D is False. All three boxes share this handler, so any change
        ' recomputes the states.
        chkEnaPWM.Enabled = TmpTerm.Versione_D And Not (chkEnaMotor0.Checked Or chkEnaMotor1.Checked)
        chkEnaMotor0.Enabled = TmpTerm.Versione_D And Not chkEnaPWM.Checked
        chkEnaMotor1.Enabled = TmpTerm.Versione_D And Not chkEnaPWM.Checked
    End Sub


    Private Sub cmbModem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModem.SelectedIndexChanged
        ' The modem type label and combo are shown for any choice except "NO MODEM".
        lblTipoModem.Visible = If(cmbModem.Text.ToUpper = "NO MODEM", False, True)
        cmbTipoModem.Visible = If(cmbModem.Text.ToUpper = "NO MODEM", False, True)
    End Sub


    Private Sub CheckSetOptProgetto_CheckedButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSetOptProgetto.CheckedButtonChanged
        ' Picks the group by the checked button's Name; any name not listed brings
        ' GroupBoxGenerale to the front.
        Select Case CheckSetOptProgetto.CheckedButton.Name
            Case "CheckButtonSeriali"
                GroupBoxSeriali.BringToFront()
            Case "CheckButtonVarEsterne"
                'Variabili Esterne
                AggiornaViewVarExt()
                GroupBoxVarEsterne.BringToFront()
            Case "CheckButtonNodiCAN"
                GroupBoxNodiCAN.BringToFront()
                ' Node details load only when nodes exist and exactly one grid row is selected;
                ' otherwise the node details are hidden.
                If NodiCAN.Count > 0 AndAlso dgvNodi.SelectedRows.Count = 1 Then
                    CaricaDatiNodo()
                Else
                    NascondiDatiNodo()
                End If
            Case "CheckButtonConfCAN"
                GroupBoxConfCAN.BringToFront()
            Case Else
                GroupBoxGenerale.BringToFront()
        End Select
    End Sub


    Private Sub btnParamFIFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParamFIFO.Click
        frmFIFO.ShowDialog()
    End Sub

    Private Sub rbUserIntIni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUserIntIni_Fisso.CheckedChanged
        View_UserIntInibit()
    End Sub

    Private Sub chkMultiPort_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultiPort.CheckedChanged
        AggiornaMultiPort()
    End Sub

    Private Sub AggiornaMultiPort()
        Dim i As Integer

        ' Nothing changes for a PLC terminal or while a grid is being filled.
        If Terminale.Plc Or FlgOnLoad Then Exit Sub

        ' The loop starts at 1, so cmbProtoCom0 is never reset or disabled; only ports 1 to 5
        ' follow chkMultiPort.
        For i = 1 To 5
            Dim arrayComboSer() As KryptonComboBox = {cmbProtoCom0, cmbProtoCom1, cmbProtoCom2, cmbProtoCom3, cmbProtoCom4, cmbProtoCom5}
            Dim arrayCom() As KryptonLabel = {lblCOM0, lblCOM1, lblCOM2, lblCOM3, lblCOM4, lblCOM5}

            If Not chkMultiPort.Checked Then
                ' FlgModify is True only while the text is forced to NO_PROTO. If that text is not
                ' in the list, index 0 is selected instead. The protocol values are then reread
                ' through the combo's Tag.
                FlgModify = True
                arrayComboSer(i).Text = "NO_PROTO"
                If arrayComboSer(i).SelectedIndex < 0 Then
                    arrayComboSer(i).SelectedIndex = 0
                End If
                FlgModify = False
                LeggiValoriProtocollo(arrayComboSer(i).Tag, False)
            End If
            arrayComboSer(i).Enabled = chkMultiPort.Checked
        Next
    End Sub

    ''' <summary>
    ''' Returns True at once when there is no variable list or the project is new. Otherwise it asks
    ''' the user. Yes replaces every OldCom with cmbMainCOM.Text and returns True; No changes
    ''' nothing and returns False.
    ''' </summary>
    Public Function AggiornaMainCom(ByVal OldCom As String) As Boolean
        If ElencoVariabili Is Nothing OrElse FlgNewPrj Then Return True
        If MessageBox.Show(ResourcesLang(1239) & vbCrLf & ResourcesLang(1240), ResourcesLang(155), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim i, k, j, x, MaxI, MaxK, MaxJ, MaxX As Integer
            'correzione Variabili
            For i = 0 To ElencoVariabili.Count - 1
                ' Variables bound to the old port are moved to the new main port.
                If ElencoVariabili.Item(i).ComPort = OldCom Then ElencoVariabili.Item(i).ComPort = cmbMainCOM.Text
            Next
            'correzione pulsanti nel Text
            If Terminale.Display = "TEXT" Then
                ' On a TEXT display, both PortaCOM slots of every button on every text page are
                ' checked.
                MaxI = PaginaText.Count - 1
                For i = 0 To MaxI
                    MaxK = PaginaText.Item(i).Pulsanti.Count - 1
                    For k = 0 To MaxK
                        With PaginaText.Item(i).Pulsanti.Item(k)
                            If .PortaCOM(0) = OldCom Then .PortaCOM(0) = cmbMainCOM.Text
                            If .PortaCOM(1) = OldCom Then .PortaCOM(1) = cmbMainCOM.Text
                        End With
                    Next
                Next
            Else
                'correzione pulsanti grafici
                MaxX = PaginaGraph.Count - 1
                For x = 0 To MaxX

                    ' With no terminal keys, the buttons are the KeyTouch entries of touch-screen
                    ' objects (normal or inverted); otherwise they are the page's Pulsanti list.
                    If Terminale.Key.Count = 0 Then
                        MaxJ = PaginaGraph.Item(x).Oggetto.Count - 1
                        For j = 0 To MaxJ
                            With PaginaGraph.Item(x).Oggetto.Item(j)
                                If .Tipo = TipoOggetto.TouchScreen_INV OrElse .Tipo = TipoOggetto.TouchScreen Then
                                    MaxK = .KeyTouch.Count - 1
                                    For k = 0 To MaxK
                                        If .KeyTouch.Item(k).PortaCOM(0) = OldCom Then .KeyTouch.Item(k).PortaCOM(0) = cmbMainCOM.Text
                                        If .KeyTouch.Item(k).PortaCOM(1) = OldCom Then .KeyTouch.Item(k).PortaCOM(1) = cmbMainCOM.Text
                                    Next
                                End If
                            End With
                        Next
                    Else
                        MaxK = PaginaGraph.Item(x).Pulsanti.Count - 1
                        For k = 0 To MaxK
                            With PaginaGraph.Item(x).Pulsanti.Item(k)
                                If .PortaCOM(0) = OldCom Then .PortaCOM(0) = cmbMainCOM.Text
                                If .PortaCOM(1) = OldCom Then .PortaCOM(1) = cmbMainCOM.Text
                            End With
                        Next
                    End If

                Next
            End If
            Return True
        Else
            Return False
        End If
    End Function


End Class
