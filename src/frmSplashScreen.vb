' Splash screen shown by the application framework while MDIMain loads (Main_Load closes it).
Option Compare Text

Public NotInheritable Class frmSplashScreen

    Private Sub frmSplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitolo.Text = If(My.Application.Info.Title <> "", My.Application.Info.Title, IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
        lblVersione.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
