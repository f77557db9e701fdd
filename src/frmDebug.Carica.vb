' Drives the debug window that lists watched variables in dgvDebugger and shows their live values.
' Load copies connection and log settings from MDIMain, fills the grid through AggiornaElencoDebug
' and restores the last scroll row. Grid clicks either open frmVarDebug or queue a write by
' setting IdWrite, WriteVal and FlgWrite, which the form itself never reads back. Switching
' between the DATA and ALL views stops the debugger, swaps ElencoDebug with a generated DATA list
' while TmpElencoDebug keeps the user list, and then restarts it. The timer copies ValueDATA into
' the value column. With Option Compare Text, every = between strings here ignores case, but
' StartsWith and Contains do not.
Option Compare Text

Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    Private Sub frmDebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = SceltaIconaForm()
        WindowState = Windows.Forms.FormWindowState.Maximized
        StartPosition = FormStartPosition.CenterScreen
        CenterToScreen()
        ' While this flag is True, Cambio_Tipo runs even though the form is not yet visible, so
        ' setting chkDATA below can rebuild the list during load.
        FlgOpenDebug = True

        AggiornaTestiDebug()

        ' The remote choice is hidden only when VERSIONE_PROGRAMMA is 1.
        rbRemoto.Visible = VERSIONE_PROGRAMMA <> 1

        If FlgSimulatore = True Then
            chkDATA.Checked = True
            chkALL.Checked = False
            AggiornaElencoDebug(dgvDebugger, 0)
        Else
            chkDATA.Checked = MemSelDebug
            chkALL.Checked = Not MemSelDebug


            AggiornaElencoDebug(dgvDebugger, 0)

            ' MemFirstRowDebug restores the previous scroll position, and any negative value falls
            ' back to row 0. The RowCount check skips an empty grid.
            If dgvDebugger.RowCount > 0 Then dgvDebugger.FirstDisplayedScrollingRowIndex = If(MemFirstRowDebug >= 0, MemFirstRowDebug, 0)

        End If

        txtVelocitaScrittura.Text = MDIMain.txtVelocitaScrittura.Text
        chkScriviFileLog.Checked = MDIMain.chkScriviFileLog.Checked
        rbSeriale.Checked = MDIMain.rbSeriale.Checked
        rbRemoto.Checked = MDIMain.rbRemoto.Checked
        rbSeriale.Enabled = MDIMain.rbSeriale.Enabled
        rbRemoto.Enabled = MDIMain.rbRemoto.Enabled

        ' When a debug session is already running, the timer starts at once. Otherwise the status
        ' panel is cleared until the first tick paints it.
        If FlgStartDebug = True Then
            TimerDebug.Enabled = True
            rbDebugON.Checked = True
        Else
            SplitContainerDebugger.Panel2.StateCommon.Color1 = Color.Transparent
        End If

        btnDataDefault.Visible = VERSIONE_PROGRAMMA <> 0
        btnCopiaPrimoData.Visible = VERSIONE_PROGRAMMA <> 0
        ' The Tag is compared without regard to case, so "all" also disables both DATA buttons.
        btnDataDefault.Enabled = Not CheckSetDebug.CheckedButton.Tag.ToString = "ALL"
        btnCopiaPrimoData.Enabled = Not CheckSetDebug.CheckedButton.Tag.ToString = "ALL"
        ' After applying De Morgan, the download button shows only when VERSIONE_PROGRAMMA is 0
        ' and the processor name contains "ARM".
        btnDownloadLog.Visible = Not (VERSIONE_PROGRAMMA <> 0 OrElse Not Terminale.Microprocessore.Contains("ARM"))

        FlgOpenDebug = False

    End Sub

    Private Sub AggiornaTestiDebug()
        Me.Text = ResourcesLang(53) & " : " & ResourcesLang(403)

        If MDIMain.tsmDebugGPRS.Checked = True Then
            rbSeriale.Text = "GPRS"
        Else
            ' The port setting is zero-based, so a stored 0 is shown as "COM 1".
            rbSeriale.Text = ResourcesLang(223) & " : COM " & (My.Settings.PortaComPC + 1).ToString
        End If

        rbRemoto.Text = ResourcesLang(1115) & ":" & Terminale.IP_Addr(0) & "." & Terminale.IP_Addr(1) & "." & Terminale.IP_Addr(2) & "." & Terminale.IP_Addr(3)

        ' Column indexes are fixed. Column 1 holds the address, 5 the value and 6 the write
        ' action, and the click and timer handlers depend on that layout.
        dgvDebugger.Columns(0).HeaderText = ResourcesLang(100)
        dgvDebugger.Columns(1).HeaderText = ResourcesLang(272)
        dgvDebugger.Columns(2).HeaderText = ResourcesLang(273)
        dgvDebugger.Columns(3).HeaderText = ResourcesLang(270)
        dgvDebugger.Columns(4).HeaderText = ResourcesLang(228)
        dgvDebugger.Columns(5).HeaderText = ResourcesLang(262)
        dgvDebugger.Columns(6).HeaderText = ResourcesLang(385)

        btnAggiungiDebug.Text = ResourcesLang(21)
        btnCancellaDebug.Text = ResourcesLang(23)
        btnChiudi.Text = ResourcesLang(202)

        btnDataDefault.Text = ResourcesLang(1212)
        btnDataDefault.Values.ExtraText = ResourcesLang(1213)
        btnCopiaPrimoData.Text = ResourcesLang(1214)
        btnCopiaPrimoData.Values.ExtraText = ResourcesLang(1215)

        btnDownloadLog.Text = ResourcesLang(1253)
        btnDownloadLog.Values.ExtraText = ResourcesLang(1254) & " : EEPROM"

        lblVelocitaScrittura.Text = ResourcesLang(383) & " :"

        chkScriviFileLog.Text = ResourcesLang(941)
        lblFileLog.Text = My.Settings.PathFileLog
        btnSfoglia.Text = ResourcesLang(442)

        chkDATA.Text = ResourcesLang(1202)
        chkALL.Text = ResourcesLang(1203)

        ToolTipHelp.SetToolTip(btnAggiungiDebug, ResourcesLang(514))
        ToolTipHelp.SetToolTip(btnCancellaDebug, ResourcesLang(515))
        ToolTipHelp.SetToolTip(rbDebugON, ResourcesLang(943))
        ToolTipHelp.SetToolTip(rbDebugOFF, ResourcesLang(944))
        ToolTipHelp.SetToolTip(lblVelocitaScrittura, ResourcesLang(945))
        ToolTipHelp.SetToolTip(chkScriviFileLog, My.Settings.PathFileLog)

    End Sub

    Private Sub chkScriviFileLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkScriviFileLog.CheckedChanged
        ' Mirrors the choice to MDIMain and to the global flag, so unchecking it from SalvaDGV
        ' also stops logging there.
        MDIMain.chkScriviFileLog.Checked = chkScriviFileLog.Checked
        FlgScriviFileLog = chkScriviFileLog.Checked
    End Sub

    Private Sub rbRemoto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRemoto.CheckedChanged
        ' Both radio states are copied from this one handler, which keeps MDIMain's pair identical
        ' to this form's.
        MDIMain.rbSeriale.Checked = rbSeriale.Checked
        MDIMain.rbRemoto.Checked = rbRemoto.Checked
    End Sub

    Private Sub dgvDebugger_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDebugger.CellClick
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim Temp As Integer

        ' A click on the header row has RowIndex -1 and is ignored.
        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        If (e.ColumnIndex = 0) Then
            IdWrite = e.RowIndex
            frmVarDebug.ShowDialog()
            ' Both grids are refreshed so the main window shows the same edit as this form.
            AggiornaElencoDebug(dgvDebugger, IdWrite)
            AggiornaElencoDebug(MDIMain.dgvDebugger, IdWrite)

        End If

        If (e.ColumnIndex = 6) Then ' Write

            If FlgStartDebug = False Then
                MessageBox.Show(ResourcesLang(976), ResourcesLang(400), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' On the simulator, an input row is toggled instead of written. Characters 4–5 of the
            ' address give the input index, so "INP_03" becomes 3.
            If FlgSimulatore = True AndAlso dgv(1, e.RowIndex).Value.ToString.StartsWith("INP") Then

                Temp = CInt(dgv(1, e.RowIndex).Value.ToString.Substring(4, 2))

                ' The write is refused when the index is beyond ElencoInputSimul or when that
                ' input has Sync set.
                If Not (Temp < ElencoInputSimul.Count AndAlso ElencoInputSimul(Temp).Sync = False) Then
                    MessageBox.Show(ResourcesLang(1144), ResourcesLang(1127), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' The displayed value is flipped: "1" becomes 0, and anything else becomes 1.
                If dgv(5, e.RowIndex).Value.ToString = "1" Then
                    WriteVal = 0
                Else
                    WriteVal = 1
                End If

                IdWrite = e.RowIndex
                FlgWrite = True

            Else

                ' Outside the simulator, only DATA entries accept a typed value.
                If Not dgv(1, e.RowIndex).Value.ToString.Contains("DATA") Then
                    MessageBox.Show(ResourcesLang(1048), ResourcesLang(400), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    Exit Sub
                End If

                ImgBackRichiesta = 4
                IdWrite = e.RowIndex

                FlgOK = ElencoDebug(IdWrite).Dimensione = "LONG_WIDE"

                frmRichiesta.lblRichiesta.Text = ResourcesLang(400) & " - " & ElencoDebug(IdWrite).Indirizzo & " [" & ElencoDebug(IdWrite).Dimensione & "] DEC : "
                frmRichiesta.Text = ResourcesLang(400)

                frmRichiesta.txtRisposta.Text = "0"
                ' LONG_WIDE entries allow 10 typed digits and every other size allows 5.
                frmRichiesta.txtRisposta.MaxLength = If(ElencoDebug(IdWrite).Dimensione = "LONG_WIDE", 10, 5)

                frmRichiesta.ShowDialog()

                ' An empty Risposta means nothing is queued. Otherwise CLng converts the text, and
                ' a non-numeric reply raises an exception that this handler does not catch.
                If Not Risposta = String.Empty Then
                    WriteVal = CLng(Risposta)
                    FlgWrite = True
                End If
            End If

            dgvDebugger(1, e.RowIndex).Selected = True '! problema dell'evidenziazione causato da msgbox sopra
        End If

    End Sub

    Private Sub dgvDebugger_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDebugger.CellDoubleClick
        Dim dgv As DataGridView = CType(sender, DataGridView)

        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        ' A double-click on any data cell opens the same editor as a single click on column 0.
        IdWrite = e.RowIndex
        frmVarDebug.ShowDialog()
        AggiornaElencoDebug(dgvDebugger, IdWrite)
        AggiornaElencoDebug(MDIMain.dgvDebugger, IdWrite)

    End Sub

    Private Sub Cambio_Tipo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDATA.CheckedChanged

        ' Exits only when the form is hidden and not inside frmDebug_Load.
        If Not (Me.Visible = True OrElse FlgOpenDebug) Then Exit Sub

        btnDataDefault.Enabled = Not CheckSetDebug.CheckedButton.Tag.ToString = "ALL"
        btnCopiaPrimoData.Enabled = Not CheckSetDebug.CheckedButton.Tag.ToString = "ALL"

        ' The running state is captured before SpegniDebugger clears it, so the debugger can be
        ' restarted afterwards.
        Dim debuggerAttivo As Boolean = FlgStartDebug
        SpegniDebugger()

        ' FlgOnLoad is raised around the rebuild and reset afterwards.
        FlgOnLoad = True

        SalvaDGV()
        AggiornaElencoDebug(dgvDebugger, 0)

        FlgOnLoad = False

        If debuggerAttivo Then
            ' Waits for the old transmit thread to end before AccendiDebugger starts polling again
            ' with the new list.
            ThreadTx.Join()
            AccendiDebugger()
        End If
    End Sub

    Private Sub SalvaDGV()

        ' In DATA mode the user list is copied into TmpElencoDebug and replaced by NumDATA
        ' generated entries. In ALL mode the list is rebuilt from that copy.
        If CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then

            btnAggiungiDebug.Enabled = False
            btnCancellaDebug.Enabled = False

            ' Remembers the log choice so ALL mode can restore it, then forces logging off while
            ' DATA entries are shown.
            FlgSaveCheckLog = chkScriviFileLog.Checked
            chkScriviFileLog.Checked = False
            chkScriviFileLog.Enabled = False

            TmpElencoDebug = New List(Of StrutturaVarDebug)
            TmpElencoDebug.Clear()

            For i As Integer = 0 To ElencoDebug.Count - 1
                ' Each backup entry is a new object that copies only Dimensione, Indirizzo and
                ' Tipo, so the fields left out start empty when the list is restored.
                TmpElencoDebug.Add(New StrutturaVarDebug)
                TmpElencoDebug.Item(i).Dimensione = ElencoDebug(i).Dimensione
                TmpElencoDebug.Item(i).Indirizzo = ElencoDebug(i).Indirizzo
                TmpElencoDebug.Item(i).Tipo = ElencoDebug(i).Tipo
            Next

            ElencoDebug = New List(Of StrutturaVarDebug)
            ElencoDebug.Clear()

            For i As Integer = 0 To NumDATA - 1
                ElencoDebug.Add(New StrutturaVarDebug)

                ' The index is padded to two digits, so entry 7 gets the suffix "07". PadLeft
                ' never shortens text, so 100 stays "100".
                ElencoDebug.Item(i).Indirizzo = "DATA" & Separatore & i.ToString.PadLeft(2, "0"c)
            Next

        Else

            btnAggiungiDebug.Enabled = True
            btnCancellaDebug.Enabled = True

            chkScriviFileLog.Checked = FlgSaveCheckLog

            chkScriviFileLog.Enabled = True

            ElencoDebug = New List(Of StrutturaVarDebug)
            ElencoDebug.Clear()

            ' Without a saved list, ElencoDebug stays empty.
            If TmpElencoDebug Is Nothing OrElse TmpElencoDebug.Count = 0 Then Exit Sub

            For i As Integer = 0 To TmpElencoDebug.Count - 1
                ElencoDebug.Add(New StrutturaVarDebug)
                ElencoDebug.Item(i).Dimensione = TmpElencoDebug(i).Dimensione
                ElencoDebug.Item(i).Indirizzo = TmpElencoDebug(i).Indirizzo
                ElencoDebug.Item(i).Tipo = TmpElencoDebug(i).Tipo
            Next

        End If

    End Sub

    Private Sub TimerDebug_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDebug.Tick

        Dim Temp As String = String.Empty

        Dim LastId As Integer = 0

        Try
            Dim ColorPrec As Color = SplitContainerDebugger.Panel2.StateCommon.Color1
            ' Red marks a communication error and light green a healthy link.
            SplitContainerDebugger.Panel2.StateCommon.Color1 = If(FlgErrorDebug, Color.Red, Color.LightGreen)
            PanelSerRem.StateCommon.Color1 = If(FlgErrorDebug, Color.Red, Color.LightGreen)


            ' Repaints only when the colour actually changed, which avoids a full panel refresh on
            ' every tick.
            If ColorPrec <> SplitContainerDebugger.Panel2.StateCommon.Color1 Then
                SplitContainerDebugger.Panel2.Refresh()
                PanelSerRem.Refresh()
            End If

            For i As Integer = 0 To ElencoDebug.Count - 1

                ' ValueDATA can be shorter than ElencoDebug, and rows past its end keep their last
                ' value.
                If i < ValueDATA.Count Then
                    LastId = i
                    Temp = ValueDATA(i)

                    If (Not ValueDATA(i) Is Nothing) Then
                        If i < ValueDATA.Count Then dgvDebugger.Item(5, i).Value = ValueDATA(i)
                        ' Contains is case-sensitive here, so only text with "Error" spelt exactly
                        ' this way turns the cell red.
                        If i < ValueDATA.Count Then dgvDebugger.Item(5, i).Style.BackColor = If(ValueDATA(i).Contains("Error"), Color.Red, Color.LightGreen)
                    End If
                End If

            Next

            ScriviFileLog()
            lblComSettings.Text = DatiCOM

            ' When another part of the program clears FlgStartDebug, the next tick completes the
            ' shutdown.
            If FlgStartDebug = False Then SpegniDebugger()

        Catch Ex As Exception
            ' LastId and Temp report the last row and value reached, so a missing grid row or a
            ' bad value can be traced. The "[3]" suffix sets this message apart in the caption.
            MessageBox.Show(Ex.Message & vbNewLine & "Id = " & LastId.ToString & " ; Last Val =" & If(Temp Is Nothing, "NOTHING", Temp), ResourcesLang(112) & " [3]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
