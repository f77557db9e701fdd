Option Compare Text

Imports System.IO

' Import (ShowDialog) and export (EsportaTesti) of the project's texts: a "[language]" line, then
' one "key=text" line per text (keys of LeggiTestiProgetto), in the system code page.
Public Class frmImportExportTesti

    Private Sub frmImportExportTesti_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Text = ResourcesLang(5)
        lblLingua.Text = ResourcesLang(17) & " :"
        btnAnnulla.Text = ResourcesLang(10)
        cmbLingua.Items.Clear()
        For Each Lingua As String In Lingue
            cmbLingua.Items.Add(Lingua)
        Next
        cmbLingua.SelectedIndex = SelLang
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim Dlg As New OpenFileDialog
        Dlg.Title = ResourcesLang(5)
        Dlg.Filter = ResourcesLang(604) & " (*.txt)|*.txt"
        If Dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            SalvaUndo(12, True)
            ImportaTesti(Dlg.FileName, cmbLingua.SelectedIndex)
            SalvaUndo(12, False)
            AggiornaDisplay()
            MessageBox.Show(ResourcesLang(353), ResourcesLang(5), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Texts go to the language named by the last "[...]" line, or to Lingua when the name is not a
    ' language of the project.
    Public Sub ImportaTesti(ByVal NomeFile As String, ByVal Lingua As Integer)
        Dim L As Integer = Lingua
        For Each Riga As String In File.ReadAllLines(NomeFile, System.Text.Encoding.Default)
            If Riga.StartsWith("[") AndAlso Riga.EndsWith("]") Then
                L = Lingue.IndexOf(Riga.Substring(1, Riga.Length - 2))
                If L < 0 Then L = Lingua
            ElseIf Riga.IndexOf("=") > 0 Then
                ScriviTestoProgetto(Riga.Substring(0, Riga.IndexOf("=")), L, Riga.Substring(Riga.IndexOf("=") + 1))
            End If
        Next
    End Sub

    ' Writes the texts of language Lingua (of every language with FlgTutteLingue) to a file the
    ' user names; FlgMessaggio shows the outcome.
    Public Sub EsportaTesti(ByVal FlgTutteLingue As Boolean, ByVal FlgMessaggio As Boolean, ByVal Lingua As Integer)
        Dim Dlg As New SaveFileDialog
        Dlg.Title = ResourcesLang(6)
        Dlg.Filter = ResourcesLang(604) & " (*.txt)|*.txt"
        Dlg.OverwritePrompt = True
        If Dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            Using Sw As New StreamWriter(Dlg.FileName, False, System.Text.Encoding.Default)
                For L As Integer = 0 To Lingue.Count - 1
                    If FlgTutteLingue OrElse L = Lingua Then
                        Sw.WriteLine("[" & Lingue(L) & "]")
                        For Each Testo As KeyValuePair(Of String, String) In LeggiTestiProgetto(L)
                            Sw.WriteLine(Testo.Key & "=" & Testo.Value)
                        Next
                    End If
                Next
            End Using
            If FlgMessaggio Then MessageBox.Show(ResourcesLang(353), ResourcesLang(6), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
