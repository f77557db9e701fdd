' Drives the main form's live debug grid and its find-and-replace buttons; with Option Compare
' Text, the = and <> string tests here ignore case, but String.Contains does not. Clicks on the
' debug grid either open a variable dialog or collect a value into WriteVal and FlgWrite for other
' code to send. TimerDebug then copies the ValueDATA strings into column 5, colours the status
' panels and redraws the visible network or function-block cells. It calls SpegniDebugger once
' FlgStartDebug is cleared. The find buttons call ContaQuantiSono, move the shared CntTrova index
' around TotTrovati, and hand the work to CercaElemento.
Option Compare Text

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Debugger"
    ''' <summary>
    ''' Only column 0 (open the variable dialog) and column 6 (request a write) react. Header clicks
    ''' (RowIndex -1) and an empty ElencoDebug are ignored before any index is used.
    ''' </summary>
    Private Sub dgvDebugger_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDebugger.CellClick
        Dim grid As DataGridView = CType(sender, DataGridView)
        If e.RowIndex < 0 OrElse ElencoDebug.Count <= 0 Then
            Exit Sub
        End If
        Select Case e.ColumnIndex
            Case 0
                'valore desiderato
                IdWrite = e.RowIndex
                ' IdWrite is assigned before the modal dialog opens, so the clicked row is already
                ' in shared state while the dialog runs; the row is refreshed afterwards.
                frmVarDebug.ShowDialog()
                AggiornaElencoDebug(dgvDebugger, IdWrite)
            Case 6
                'write
                If Not FlgStartDebug Then
                    MessageBox.Show(ResourcesLang(976), ResourcesLang(400), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' Only rows whose column-1 text contains "DATA" can be written; this ordinal
                ' Contains is case-sensitive despite Option Compare Text.
                If Not grid(1, e.RowIndex).Value.ToString.Contains("DATA") Then
                    MessageBox.Show(ResourcesLang(1048), ResourcesLang(400), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ImgBackRichiesta = 4
                IdWrite = e.RowIndex
                ' FlgOK records whether the variable is LONG_WIDE; this = comparison ignores case
                ' under Option Compare Text.
                FlgOK = ElencoDebug(IdWrite).Dimensione = "LONG_WIDE"
                frmRichiesta.lblRichiesta.Text = ResourcesLang(400) & " - " & ElencoDebug(IdWrite).Indirizzo &
                " [" & ElencoDebug(IdWrite).Dimensione & "] DEC : "
                frmRichiesta.Text = ResourcesLang(400)
                frmRichiesta.txtRisposta.Text = "0"
                ' LONG_WIDE variables accept up to 10 typed characters, all other sizes up to 5.
                frmRichiesta.txtRisposta.MaxLength = If(ElencoDebug(IdWrite).Dimensione = "LONG_WIDE", 10, 5)
                frmRichiesta.ShowDialog()
                ' An empty Risposta after the dialog means nothing is queued. Otherwise CLng
                ' converts the text, and WriteVal plus FlgWrite are left for other code; this
                ' handler sends nothing itself.
                If Risposta <> String.Empty Then
                    WriteVal = CLng(Risposta)
                    FlgWrite = True
                End If

                ' Moves the selection to column 1 of the same row once the write request is
                ' handled.
                dgvDebugger.Item(1, e.RowIndex).Selected = True
        End Select
    End Sub
    ''' <summary>
    ''' A double-click on any column behaves like a click on column 0, with the same guards.
    ''' </summary>
    Private Sub dgvDebugger_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDebugger.CellDoubleClick
        Dim grid As DataGridView = CType(sender, DataGridView)
        If e.RowIndex < 0 OrElse ElencoDebug.Count <= 0 Then
            Exit Sub
        End If
        'valore desiderato
        IdWrite = e.RowIndex
        frmVarDebug.ShowDialog()
        AggiornaElencoDebug(dgvDebugger, IdWrite)
    End Sub

    Private Sub rbDebugOFF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDebugOFF.Click
        'esegue il debug
        SpegniDebugger(True)

    End Sub
    Private Sub rbDebugON_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDebugON.Click
        'esegue il debug
        AccendiDebugger()
    End Sub
    ''' <summary>
    ''' Clears FlgStartDebug and stops TimerDebug first, so no further tick repaints the grid while
    ''' the UI is reset. FlgUpdatePag = False skips the costly page redraw.
    ''' </summary>
    Public Sub SpegniDebugger(ByVal FlgUpdatePag As Boolean)
        Dim i As Integer
        Try
            AggiornatsmDebugGPRS()
            FlgStartDebug = False
            TimerDebug.Enabled = False
            ' A pending debug message is shown only while frmDebug is hidden, then cleared so the
            ' next shutdown does not repeat it.
            If MessaggioDebug <> String.Empty And Not frmDebug.Visible Then
                MessageBox.Show(MessaggioDebug, TitoloDebug, MessageBoxButtons.OK, MessageBoxIcon.Error)
                'visualizza messaggio ed eventuale detagli
                MessaggioDebug = String.Empty
                TitoloDebug = String.Empty
            End If

            SplitContainerDebugger.Panel1.BackColor = Color.DarkOrange
            rbDebugOFF.Checked = True
            tsmAccendiSpegniDebug.Text = "DEBUG = OFF"
            tsmAccendiSpegniDebug.Checked = False
            If ElencoDebug IsNot Nothing Then
                For i = 0 To ElencoDebug.Count - 1
                    ' The RowCount guard skips list entries that have no grid row yet; each
                    ' existing row's value cell is blanked and turned gold.
                    If dgvDebugger.RowCount > i Then
                        dgvDebugger.Item(5, i).Value = String.Empty
                        dgvDebugger.Item(5, i).Style.BackColor = Color.Gold
                    End If
                Next
                SplitContainerDebugger.Panel1.StateCommon.Color1 = Color.Transparent
                PanelSerRem.StateCommon.Color1 = Color.Transparent
                If FlgUpdatePag Then
                    PulisciImg_AggiornaSimb_Comp(False)
                    AggiornaDisplay()
                End If
            End If
            SplitContainerDebugger.Panel1.Refresh()
            PanelSerRem.Refresh()
            If DebugWriter IsNot Nothing Then
                DebugWriter.Close()
            End If
            If ThreadTx IsNot Nothing Then
                ' Waits at most 4000 ms for the transmit thread and then continues whether it has
                ' ended or not; the UI thread is blocked during the wait.
                ThreadTx.Join(4000)
            End If
        Catch ex As Exception
            ' As with the message above, errors are reported only while frmDebug is hidden.
            If frmDebug.Visible = False Then
                MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Try
    End Sub
    Private Sub TimerDebug_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerDebug.Tick
        Dim idTX As Integer = 0
        Dim Val As String = String.Empty
        Dim Col As Color
        Try
            ' The old colour is kept so the two panels are refreshed only when the error state
            ' actually changes, not on every tick.
            Col = SplitContainerDebugger.Panel1.StateCommon.Color1
            SplitContainerDebugger.Panel1.StateCommon.Color1 = If(Not FlgErrorDebug, Color.LightGreen, Color.Red)
            PanelSerRem.StateCommon.Color1 = If(Not FlgErrorDebug, Color.LightGreen, Color.Red)
            If Col <> SplitContainerDebugger.Panel1.StateCommon.Color1 Then
                SplitContainerDebugger.Panel1.Refresh()
                PanelSerRem.Refresh()
            End If

            ' Rows beyond ValueDATA.Count and entries that are Nothing keep their previous cell. A
            ' value containing "Error" paints the cell red, otherwise green. idTX and Val keep the
            ' last row read, for the error message below.
            For i As Integer = 0 To ElencoDebug.Count - 1
                'Scansiona la lista
                If i < ValueDATA.Count Then
                    idTX = i
                    Val = ValueDATA(i)

                    If ValueDATA(i) IsNot Nothing Then
                        'è pieno
                        If i < ValueDATA.Count Then dgvDebugger.Item(5, i).Value = ValueDATA(i)
                        If i < ValueDATA.Count Then dgvDebugger.Item(5, i).Style.BackColor =
                                                    If(Not ValueDATA(i).Contains("Error"), Color.LightGreen, Color.Red)
                    End If
                End If
            Next
            ' Repainting runs only in programming mode with view 2 (network, indexed by IdNet) or
            ' view 3 (function block, indexed by IdFB).
            If Terminale.Programmazione AndAlso (SelectView = 2 Or SelectView = 3) Then

                FirstRow = dgvNetwork.FirstDisplayedScrollingRowIndex
                FirstCol = dgvNetwork.FirstDisplayedScrollingColumnIndex
                ' The range covers partly visible rows and columns too. For example, first
                ' displayed row 10 with 5 displayed rows gives rows 10 to 14.
                LastRow = dgvNetwork.FirstDisplayedScrollingRowIndex + dgvNetwork.DisplayedRowCount(True) - 1
                LastCol = dgvNetwork.FirstDisplayedScrollingColumnIndex + dgvNetwork.DisplayedColumnCount(True) - 1
                If SelectView = 2 Then
                    Dim j As Integer = IdNet
                    For x As Integer = FirstRow To LastRow
                        For y As Integer = FirstCol To LastCol
                            ' Cells whose BitMap is 1 are skipped. A missing CompImage is drawn
                            ' first with view code 2, so the grid never receives Nothing.
                            If Network(j).Componenti(x)(y).BitMap <> 1 Then
                                If Network(j).Componenti(x)(y).CompImage Is Nothing Then
                                    GestioneDisegnaNetwork(2, j, x, y)
                                End If
                                dgvNetwork(y, x).Value = Network(j).Componenti(x)(y).CompImage
                            End If
                        Next
                    Next
                    ' The open function-block dialog is refreshed only when Data(2) or Data(3)
                    ' differ from the values saved at its last refresh. This avoids a repaint on
                    ' every tick.
                    If frmFunctionBlock.Visible AndAlso CompFunBlock.Fronte = IdFBInsert AndAlso (CompFunBlock.Data(2) <> SaveData2 OrElse CompFunBlock.Data(3) <> SaveData3) Then
                        AggiornaVisualizzaFunctionBlock(CompFunBlock)
                        SaveData2 = CompFunBlock.Data(2)
                        SaveData3 = CompFunBlock.Data(3)
                    End If
                Else
                    Dim j As Integer = IdFB
                    For x As Integer = FirstRow To LastRow
                        For y As Integer = FirstCol To LastCol
                            If FunctionBlock(j).Componenti(x)(y).BitMap <> 1 Then
                                If FunctionBlock(j).Componenti(x)(y).CompImage Is Nothing Then
                                    ' Same lazy drawing as the network branch, but with view code
                                    ' 3 and the FunctionBlock array.
                                    GestioneDisegnaNetwork(3, j, x, y)
                                End If
                                dgvNetwork(y, x).Value = FunctionBlock(j).Componenti(x)(y).CompImage
                            End If
                        Next
                    Next
                End If
            End If

            ' The log write is attempted on every tick.
            frmDebug.ScriviFileLog()

            ' If FlgStartDebug was cleared while the timer ran, the tick performs the full
            ' shutdown, which also disables the timer.
            If Not FlgStartDebug Then
                SpegniDebugger(True)
            End If

        Catch ex As Exception
            If Not frmDebug.Visible Then
                MessageBox.Show(ex.Message.ToString & vbCrLf & "Id = " & idTX.ToString & " ; Last Val =" & If(Val Is Nothing, "NOTHING", Val) _
                      , ResourcesLang(112) & " [4]", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass through for copy and paste. Any other Ctrl or Alt combination is
    ''' suppressed, and plain keys are limited to digits, Back, Delete, Home, End, Insert, Left and
    ''' Right.
    ''' </summary>
    Private Sub txtVelocitaScrittura_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles txtVelocitaScrittura.KeyDown

        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub ' usato per copia - incolla
        If e.Alt Or e.Control Then
            e.SuppressKeyPress = True
        End If
        If (
                (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse
                (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse
                (e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete) OrElse
                (e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End) OrElse
                (e.KeyCode = Keys.Insert) OrElse
                (e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) _
            ) Then
        Else
            e.SuppressKeyPress = True
        End If

    End Sub
    ''' <summary>
    ''' Exits until WorkDirectory and Terminale exist, which keeps initial loading from writing
    ''' settings.
    ''' </summary>
    Private Sub txtVelocitaScrittura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVelocitaScrittura.TextChanged
        If WorkDirectory Is Nothing OrElse Terminale Is Nothing Then
            Exit Sub
        End If
        If txtVelocitaScrittura.Text.Length = 0 Then
            ' Setting Text raises TextChanged again: empty becomes "1", which the nested call
            ' raises to "100".
            txtVelocitaScrittura.Text = "1"
        End If
        Dim Vel As Integer
        ' Text that does not parse as Integer (e.g. too many digits) leaves the setting and the
        ' timer unchanged.
        If Not Integer.TryParse(txtVelocitaScrittura.Text, Vel) Then
            Exit Sub
        End If
        ' The interval is clamped to at least 100. Typing "50" stores "100" and sets TimerDebug to
        ' 100 ms.
        If Vel < 100 Then
            txtVelocitaScrittura.Text = "100"
        End If
        Terminale.VelocitaScrittura = txtVelocitaScrittura.Text
        If CInt(Terminale.VelocitaScrittura) > 0 Then TimerDebug.Interval = CInt(Terminale.VelocitaScrittura)
    End Sub

    ''' <summary>
    ''' Keeps the frmDebug checkbox and FlgScriviFileLog in step with this checkbox.
    ''' </summary>
    Private Sub chkScriviFileLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmDebug.chkScriviFileLog.Checked = chkScriviFileLog.Checked
        FlgScriviFileLog = chkScriviFileLog.Checked
    End Sub

    Private Sub rbRemoto_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbRemoto.CheckedChanged

        ' In remote mode the GPRS debug item is unchecked and disabled; leaving remote mode only
        ' re-enables it and does not check it again.
        If rbRemoto.Checked Then
            tsmDebugGPRS.Checked = False
            tsmDebugGPRS.Enabled = False
        Else
            tsmDebugGPRS.Enabled = True
        End If
        AggiornatsmDebugGPRS()

    End Sub

#End Region


#Region "Form Cerca e Sostituisci"
    Public Sub btnTrova_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTrova.Click

        ' Each search button rejects trimmed text shorter than MIN_LEN_TROVA before touching any
        ' search state.
        If Trim(txtTrova.Text).Length < MIN_LEN_TROVA Then
            MessageBox.Show(ResourcesLang(465) & vbCrLf & ResourcesLang(1438), ResourcesLang(19), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        FlgSostTutto = False
        ContaQuantiSono(sender, e)
        ' A new search restarts at index 0; the label shows the position 1-based, so index 0
        ' displays "1".
        CntTrova = 0
        lblCntTrova.Visible = True
        CercaElemento(True, False)
        lblCntTrova.Text = ResourcesLang(601) & " : " & (CntTrova + 1).ToString
    End Sub
    Public Sub btnPrecedente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrecedente.Click

        If Trim(txtTrova.Text).Length < MIN_LEN_TROVA Then
            MessageBox.Show(ResourcesLang(465) & vbCrLf & ResourcesLang(1438), ResourcesLang(19), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        FlgSostTutto = False
        ContaQuantiSono(sender, e)
        ' Steps back with wrap-around. With TotTrovati = 5 and CntTrova = 0, the index becomes 4
        ' and the label shows 5.
        CntTrova = If(CntTrova > 0, CntTrova - 1, TotTrovati - 1)
        lblCntTrova.Visible = True
        CercaElemento(True, False)
        lblCntTrova.Text = ResourcesLang(601) & " : " & (CntTrova + 1).ToString
    End Sub

    Public Sub btnSuccessivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSuccessivo.Click

        If Trim(txtTrova.Text).Length < MIN_LEN_TROVA Then
            MessageBox.Show(ResourcesLang(465) & vbCrLf & ResourcesLang(1438), ResourcesLang(19), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        FlgSostTutto = False
        ContaQuantiSono(sender, e)
        ' Steps forward with wrap-around. With TotTrovati = 5 and CntTrova = 4, the index returns
        ' to 0.
        CntTrova = If(CntTrova < TotTrovati - 1, CntTrova + 1, 0)
        lblCntTrova.Visible = True
        CercaElemento(True, False)
        lblCntTrova.Text = ResourcesLang(601) & " : " & (CntTrova + 1).ToString
    End Sub
    Public Sub btnSostituisci_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSostituisci.Click

        If Trim(txtTrova.Text).Length < MIN_LEN_TROVA Then
            MessageBox.Show(ResourcesLang(465) & vbCrLf & ResourcesLang(1438), ResourcesLang(19), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        FlgSostTutto = False
        ' The SalvaUndo calls with True and False bracket the replacement, so it can be undone as
        ' one step.
        SalvaUndo(2, True)
        lblCntTrova.Visible = False

        ' Resets an index that has passed IdTrova before replacing; the count is recomputed
        ' afterwards because the replacement changes it.
        If CntTrova > IdTrova Then
            CntTrova = 0
        End If
        CercaElemento(True, True)
        ContaQuantiSono(sender, e)
        SalvaUndo(2, False)
    End Sub
    Public Sub btnSostTutto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSostTutto.Click
        Dim i As Integer
        If Trim(txtTrova.Text).Length < MIN_LEN_TROVA Then
            MessageBox.Show(ResourcesLang(465) & vbCrLf & ResourcesLang(1438), ResourcesLang(19), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        FlgSostTutto = True
        SalvaUndo(Undo.SostituisciTUTTO, True)
        lblCntTrova.Visible = False
        ContaQuantiSono(sender, e)
        FlgStopSostituisci = False
        ' The loop runs once per match counted beforehand. Each pass resets CntTrova to 0, so it
        ' always replaces the first match that is still found, and FlgStopSostituisci ends it
        ' early.
        For i = 0 To TotTrovati - 1
            CntTrova = 0
            CercaElemento(True, True)
            If FlgStopSostituisci Then
                Exit For
            End If
        Next
        ContaQuantiSono(sender, e)
        PulisciImg_AggiornaSimb_Comp(False)
        AggiornaDisplay()
        SalvaUndo(Undo.SostituisciTUTTO, False)
        ' The final message depends on whether the loop was stopped early or ran to the end.
        If FlgStopSostituisci Then
            MessageBox.Show(ResourcesLang(316), ResourcesLang(19), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            MessageBox.Show(ResourcesLang(353), ResourcesLang(19), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

End Class
