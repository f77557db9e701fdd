Option Compare Text

' Image-editor setting: the program that "Open image editor" starts (My.Settings.EditorImmagini).
Public Class frmImpostaEditor
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' These controls are built in code rather than by a designer, so they only appear once the
    ''' Load handler adds them to Controls.
    ''' </summary>
    Private WithEvents txtEditor As New TextBox With {.Location = New Point(76, 16), .Width = 300}
    Private WithEvents btnSfoglia As New Button With {.Location = New Point(382, 14), .Width = 90}
    Private WithEvents btnOK As New Button With {.Location = New Point(300, 52), .Width = 80}
    Private WithEvents btnAnnulla As New Button With {.Location = New Point(392, 52), .Width = 80}

    Private Sub frmImpostaEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Icon = SceltaIconaForm()
        Text = ResourcesLang(96)
        ClientSize = New Size(486, 90)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ' The picture box is created inline and kept in no field, so nothing else on the form can
        ' reach it.
        Controls.AddRange({New PictureBox With {.Image = My.Resources.ImageEditor, .Location = New Point(12, 12), .Size = New Size(56, 56), .SizeMode = PictureBoxSizeMode.Zoom},
                           txtEditor, btnSfoglia, btnOK, btnAnnulla})
        btnSfoglia.Text = ResourcesLang(442)
        btnOK.Text = "OK"
        btnAnnulla.Text = ResourcesLang(10)
        ' Enter runs the OK check and Esc clicks btnAnnulla.
        AcceptButton = btnOK
        CancelButton = btnAnnulla
        txtEditor.Text = My.Settings.EditorImmagini
    End Sub

    Private Sub btnSfoglia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSfoglia.Click
        ' The dialog starts from the current path, and its first filter shows only .exe files.
        Using Dlg As New OpenFileDialog With {.Title = ResourcesLang(96), .Filter = "*.exe|*.exe|*.*|*.*", .FileName = txtEditor.Text}
            ' A cancelled dialog leaves the text box unchanged.
            If Dlg.ShowDialog() = DialogResult.OK Then txtEditor.Text = Dlg.FileName
        End Using
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' The path must name an existing file; otherwise the form stays open and the stored
        ' setting is not touched.
        If Not IO.File.Exists(txtEditor.Text) Then
            MessageBox.Show(ResourcesLang(483) & " : " & txtEditor.Text, ResourcesLang(96), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        My.Settings.EditorImmagini = txtEditor.Text
        ' Save writes the setting to disk so it is kept for the next run.
        My.Settings.Save()
        Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

End Class
