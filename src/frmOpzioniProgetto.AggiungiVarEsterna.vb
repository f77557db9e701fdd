' Keeps the project options form's numeric text boxes within per-control limits and manages the
' list of external variables, one by one or several at a time. Adding or inserting first saves the
' selected entry's edits back from the form controls. It then asks for a name, creates the entry,
' refreshes the grid and selects the new row. Deleting removes entries from VariabiliEsterne and
' refreshes both this grid and the main window's variable list. Option Compare Text makes the
' Select Case on control names and the "CAN" prefix test ignore case, but String.Contains checks
' stay case-sensitive.
Option Compare Text

Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmOpzioniProgetto
    Inherits KryptonForm

#Region "UD_ENTER"

    ''' <summary>
    ''' Picks MinValueText and MaxValueText from the control's name, and the Finally block clamps
    ''' the text into that range. Assigning Text inside this handler raises TextChanged again, and
    ''' that second pass finds a valid value. For example, "300" typed in txtTimerIntTime becomes
    ''' "255", "0" becomes "1", and an empty box goes "0" then "1".
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctlKry As KryptonTextBox = sender
        Try
            MinValueText = 0
            ' An empty box is filled with "0" first, so the later integer checks always have text
            ' to parse.
            If ctlKry.Text = String.Empty Then
                ctlKry.Text = "0"
            End If
            Select Case ctlKry.Name
                Case "txtIniWrEnable", "txtFinWrEnable", "txtDataDestinazione", _
                     "txtDataPDO1", "txtDataPDO2", "txtDataPDO3", "txtDataPDO4"
                    If Terminale.Plc Then
                        If ctlKry.Name = "txtDataDestinazione" Then
                            ' Dati PLC in lettura in RAM
                            If Not rbInizializzazione.Checked Then
                                ' The limit is the number after the last "DATA" in Terminale.Data,
                                ' skipping the four letters plus one separator. With "DATA=1024"
                                ' the limit would be 1024. A missing marker or non-numeric tail
                                ' throws, so the Catch sets the limit to 0.
                                MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                            Else
                                'Dati PLC in inizializzazione in FLASH
                                MaxValueText = 65535
                            End If
                        Else
                            ' Dati PLC in scrittura (variabili del plc)
                            MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                        End If

                    Else
                        ' On a non-PLC terminal the limit is 0, so any entry in these boxes is
                        ' forced to 0.
                        MaxValueText = 0
                    End If
                Case "txtCOM0TimeRec", "txtCOM1TimeRec", "txtCOM2TimeRec", _
                     "txtCOM3TimeRec", "txtCOM4TimeRec", "txtCOM5TimeRec", _
                     "txtTimVarExtCOM0", "txtTimVarExtCOM1", "txtTimVarExtCOM2", _
                     "txtTimVarExtCOM3", "txtTimVarExtCOM4", "txtTimVarExtCOM5"
                    ' ARM terminals limit these timings to 255, and the external-variable timings
                    ' to at least 5. Others allow up to 65535.
                    If Terminale.Microprocessore.Contains("ARM") Then
                        If ctlKry.Name.Contains("txtTimVarExtCOM") Then
                            MinValueText = 5
                        End If
                        MaxValueText = 255
                    Else
                        MaxValueText = 65535
                    End If
                Case "txtNrPlcCom0", "txtNrPlcCom1", "txtNrPlcCom2", _
                     "txtNrPlcCom3", "txtNrPlcCom4", "txtNrPlcCom5"
                    If Terminale.Microprocessore.Contains("ARM") Then
                        MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                    Else
                        MaxValueText = 65535
                    End If
                Case "txtComDelay", "txtRxDelay485", "txtSubIndiceVarExt", _
                     "txtNodeAddr", "txtSubIndice", "txtParametro0", _
                     "txtParametro1", "txtParametro2", "txtParametro3", _
                     "txtTermIniDelay", "txtNumBytePDO1", "txtNumBytePDO2", _
                     "txtNumBytePDO3", "txtNumBytePDO4", _
                     "txtCOM0MasterDelay", "txtCOM1MasterDelay", "txtCOM2MasterDelay", _
                     "txtCOM3MasterDelay", "txtCOM4MasterDelay", "txtCOM5MasterDelay", _
                     "txtCOM0SlaveDelay", "txtCOM1SlaveDelay", "txtCOM2SlaveDelay", _
                     "txtCOM3SlaveDelay", "txtCOM4SlaveDelay", "txtCOM5SlaveDelay"
                    MaxValueText = 255
                Case "txtTimePaginaIniziale", "txtTimePaginaIniziale"
                    MaxValueText = 9999
                Case "txtPorta"
                    MaxValueText = 99999
                Case "txtTimerIntTime"
                    MinValueText = 1
                    MaxValueText = 255
                Case "txtEnco0Inibit"
                    MinValueText = 0
                    MaxValueText = 255
                Case "txtUserIntInibit"
                    MinValueText = 0
                    If rbUserIntIni_Variabile.Checked Then
                        MaxValueText = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                    Else
                        MaxValueText = 255
                    End If
                ' Any other control wired to this handler gets the full 0 to 65535 range.
                Case Else
                    MaxValueText = 65535
            End Select
        Catch ex As Exception
            ' A failed parse leaves the limit at 0, so the Finally block then forces the text to
            ' MinValueText.
            MaxValueText = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Dim Valore As Integer
            ' Text that is not a valid Int32, such as letters or a value past Int32 range, is
            ' replaced by the minimum before the range comparisons convert it.
            If Not Integer.TryParse(ctlKry.Text, Valore) Then ctlKry.Text = MinValueText.ToString
            If Convert.ToInt32(ctlKry.Text) < MinValueText Then ctlKry.Text = MinValueText.ToString
            If Convert.ToInt32(ctlKry.Text) > MaxValueText Then ctlKry.Text = MaxValueText.ToString
        End Try
    End Sub
#End Region

#Region "VAR_ESTERNE"

    ''' <summary>
    ''' Appends at the end of the list, then selects the last row even if the add was refused or
    ''' cancelled.
    ''' </summary>
    Public Sub AggiungiVarEsterna(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiungiVar.Click
        EseguiAggiungiVariabileEsterna(-1, -1)
        SelectThisVarExt(VariabiliEsterne.Count - 1)
    End Sub

    ''' <summary>
    ''' Asks through frmRichiesta how many variables to add. The answer is read from Risposta after
    ''' the dialog closes, and empty or 0 adds nothing.
    ''' </summary>
    Private Sub btnAggiungiXVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiXVar.Click
        ImgBackRichiesta = 17
        frmRichiesta.lblRichiesta.Text = ResourcesLang(965)
        frmRichiesta.Text = ResourcesLang(22) & " " & ResourcesLang(470)
        frmRichiesta.txtRisposta.Text = "1"
        frmRichiesta.txtRisposta.MaxLength = 3
        frmRichiesta.ShowDialog()

        If Risposta = String.Empty Then
            Exit Sub
        End If

        If CInt(Risposta) = 0 Then
            Exit Sub
        End If

        For i As Integer = 0 To (CInt(Risposta) - 1)
            ' Each pass shows its 1-based number in the name prompt. The loop stops at the first
            ' refusal: the 512 limit or an empty name.
            If Not EseguiAggiungiVariabileEsterna(i, -1) Then
                Exit For
            End If
        Next
        SelectThisVarExt(VariabiliEsterne.Count - 1)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and, for a non-negative index, moves the current cell and selection to
    ''' that row. It scrolls the row to the top and loads its data into the editing controls.
    ''' FlgOnLoad stays True only during these steps.
    ''' </summary>
    Private Sub SelectThisVarExt(ByVal IdToSelect As Integer)
        AggiornaListaVariabili(True)
        If IdToSelect < 0 Then Exit Sub
        FlgOnLoad = True
        dgvVariabiliEsterne.CurrentCell = dgvVariabiliEsterne(0, IdToSelect)
        dgvVariabiliEsterne.Rows(IdToSelect).Selected = True
        dgvVariabiliEsterne(0, IdToSelect).Selected = True
        dgvVariabiliEsterne.FirstDisplayedScrollingRowIndex = IdToSelect
        CaricaDatiVariabileEsterna()
        FlgOnLoad = False
    End Sub

    Public Sub InserisciVarEsterna(ByVal sender As Object, ByVal e As EventArgs) Handles btnInserisciVar.Click
        ' Inserts at the current row's index, shifting that row and later ones down by one.
        Me.EseguiAggiungiVariabileEsterna(-1, dgvVariabiliEsterne.CurrentCellAddress.Y)
        Me.SelectThisVarExt(dgvVariabiliEsterne.CurrentCellAddress.Y)
    End Sub

    ''' <summary>
    ''' Returns False without changing the list when 512 entries already exist or the name prompt
    ''' returns empty. The caller relies on that return to stop multi-adds.
    ''' </summary>
    Private Function EseguiAggiungiVariabileEsterna(ByVal NumVarExt As Integer, ByVal PosVarExt As Integer) As Boolean
        Dim strNome As String, IdV As Integer

        If VariabiliEsterne.Count >= 512 Then
            MessageBox.Show(ResourcesLang(267), ResourcesLang(208), _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' Runs before Add or Insert so IdSelItem(0) still points at the entry whose controls are
        ' on screen, since an Insert shifts later indices.
        EseguiSalvataggioVarEsterna(IdSelItem(0))
        Dim strAppVar As String = ResourcesLang(235) & _
                                  If(NumVarExt < 0, String.Empty, " [" & (NumVarExt + 1).ToString & "]") & _
                                  vbNewLine & "[MAX 20 char]"
        ' The default name pads the current count to three digits, so 7 entries suggests
        ' "EXT_VAR_007".
        strNome = InputBox(strAppVar, _
                            ResourcesLang(220), "EXT_VAR_" & VariabiliEsterne.Count.ToString.PadLeft(3, "0"))

        If strNome = String.Empty Then Return False

        IdV = 0
        If PosVarExt < 0 Then
            VariabiliEsterne.Add(New StrutturaVariabileEsterna)
            IdV = VariabiliEsterne.Count - 1
        Else
            VariabiliEsterne.Insert(PosVarExt, New StrutturaVariabileEsterna)
            IdV = PosVarExt
        End If

        VariabiliEsterne(IdV).Com = Funzioni_Programma.CercaPrimaComDisponibile
        If Terminale.Microprocessore.Contains("ARM") Then VariabiliEsterne(IdV).NumDataRead = "0" 'NumDataRead valorizzatoprima della imgPar che lo sovrascrive
        ' Names longer than 20 characters are cut to their first 20, matching the "[MAX 20 char]"
        ' hint.
        If strNome.Length > 20 Then
            VariabiliEsterne(IdV).Nome = strNome.Substring(0, 20)
        Else
            VariabiliEsterne(IdV).Nome = strNome
        End If

        ' DataDest comes from the new count, not the position. Going from 7 to 8 entries gives
        ' "607" even for an inserted entry.
        VariabiliEsterne(IdV).DataDest = (600 + VariabiliEsterne.Count - 1).ToString
        Return True
    End Function

    Private Sub CancellaVarEsterna(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancellaVar.Click
        Dim lngIdVar As Integer
        Dim dlgConferma As DialogResult
        Try

            ' Grid column 0 holds the 1-based variable number, so subtracting 1 gives the list
            ' index.
            lngIdVar = CInt(dgvVariabiliEsterne(0, dgvVariabiliEsterne.CurrentCellAddress.Y).Value) - 1
            dlgConferma = MessageBox.Show(ResourcesLang(240) & vbNewLine & _
                                          (lngIdVar + 1).ToString & " : " & _
                                          VariabiliEsterne(lngIdVar).Nome, _
                                          ResourcesLang(221), MessageBoxButtons.YesNo, _
                                          MessageBoxIcon.Question)
            If dlgConferma = Windows.Forms.DialogResult.Yes Then
                VariabiliEsterne.RemoveAt(lngIdVar)
                AggiornaListaVariabili(True)
                MDIMain.AggiornaElencoVariabili()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Any error here, including no current row, shows the message and closes the form with
            ' FlgOK set to False.
            FlgOK = False : Me.Close()
        End Try
    End Sub

    Private Sub btnCancellaXVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancellaXVar.Click
        Dim IdVar As Integer, IdVarExt As Integer
        Try
            ImgBackRichiesta = 18
            frmRichiesta.lblRichiesta.Text = ResourcesLang(966)
            frmRichiesta.Text = ResourcesLang(23) & " X " & ResourcesLang(470)
            frmRichiesta.txtRisposta.Text = "1"
            frmRichiesta.txtRisposta.MaxLength = 3
            ' StartIdVar records the first selected row's index before the dialog opens.
            StartIdVar = dgvVariabiliEsterne.SelectedRows(0).Index
            frmRichiesta.ShowDialog()

            If Risposta = String.Empty Then
                Exit Sub
            End If

            If CInt(Risposta) = 0 Then
                Exit Sub
            End If

            For IdVar = 0 To (CInt(Risposta) - 1)
                ' The grid is not refreshed inside the loop, so every pass removes at the same
                ' index while later entries move into it. Starting at number 3 with 5 entries and
                ' an answer of 4, three entries are removed, then index 2 reaches the count and
                ' the loop stops.
                IdVarExt = CInt(dgvVariabiliEsterne(0, dgvVariabiliEsterne.CurrentCellAddress.Y).Value) - 1
                If IdVarExt >= VariabiliEsterne.Count Then Exit For
                VariabiliEsterne.RemoveAt(IdVarExt)
            Next
            AggiornaListaVariabili(True)
            MDIMain.AggiornaElencoVariabili()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False : Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the editing controls into entry IdV. An index outside the list, such as -1 with
    ''' nothing selected, saves nothing.
    ''' </summary>
    Private Sub EseguiSalvataggioVarEsterna(ByVal IdV As Integer)
        Dim lngParamAdd As Byte
        '11/04/2013 scrittura su var esterne delle variabile padre

        If (IdV < 0 Or IdV > (VariabiliEsterne.Count - 1)) Then Exit Sub

        lngParamAdd = TrovaParametroSelezionato()

        VariabiliEsterne(IdV).Com = cmbSeriale.Text
        VariabiliEsterne(IdV).NodeAddr = cmbIndirizzo.Text
        If Terminale.Microprocessore.Contains("ARM") AndAlso chkFiltraBitVar.Checked Then
            ' With bit filtering on an ARM terminal, 128 is added to the filter count, so 3
            ' filters store "131".
            VariabiliEsterne(IdV).NumDataRead = (CInt(cmbNumFiltriBitVar.Text) + 128).ToString
        Else
            VariabiliEsterne(IdV).NumDataRead = cmbNumDataRead.Text
        End If

        VariabiliEsterne(IdV).OriginAddr = txtIndOrigine.Text
        VariabiliEsterne(IdV).DataDest = txtDataDestinazione.Text
        VariabiliEsterne(IdV).DimVar = cmbDimensione.Text
        ' For CAN ports Attributo records the PDO choice, and for other ports it records the 0x03
        ' option.
        If cmbSeriale.Text.Substring(0, 3) = "CAN" Then VariabiliEsterne(IdV).Attributo = rbPDO.Checked Else VariabiliEsterne(IdV).Attributo = rb0x03.Checked
        VariabiliEsterne(IdV).RD_WR_Continua = lngParamAdd
        VariabiliEsterne(IdV).PosData = cmbPosizione.Text
        VariabiliEsterne(IdV).NumPDO = cmbNumPDO.Text
        VariabiliEsterne(IdV).SubIndice = txtSubIndiceVarExt.Text
        ' Only the first cmbLongWideForm entry (index 0) stores False, and every other index
        ' stores True.
        VariabiliEsterne(IdV).Long_Reve = If(cmbLongWideForm.SelectedIndex = 0, False, True)
    End Sub

    ''' <summary>
    ''' Maps the access-mode radio buttons to codes 0 to 4 in checking order, and returns 5 when
    ''' none of the five is checked.
    ''' </summary>
    Private Function TrovaParametroSelezionato() As Byte
        If rbNessuna.Checked Then Return 0
        If rbLetturaContinua.Checked Then Return 1
        If rbScritturaContinua.Checked Then Return 2
        If rbLetturaINDEX.Checked Then Return 3
        If rbScritturaINDEX.Checked Then Return 4

        Return 5
    End Function

#End Region

End Class
