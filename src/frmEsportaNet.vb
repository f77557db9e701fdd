' Lets the user pick a start and an end network from two combo boxes filled from the global
' Network collection, then writes every network in that range to a .sub file. OK checks the range
' order and calls EsportaNetwork, which asks for the file, writes a "LogicPaint" header, hands
' each matching network to SalvaNetwork while the shared FileWriter is open, and ends with "END".
' The last chosen path is kept in My.Settings for the next export.
Imports System.IO

Public Class frmEsportaNet

    'Pulsante Annulla : chiude la finestra di dialogo senza fare nulla
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    'Pulsante OK : esporta le Network selezionate
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' If the end comes before the start, a warning is shown and the dialog stays open so the
        ' range can be corrected.
        If cmbNetEnd.SelectedIndex < cmbNetIni.SelectedIndex Then
            MessageBox.Show(ResourcesLang(702), ResourcesLang(698), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            EsportaNetwork(cmbNetIni.SelectedIndex, cmbNetEnd.SelectedIndex)
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Esporta una Serie di Network in un file Subroutine
    ''' </summary>
    ''' <param name="NetIni">Index della Network Iniziale</param>
    ''' <param name="NetEnd">Index della Network Finale</param>
    Public Sub EsportaNetwork(ByVal NetIni As Integer, ByVal NetEnd As Integer)
        Dim LocalStream As Stream = Nothing

        Try
            Dim SaveFileDialog3 As New SaveFileDialog
            ' FileWriter is a member outside this method: it is reset here, opened on the chosen
            ' stream below, and closed and cleared after the END line.
            FileWriter = Nothing

            Dim ChoiceFile As Integer = 0
            SaveFileDialog3.Title = ResourcesLang(3)
            SaveFileDialog3.InitialDirectory = If(String.IsNullOrEmpty(My.Settings.FileEsporta), My.Settings.FileEsporta, Path.GetDirectoryName(My.Settings.FileEsporta))
            SaveFileDialog3.Filter = "Subroutine Ladder Kernel (*.sub)|*.sub"
            SaveFileDialog3.FilterIndex = 1
            SaveFileDialog3.RestoreDirectory = False
            SaveFileDialog3.OverwritePrompt = True

            ' ShowDialog returns a DialogResult, and 1 is DialogResult.OK, so any other choice
            ' skips the export.
            ChoiceFile = SaveFileDialog3.ShowDialog()

            If ChoiceFile = 1 Then
                My.Settings.FileEsporta = SaveFileDialog3.FileName
                My.Settings.Save()

                LocalStream = SaveFileDialog3.OpenFile()
                If LocalStream Is Nothing Then
                    Exit Sub
                End If
                FileWriter = New StreamWriter(LocalStream)
                FileWriter.WriteLine("LogicPaint")
                ' The loop walks positions, not list indices. For NetIni 2 and NetEnd 4, i runs
                ' from 0 to 2 and looks for Posizione 2, 3 and 4 in that order. Only the first
                ' match for each position is written, and a position with no match writes nothing.
                For i = 0 To NetEnd - NetIni
                    For Each Net As StrutturaNetwork In Network
                        If Net.Posizione = i + NetIni Then
                            SalvaNetwork(Net)
                            Exit For
                        End If
                    Next
                Next

                FileWriter.WriteLine("END")
                FileWriter.Close()
                FileWriter = Nothing

                MessageBox.Show(ResourcesLang(353), ResourcesLang(698), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As Exception
            ' Any exception is reported here. The Finally block still releases the stream returned
            ' by OpenFile.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If (LocalStream IsNot Nothing) Then
                LocalStream.Close()
            End If
        End Try
    End Sub
    Private Sub frmEsportaNet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F11 opens the help topic for this dialog.
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "ExportNetwork.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub frmEsportaNet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()

        cmbNetIni.Items.Clear()
        cmbNetEnd.Items.Clear()
        ' Both lists are filled in Network order, and the selected indices are later matched
        ' against Posizione.
        For i = 0 To Network.Count - 1
            cmbNetIni.Items.Add(Network(i).Nome & " : " & Network(i).Titolo)
            cmbNetEnd.Items.Add(Network(i).Nome & " : " & Network(i).Titolo)
        Next
        cmbNetIni.SelectedIndex = 0
        cmbNetEnd.SelectedIndex = 0

        AggiornaTestiEsportaNet()
    End Sub

    ''' <summary>
    ''' Sets the dialog texts in the current language.
    ''' </summary>
    Private Sub AggiornaTestiEsportaNet()
        Me.Text = ResourcesLang(698)
        lblTitolo.Text = ResourcesLang(699)

        lblNetIni.Text = ResourcesLang(700)
        lblNetEnd.Text = ResourcesLang(701)
        btnAnnulla.Text = ResourcesLang(10)
    End Sub

End Class
