Option Compare Text

' Colour table: every colour of the terminal palette with the code the terminal uses for it.
Public Class frmTabellaColori
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents dgvColori As New DataGridView

    Private Sub frmTabellaColori_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        Me.Text = ResourcesLang(563)
        Me.Size = New Size(300, 500)
        dgvColori.Dock = DockStyle.Fill
        dgvColori.ReadOnly = True
        dgvColori.AllowUserToAddRows = False
        dgvColori.RowHeadersVisible = False
        dgvColori.Columns.Clear()
        dgvColori.Columns.Add("Colore", ResourcesLang(563))
        dgvColori.Columns.Add("RGB", "R, G, B")
        dgvColori.Columns.Add("Codice", "0x")
        Controls.Add(dgvColori)
        ' 6x6x6 palette (steps of 51) as in frmSceltaColore, code in 8 or 16 bit by terminal.
        For i As Integer = 0 To 215
            Dim C As Color = Color.FromArgb(255, (i \ 36) * 51, ((i \ 6) Mod 6) * 51, (i Mod 6) * 51)
            Dim r As Integer = dgvColori.Rows.Add(String.Empty, C.R & ", " & C.G & ", " & C.B, If(NumColors = 65536, ConvertiColore16Bit(C, False), ConvertiColore8Bit(C, False)))
            dgvColori.Rows(r).Cells(0).Style.BackColor = C
            dgvColori.Rows(r).Cells(0).Style.SelectionBackColor = C
        Next
    End Sub

End Class
