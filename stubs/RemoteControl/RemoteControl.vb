' Stand-in for RemoteControl.exe, the host program that LogicPaint's Remote control item (src/MDIMain.MenuProgrammazione.vb) runs with the
' project file and waits for: it opens that project, shows which project and terminal it controls, and ends when closed.

Module RemoteControl
    Sub Main(Args As String())
        ' The caller quotes the file name; joining the pieces also takes a path with spaces passed unquoted.
        Dim Nome As String = String.Join(" ", Args)
        If Not File.Exists(Nome) Then
            MessageBox.Show("Project file not found: " & Nome, "RemoteControl")
            Environment.Exit(1)
        End If
        ' Key=value lines of the project file, as SalvaProgetto writes them; the first of each key counts.
        Dim Voci As New Dictionary(Of String, String)
        For Each Riga As String In File.ReadAllLines(Nome)
            Dim i As Integer = Riga.IndexOf("="c)
            If i > 0 AndAlso Not Voci.ContainsKey(Riga.Substring(0, i)) Then Voci(Riga.Substring(0, i)) = Riga.Substring(i + 1)
        Next
        Dim V = Function(k As String) If(Voci.ContainsKey(k), Voci(k), "?")
        Dim Testo As String = "Project: " & Nome & vbCrLf & "Description: " & V("Term_Descrizione") & vbCrLf &
            "Terminal: " & V("Term_Nome") & vbCrLf &
            "Address: " & V("Term_Ip_Addr_0") & "." & V("Term_Ip_Addr_1") & "." & V("Term_Ip_Addr_2") & "." & V("Term_Ip_Addr_3") & ":" & V("Term_Ip_Port") & vbCrLf &
            "Remote control: " & V("Term_RemoteControl")
        Dim F As New Form With {.Text = "RemoteControl - " & Path.GetFileName(Nome) & " - " & V("Term_Nome"), .Width = 520, .Height = 200}
        Dim Chiudi As New Button With {.Text = "Close", .Dock = DockStyle.Bottom}
        AddHandler Chiudi.Click, Sub() F.Close()
        F.Controls.Add(New Label With {.Text = Testo, .Dock = DockStyle.Fill, .Padding = New Padding(8)})
        F.Controls.Add(Chiudi)
        F.CancelButton = Chiudi
        Application.Run(F)
    End Sub
End Module
