' Shows the compiled instruction list in a two-column grid (instruction and its symbolic comment),
' lets the user jump to a network's header row, and saves the list to a file. Load fills the grid
' from the current lists without compiling. Every activation rebuilds the network combo and calls
' CompilazioneLadder. It then refills the grid and restores the previous row and scroll position,
' or closes the form when compilation fails. Option Compare Text makes the = string comparisons
' here case-insensitive.
Option Compare Text

Imports System.IO

Public Class frmIstruzioni
    Private FlgCloseList As Boolean

#Region " Gestione Eventi  XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
    Private Sub btnSalva_Click(sender As System.Object, e As System.EventArgs) Handles btnSalva.Click
        Dim SaveFileDialog As New SaveFileDialog()
        Dim myStream As Stream = Nothing

        'Inizializza i parametri
        FileWriter = Nothing
        Try
            With SaveFileDialog
                .Title = ResourcesLang(3)  'Salvataggio File
                ' Reopens the dialog in the folder of the last saved list; when no list has been
                ' saved yet the initial directory is left empty.
                .InitialDirectory = If(My.Settings.NomeFileLista = String.Empty, String.Empty, Path.GetDirectoryName(My.Settings.NomeFileLista))
                .Filter = ResourcesLang(70) & " (*.plc)|*.plc|" & ResourcesLang(604) & " (*.txt)|*.txt|" & ResourcesLang(768) & " (*.*)|*.*"
                ' The extension test ignores case, so "lista.Plc" preselects the .plc filter
                ' (index 1); any other name preselects .txt (index 2).
                .FilterIndex = If(My.Settings.NomeFileLista.ToUpper.EndsWith(".PLC"), 1, 2)
                .RestoreDirectory = False
                .OverwritePrompt = True

                ' A cancelled dialog returns before any stream exists, so the Finally block has
                ' nothing to close.
                If SaveFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return
                myStream = SaveFileDialog.OpenFile()
                If myStream Is Nothing Then Return

                FileWriter = New StreamWriter(myStream)
                ' The path is stored and saved only after OpenFile has succeeded, so a failed open
                ' keeps the previous setting.
                My.Settings.NomeFileLista = SaveFileDialog.FileName
                My.Settings.Save()

                For i As Integer = 0 To Elenco_Istruzioni.Count - 1
                    ' Comment lines (starting with ";") are written flush left and every other
                    ' line gets a leading tab, e.g. "LD X0" becomes tab + "LD X0".
                    FileWriter.WriteLine(If(Elenco_Istruzioni(i).StartsWith(";"), String.Empty, vbTab) & Elenco_Istruzioni(i))
                Next

                ' Closing the writer flushes it before the confirmation appears, so the file is
                ' complete when the user reads the message.
                Call FileWriter.Close()
                MessageBox.Show(ResourcesLang(353), ResourcesLang(70), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End With

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success, cancel or exception; FileWriter is reset so it does not keep
            ' pointing at a closed writer.
            If FileWriter IsNot Nothing Then FileWriter.Close()
            FileWriter = Nothing
            If myStream IsNot Nothing Then myStream.Close()
        End Try
    End Sub
    Private Sub btnCerca_Click(sender As System.Object, e As System.EventArgs) Handles btnCerca.Click
        For i As Integer = 0 To dgvIstruzioni.RowCount - 1
            Dim net As Integer = cmbNet.SelectedIndex
            ' Network headers are matched by the text ";;;;;; Nome - Titolo" in column 0; the
            ' first match is selected and scrolled to the top, and with no match the selection
            ' stays as it was.
            If dgvIstruzioni(0, i).Value.ToString.Contains(";;;;;; " & Network(net).Nome & " - " & Network(net).Titolo) Then
                dgvIstruzioni(0, i).Selected = True
                dgvIstruzioni.FirstDisplayedScrollingRowIndex = i
                Exit For
            End If
        Next
    End Sub
    Private Sub frmIstruzioni_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim net As Integer
        Dim riga As Integer
        Dim scroll As Integer
        Dim vuoto As Boolean

        net = cmbNet.SelectedIndex
        Call AggiornaElencoNetwork()
        ' The old index is reapplied only if it is still in range after the rebuild; otherwise the
        ' first network stays selected.
        If net >= 0 And net <= Network.Count - 1 Then cmbNet.SelectedIndex = net

        ' Selection and scroll are captured before the grid is cleared and refilled; with no
        ' selected cell both fall back to 0.
        riga = If(dgvIstruzioni.SelectedCells.Count <= 0, 0, dgvIstruzioni.SelectedCells(0).RowIndex)
        scroll = If(dgvIstruzioni.SelectedCells.Count <= 0, 0, dgvIstruzioni.FirstDisplayedScrollingRowIndex)

        vuoto = CompilaAggiornaListaIstruzioni()
        If vuoto Then
            ' A row is restored only if it still exists, e.g. row 40 is skipped when the new list
            ' has 30 rows.
            If riga <= dgvIstruzioni.RowCount - 1 Then dgvIstruzioni(0, riga).Selected = True
            If scroll <= dgvIstruzioni.RowCount - 1 Then dgvIstruzioni.FirstDisplayedScrollingRowIndex = scroll
        Else
            ' Reached after the compile error message has been shown.
            Call Me.Close()
        End If
    End Sub
    Private Sub frmIstruzioni_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        '  KeyDown gestisce solo la combinazione di tasti

        Select Case e.KeyCode
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ViewInstructionList.htm")
                Catch Ex As Exception
                    MessageBox.Show(Ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub
    Private Sub frmIstruzioni_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = SceltaIconaForm()
        Call AggiornaTestiLista()
        Call AggiornaListaIstruzioni()
    End Sub
#End Region
#Region " Routine di inizializzazione XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
    Private Sub AggiornaTestiLista()
        Me.Text = ResourcesLang(70) 'Lista Istruzioni

        btnChiudi.Text = ResourcesLang(202) 'Chiudi
        btnSalva.Text = ResourcesLang(1367) '&Salva Lista Istruzioni
        btnCerca.Text = ResourcesLang(351) 'Cerca

        dgvIstruzioni.Columns(0).HeaderText = ResourcesLang(868) 'Istruzioni
        dgvIstruzioni.Columns(1).HeaderText = ResourcesLang(402)  'Commenti
        lblNet.Text = ResourcesLang(57) & " : "   'Network : 
        GroupBoxCerca.Text = ResourcesLang(680) 'Vai al Network ...
    End Sub
    Private Sub AggiornaElencoNetwork()
        cmbNet.Items.Clear()
        For numnet As Integer = 0 To Network.Count - 1
            ' Position 3 with title "Avvio" gives "Net.3 : Avvio"; an empty title gives just
            ' "Net.3".
            cmbNet.Items.Add("Net." & Network(numnet).Posizione & If(Network(numnet).Titolo = String.Empty, String.Empty, " : ") &
                             Network(numnet).Titolo)
        Next
        cmbNet.SelectedIndex = 0
    End Sub
    Private Function CompilaAggiornaListaIstruzioni() As Boolean

        lblAvviso.Text = String.Empty
        If CompilazioneLadder(False) Then
            ' Rungs with errors only add a warning; the list is still shown and the function
            ' returns True.
            If CntRamiErr > 0 Then
                lblAvviso.Text = ResourcesLang(916) & vbCrLf & vbCrLf & ResourcesLang(917) & " : " & CntRamiErr.ToString & vbCrLf & vbCrLf & ResourcesLang(913)
            End If
            Call AggiornaListaIstruzioni()
            Return True
        Else
            MessageBox.Show(MsgCompila, TitCompila, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

    End Function
    Private Function AggiornaListaIstruzioni() As Boolean

        dgvIstruzioni.Rows.Clear()

        dgvIstruzioni.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvIstruzioni.RowHeadersDefaultCellStyle.Font = New Font("Agency FB", 8, FontStyle.Regular)

        ' The two lists are read in parallel by index, so Elenco_Istru_Simb needs at least as many
        ' entries as Elenco_Istruzioni; row headers count from 1.
        For i As Integer = 0 To Elenco_Istruzioni.Count - 1
            dgvIstruzioni.Rows.Add()
            dgvIstruzioni.Rows(i).HeaderCell.Value = (i + 1).ToString
            dgvIstruzioni(0, i).Value = Elenco_Istruzioni(i)
            dgvIstruzioni(1, i).Value = Elenco_Istru_Simb(i)
        Next

    End Function
#End Region
End Class
