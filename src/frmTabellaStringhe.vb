Option Compare Text

' Table of the project's texts: one row per text (keys of LeggiTestiProgetto), one column per
' language; OK writes the edited cells back as one undo step.
Public Class frmTabellaStringhe

    Private Sub frmTabellaStringhe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Text = ResourcesLang(135)
        btnAnnulla.Text = ResourcesLang(10)
        dgvStringhe.Rows.Clear()
        dgvStringhe.Columns.Clear()
        dgvStringhe.Columns.Add("Chiave", String.Empty)
        dgvStringhe.Columns(0).ReadOnly = True
        ' Righe maps each key to its grid row, so a key that appears in several languages fills
        ' one shared row. A key missing from a language leaves that cell as Nothing.
        Dim Righe As New Dictionary(Of String, Integer)
        For L As Integer = 0 To Lingue.Count - 1
            dgvStringhe.Columns.Add("Lingua" & L, Lingue(L))
            For Each Testo As KeyValuePair(Of String, String) In LeggiTestiProgetto(L)
                If Not Righe.ContainsKey(Testo.Key) Then Righe.Add(Testo.Key, dgvStringhe.Rows.Add(Testo.Key))
                ' Column L + 1 belongs to language L because column 0 holds the key.
                dgvStringhe.Rows(Righe(Testo.Key)).Cells(L + 1).Value = Testo.Value
            Next
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Commits a cell that is still being edited; without this its last change would not be
        ' read.
        dgvStringhe.EndEdit()
        SalvaUndo(12, True)
        For Each Riga As DataGridViewRow In dgvStringhe.Rows
            For L As Integer = 0 To Lingue.Count - 1
                ' Cells that are Nothing are skipped, so a text that a language never had is not
                ' written for it.
                If Riga.Cells(L + 1).Value IsNot Nothing Then ScriviTestoProgetto(Riga.Cells(0).Value.ToString, L, Riga.Cells(L + 1).Value.ToString)
            Next
        Next
        SalvaUndo(12, False)
        Close()
    End Sub

End Class
