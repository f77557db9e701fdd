Option Compare Text

' Cyrillic keyboard table: each key of the PC keyboard and the Cyrillic character it types.
Public Class frmTabellaCirillico
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents dgvTasti As New DataGridView

    Private Sub frmTabellaCirillico_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        Me.Size = New Size(260, 500)
        dgvTasti.Dock = DockStyle.Fill
        dgvTasti.ReadOnly = True
        dgvTasti.AllowUserToAddRows = False
        dgvTasti.RowHeadersVisible = False
        dgvTasti.Columns.Clear()
        dgvTasti.Columns.Add("Tasto", "PC")
        dgvTasti.Columns.Add("Cirillico", "Кириллица")
        Controls.Add(dgvTasti)
        ' Only the keys that Converti_Cirillico changes are listed.
        For k As Integer = 33 To 126
            Dim c As Integer = Converti_Cirillico(k)
            If c <> k Then dgvTasti.Rows.Add(Chr(k).ToString, System.Text.Encoding.GetEncoding(1251).GetString(New Byte() {CByte(c And &HFF)}))
        Next
    End Sub

End Class
