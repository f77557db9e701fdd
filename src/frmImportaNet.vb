' Merges the networks stored in a .sub file into the global Network list. Browse saves the chosen
' path to settings, and OK checks that the file exists before calling ImportaNetwork.
' ImportaNetwork reads the file line by line and passes each key=value line to one of two loaders,
' picked by the first line. It corrects each network once its lines are done, and it calls
' SalvaUndo(12, True) before reading and SalvaUndo(12, False) after. Option Compare Text makes the
' = string tests here case-insensitive, including the format test and the header prefixes.
Option Compare Text

Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Public Class frmImportaNet

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' File.Exists returns False for an empty string, so an empty label already fails the first
        ' test.
        If Not File.Exists(lblNomeFile.Text) Or lblNomeFile.Text = String.Empty Then
            MessageBox.Show(ResourcesLang(483), ResourcesLang(703), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ImportaNetwork(lblNomeFile.Text)
        Me.Close()
    End Sub

    Private Sub btnSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfoglia.Click
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.Title = ResourcesLang(1)
        ' A saved path that names an existing file gives its folder. Any other saved value is
        ' passed on as it stands.
        openFileDialog1.InitialDirectory = If(File.Exists(My.Settings.FileEsporta), Path.GetDirectoryName(My.Settings.FileEsporta), My.Settings.FileEsporta)
        openFileDialog1.Filter = "Subroutine Ladder Kernel (*.sub)|*.sub"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = False
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' This stores the full file path, whose folder is reused as the start folder and shown again
            ' on the next Load.
            My.Settings.FileEsporta = openFileDialog1.FileName
            My.Settings.Save()
            lblNomeFile.Text = My.Settings.FileEsporta
        End If
    End Sub

    Public Sub ImportaNetwork(ByVal SavaFileName As String)
        Dim objReader As StreamReader = Nothing
        Dim riga As String = String.Empty
        Dim riConta As Boolean = True
        Dim riLadderFlash As Boolean = False
        Dim riIndiceNetAttivo As Integer = -1
        ' In insert mode the counter starts one below the chosen index, because each network
        ' header increments it before that network's lines load. Choosing index 3 gives 2, then 3
        ' for the first imported network and 4 for the second. In append mode it stays -1.
        Dim riInizioNet As Integer = If(rbPrima.Checked, cmbNet.SelectedIndex - 1, -1)
        Dim riPosizioneUguale As Integer

        Try
            objReader = New StreamReader(SavaFileName, System.Text.Encoding.UTF8)
            SalvaUndo(12, True)

            Do While Not objReader.EndOfStream
                riga = objReader.ReadLine
                If riConta Then
                    ' The first line alone decides the format: "LogicPaint" selects the LogicPaint
                    ' loader and anything else selects the LadderFlash loader. The Integer result
                    ' becomes a Boolean, so 0 gives False.
                    riLadderFlash = If(riga = "LogicPaint", 0, 1)
                    riConta = False
                End If

                ' Without "=", IndexOf returns -1 and riTestoRiga is the whole line. Such lines
                ' can still count as headers, but they never reach a loader, which needs "=" after
                ' at least one character.
                riPosizioneUguale = riga.IndexOf("=")
                Dim riTestoRiga As String = riga.Substring(riPosizioneUguale + 1)

                If riLadderFlash Then
                    ' A header closes the previous network. Once a network has been written, its
                    ' corrections run before the header line itself is passed to the loader.
                    If riga.Length >= 6 AndAlso riga.Substring(0, 6) = "N_Name" AndAlso riIndiceNetAttivo >= 0 Then
                        CorreggiFunzioniLadderW(riIndiceNetAttivo)
                        CorreggiFunzioniLadderH(riIndiceNetAttivo)
                        CorreggiContattiNet(riIndiceNetAttivo)
                    End If
                    If rbPrima.Checked And riga.Length >= 6 AndAlso riga.Substring(0, 6) = "N_Name" Then
                        riInizioNet += 1
                    End If
                Else
                    ' LogicPaint files mark networks with a "[Network" prefix, and this branch
                    ' skips the CorreggiFunzioniLadderW pass that the LadderFlash branch applies.
                    If riga.Length >= 8 AndAlso riga.Substring(0, 8) = "[Network" AndAlso riIndiceNetAttivo >= 0 Then
                        CorreggiFunzioniLadderH(riIndiceNetAttivo)
                        CorreggiContattiNet(riIndiceNetAttivo)
                    End If
                    If rbPrima.Checked And riga.Length >= 8 AndAlso riga.Substring(0, 8) = "[Network" Then
                        riInizioNet += 1
                    End If
                End If

                If riPosizioneUguale > 0 Then
                    If riLadderFlash Then
                        If rbPrima.Checked = False Then
                            CaricaLadderFlash(riga, riPosizioneUguale, riTestoRiga, False, Network.Count - 1, True)
                        Else
                            CaricaLadderFlash(riga, riPosizioneUguale, riTestoRiga, False, riInizioNet, False)
                        End If
                        ' Records which network received the line, so the next header, or the end
                        ' of the file, corrects that network.
                        riIndiceNetAttivo = If(rbPrima.Checked = False, Network.Count - 1, riInizioNet)
                    Else
                        CaricaLadderLogicPaint(riga, riPosizioneUguale, riTestoRiga, False, riInizioNet)
                        riIndiceNetAttivo = If(rbPrima.Checked = False, Network.Count - 1, riInizioNet)
                    End If
                End If
            Loop
            objReader.Close()
            ' The selection tree is refreshed before the last network gets its corrections below.
            MDIMain.AggiornaAlberoSelezione(True)

            ' riIndiceNetAttivo, the last network written, gets the final corrections and the
            ' contact pass here; earlier networks got them at the next header.
            If riIndiceNetAttivo >= 0 Then
                If riLadderFlash Then CorreggiFunzioniLadderW(riIndiceNetAttivo)
                CorreggiFunzioniLadderH(riIndiceNetAttivo)
                For riY As Integer = 0 To Network(riIndiceNetAttivo).Dimensione_Y - 1
                    For riX As Integer = 0 To Network(riIndiceNetAttivo).Dimensione_X - 1
                        Select Case Network(riIndiceNetAttivo).Componenti(riY)(riX).Strumento
                            Case Strumenti.ContNA, Strumenti.ContNC, Strumenti.Bobina, Strumenti.Highlight
                                CorreggiContattiLadderFlash(riIndiceNetAttivo, riY, riX)
                        End Select
                    Next
                Next
            End If
            CambiaVisualizzazioneDisplay()
            ' An empty file also reaches this point: the loop never runs, no network is corrected,
            ' and the success message is still shown.
            SalvaUndo(12, False)
            MessageBox.Show(ResourcesLang(353), ResourcesLang(703), MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Closes the reader on failure as well, releasing the file; the display refresh and
            ' the second SalvaUndo call are not reached on this path.
            If objReader IsNot Nothing Then objReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Walks the grid row by row, Componenti(riY)(riX), and re-checks only contacts, coils and
    ''' highlights.
    ''' </summary>
    Private Sub CorreggiContattiNet(ByVal riIndice As Integer)
        For riY As Integer = 0 To Network(riIndice).Dimensione_Y - 1
            For riX As Integer = 0 To Network(riIndice).Dimensione_X - 1
                Select Case Network(riIndice).Componenti(riY)(riX).Strumento
                    Case Strumenti.ContNA, Strumenti.ContNC, Strumenti.Bobina, Strumenti.Highlight
                        CorreggiContattiLadderFlash(riIndice, riY, riX)
                End Select
            Next
        Next
    End Sub

    Private Sub CambioPosizione(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPrima.CheckedChanged
        ' The combo only affects insert mode, since riInizioNet reads SelectedIndex only when
        ' rbPrima is checked.
        cmbNet.Enabled = rbPrima.Checked
    End Sub

    Private Sub frmImportaNet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                Try
                    ' F11 opens the import topic of the help file, and any failure is shown as an
                    ' error instead of being raised.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ImportNetwork.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub frmImportaNet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = SceltaIconaForm()
        cmbNet.Items.Clear()
        ' Items are added in Network order, so the combo's SelectedIndex is also the network index
        ' that ImportaNetwork uses.
        For n As Integer = 0 To Network.Count - 1
            cmbNet.Items.Add(Network(n).Nome & " : " & Network(n).Titolo)
        Next
        cmbNet.SelectedIndex = 0
        lblNomeFile.Text = My.Settings.FileEsporta
        AggiornaTestiImportaNet()
    End Sub

    ''' <summary>
    ''' Sets the captions from the language table, so the form follows the current language each
    ''' time it loads.
    ''' </summary>
    Private Sub AggiornaTestiImportaNet()
        Text = ResourcesLang(703)
        lblTitolo1.Text = ResourcesLang(704)
        lblTitolo2.Text = ResourcesLang(705)
        rbFondo.Text = ResourcesLang(707)
        rbPrima.Text = ResourcesLang(706)
        btnSfoglia.Text = ResourcesLang(442)
        btnAnnulla.Text = ResourcesLang(10)
    End Sub

End Class
