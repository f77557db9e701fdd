' Manages the debugger form's list of watched variables, ElencoDebug, which holds at most 200
' entries and is shown in two grids: this form's dgvDebugger and the one on MDIMain. Adding or
' removing an entry changes the list first and then refreshes both grids, so grid row i must stay
' matched to ElencoDebug(i). When the form closes, edits made in the grid are copied back into the
' list before the main grid is refreshed, and then the debug timer is stopped. The form also picks
' the log file path and keeps the write-speed value in the range 1–100, which drives the timer
' interval.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le istruzioni di inizializzazione dopo la chiamata a InitializeComponent(). 

    End Sub

    Private Sub btnAggiungiDebug_Click(sender As Object, e As EventArgs) Handles btnAggiungiDebug.Click
        AggiungiVarDebug()
        AggiornaElencoDebug(dgvDebugger, -1)
        AggiornaElencoDebug(MDIMain.dgvDebugger, -1)
    End Sub

    Public Sub AggiungiVarDebug()

        ' At 200 entries a warning is shown and nothing is added.
        If ElencoDebug.Count >= 200 Then
            MessageBox.Show(ResourcesLang(401), ResourcesLang(53), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ElencoDebug.Add(New StrutturaVarDebug)

    End Sub

    Private Sub btnCancellaDebug_Click(sender As Object, e As EventArgs) Handles btnCancellaDebug.Click
        Dim FlgStartDebug As Boolean

        ' Saves whether the debugger was running so it can be restarted after the deletion, which
        ' happens with the debugger off.
        FlgStartDebug = Variabili_Costanti.FlgStartDebug
        SpegniDebugger()
        CancellaVarDebug(dgvDebugger)

        If FlgStartDebug = True Then
            'Riaccendo il debug
            AccendiDebugger()
        End If
    End Sub

    Public Sub CancellaVarDebug(sender As Object)

        Dim Tabella As DataGridView
        Dim MsgBoxAnswer As MsgBoxResult


        Try
            Tabella = sender
            ' A negative row index means no row is selected, so nothing is removed.
            If Tabella.CurrentCellAddress.Y < 0 Then Exit Sub

            ' The style flags add up to 32 + 1 + 2 = 35, which is Question plus flag value 3, the
            ' Yes/No/Cancel button set. That is why the answer is tested against Yes.
            MsgBoxAnswer = MsgBox(ResourcesLang(240) & " Var n^ " & Tabella.CurrentCellAddress.Y & " : [" & Tabella(0, Tabella.CurrentCellAddress.Y).Value.ToString() & Separatore & Tabella(1, Tabella.CurrentCellAddress.Y).Value.ToString() & "]", MsgBoxStyle.Question + vbOKCancel + MsgBoxStyle.AbortRetryIgnore, ResourcesLang(221))
            If MsgBoxAnswer = MsgBoxResult.Yes Then
                ' The grid's row index is used as the list index, which only works while the rows
                ' match the list order.
                ElencoDebug.RemoveAt(Tabella.CurrentCellAddress.Y)
                AggiornaElencoDebug(dgvDebugger, Tabella.CurrentCellAddress.Y)
                AggiornaElencoDebug(MDIMain.dgvDebugger, Tabella.CurrentCellAddress.Y)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Close()
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Copies grid columns 1, 3 and 4 into each entry's Indirizzo, Tipo and Dimensione by row
    ''' index. If the grid has more rows than the list, the error is reported after the earlier rows
    ''' have already been written.
    ''' </summary>
    Public Sub SalvaVariabiliDebug(sender As Object)
        Dim TabellaDataGridView As DataGridView
        Dim dr As DataGridViewRow
        Try
            If ElencoDebug.Count = 0 Then Exit Sub
            TabellaDataGridView = sender

            For Each dr In TabellaDataGridView.Rows
                ElencoDebug(dr.Index).Indirizzo = TabellaDataGridView(1, dr.Index).Value.ToString
                ElencoDebug(dr.Index).Tipo = TabellaDataGridView(3, dr.Index).Value.ToString
                ElencoDebug(dr.Index).Dimensione = TabellaDataGridView(4, dr.Index).Value.ToString
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click

        ' Outside the simulator, the DATA checkbox state and the top visible row are kept in
        ' MemSelDebug and MemFirstRowDebug.
        If FlgSimulatore = False Then
            MemSelDebug = chkDATA.Checked
            MemFirstRowDebug = dgvDebugger.FirstDisplayedScrollingRowIndex
        End If

        Close()
    End Sub

    ''' <summary>
    ''' Also runs when Close is called from btnChiudi or from an error in CancellaVarDebug.
    ''' </summary>
    Private Sub frmDebug_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' ALL implies DATA, so DATA is forced on before the values are saved.
        If chkALL.Checked = True Then
            chkDATA.Checked = True
        End If

        ' Grid edits must reach ElencoDebug before MDIMain's grid is rebuilt from the list, or
        ' that grid would show the old values.
        SalvaVariabiliDebug(dgvDebugger)
        AggiornaElencoDebug(MDIMain.dgvDebugger, MDIMain.dgvDebugger.CurrentCellAddress.Y)
        PulisciImg_AggiornaSimb_Comp(False)
        AggiornaDisplay()
        TimerDebug.Enabled = False
        rbDebugON.Checked = False
        rbDebugOFF.Checked = True

    End Sub

    Private Sub btnSfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
        Dim dirDialog As New SaveFileDialog
        Dim dia As Integer

        Try
            dirDialog.Title = ResourcesLang(942)   'Imposto il titolo della finestra

            dirDialog.InitialDirectory = IO.Path.GetDirectoryName(My.Settings.PathFileLog)

            dirDialog.Filter = ResourcesLang(942) & " Text (*.txt)|*.txt|" & ResourcesLang(942) & " Excel (*.csv)|*.csv|" & ResourcesLang(768) & " (*.*)|*.*"
            dirDialog.FilterIndex = 1   'Indica il tipo di filtro da utilizzare
            dirDialog.RestoreDirectory = False   'Non ristabilisce la directory corrente pre ridisegna
            dirDialog.OverwritePrompt = True        'indica se verrà richiesta una conferma quando sovrascrive del file esistente

            'Apre la finestra modale e invia indietro una risosta
            dia = dirDialog.ShowDialog()
            ' A result of 1 is DialogResult.OK; cancelling leaves the stored path unchanged.
            If dia <> 1 Then Exit Sub

            My.Settings.PathFileLog = dirDialog.FileName
            My.Settings.Save()
            lblFileLog.Text = My.Settings.PathFileLog

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtVelocitaScrittura_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVelocitaScrittura.KeyDown

        ' Ctrl+C and Ctrl+V pass through untouched; any other Alt or Ctrl combination is
        ' suppressed.
        If (e.Control) And ((e.KeyCode = Keys.C) Or (e.KeyCode = Keys.V)) Then
            Exit Sub
        End If

        If e.Alt Or e.Control Then
            e.SuppressKeyPress = True
        End If

        Dim FlgOK As Boolean

        ' Only digits and editing or navigation keys are accepted, but pasted text can still
        ' contain anything, so TextChanged checks the text again.
        FlgOK = CBool(((e.KeyCode >= Keys.D0) AndAlso (e.KeyCode <= Keys.D9)) OrElse ((e.KeyCode >= Keys.NumPad0) AndAlso (e.KeyCode <= Keys.NumPad9)) OrElse (e.KeyCode = Keys.Back) OrElse (e.KeyCode = Keys.Delete) OrElse (e.KeyCode = Keys.Home) OrElse (e.KeyCode = Keys.End) OrElse (e.KeyCode = Keys.Insert) OrElse (e.KeyCode = Keys.Left) OrElse (e.KeyCode = Keys.Right))

        If FlgOK = False Then
            e.SuppressKeyPress = True
            Exit Sub
        End If

    End Sub

    Private Sub txtVelocitaScrittura_TextChanged(sender As Object, e As EventArgs) Handles txtVelocitaScrittura.TextChanged
        ' Nothing is checked until both the work directory and the terminal exist.
        If (WorkDirectory Is Nothing) Or (Terminale Is Nothing) Then Exit Sub

        ' Setting Text raises TextChanged again, which then handles "1".
        If txtVelocitaScrittura.Text.Length = 0 Then txtVelocitaScrittura.Text = 1

        ' Text that is not a valid Integer becomes 100 when it is only digits, otherwise 1.
        Dim Valore As Integer
        If Not Integer.TryParse(txtVelocitaScrittura.Text, Valore) Then
            If txtVelocitaScrittura.Text.Trim("0123456789".ToCharArray()).Length = 0 Then txtVelocitaScrittura.Text = 100 Else txtVelocitaScrittura.Text = 1
            Exit Sub
        End If

        ' For example, "250" becomes "100", and the handler runs once more with that value.
        If CInt(txtVelocitaScrittura.Text) > 100 Then txtVelocitaScrittura.Text = 100

        Terminale.VelocitaScrittura = txtVelocitaScrittura.Text
        MDIMain.txtVelocitaScrittura.Text = txtVelocitaScrittura.Text

        ' "0" still reaches Terminale, but the timer interval is only changed for values from 1 to
        ' 100.
        If CInt(Terminale.VelocitaScrittura) > 0 Then TimerDebug.Interval = CInt(Terminale.VelocitaScrittura)

    End Sub
End Class
