Option Compare Text

Public Class frmInfo
    Private Sub frmInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F11 opens the "Info.htm" topic of the help file, and any exception from the help
            ' call is shown in an error box instead of propagating.
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "Info.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub frmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        Dim Title As String
        ' An empty Title attribute falls back to the assembly name with its extension stripped.
        If My.Application.Info.Title <> "" Then
            Title = My.Application.Info.Title
        Else
            Title = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format(ResourcesLang(107) & " {0}", Title)
        ' Only the two listed variants set branding, so any other value keeps the designer's
        ' default texts and picture visibility.
        Select Case VERSIONE_PROGRAMMA
            Case TipoVersioneProgramma._Standard
                picSfondoKernel.Visible = True
                picSfondoMelraTia.Visible = False
                LinkLabelWebSite.Text = "www.studio-alfa.example"
                LabelCompanyName.Text = "Studio Alfa s.r.l."
                ' The String.Empty segment produces a blank line between the company name and the
                ' address.
                TextBoxDescription.Text = "Studio Alfa s.r.l." & vbCrLf & String.Empty & vbCrLf & "Via Esempio n^ 1" & vbCrLf & "00100 Roma - ITALY" & vbCrLf & "Tel : 000/0000000" & vbCrLf & "Fax : 000/0000001"
            Case TipoVersioneProgramma._MelraTia
                picSfondoKernel.Visible = False
                picSfondoMelraTia.Visible = True
                LinkLabelWebSite.Text = "www.beta-sicurezza.example"
                LabelCompanyName.Text = "Beta Sicurezza s.p.a."
                TextBoxDescription.Text = "Beta Sicurezza s.p.a." & vbCrLf & String.Empty & vbCrLf & "Via Campione n^ 2" & vbCrLf & "20100 Milano - ITALY" & vbCrLf & "Tel : +39 000 000 00 00" & vbCrLf & "Fax : +39 000 00 00 01"
        End Select
        LabelProductName.Text = My.Application.Info.ProductName
        ' Version.ToString gives all four parts, e.g. 1.2.0.0.
        LabelVersion.Text = String.Format(ResourcesLang(108) & " {0}", My.Application.Info.Version.ToString)
        LabelData.Text = "Data " & My.Application.Info.Copyright
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        Close()
    End Sub

    Private Sub LinkLabelWebSite_LinkClicked(ByVal sender As Object, ByVal e As EventArgs) Handles LinkLabelWebSite.LinkClicked
        ' The variant cases mirror the Load branches so the opened site matches the label, and any
        ' other variant opens nothing.
        Select Case VERSIONE_PROGRAMMA
            Case TipoVersioneProgramma._Standard
                System.Diagnostics.Process.Start("https://www.studio-alfa.example")
            Case TipoVersioneProgramma._MelraTia
                System.Diagnostics.Process.Start("https://www.beta-sicurezza.example")
        End Select
    End Sub
End Class
