Option Compare Text
' Shell and ChDrive as the compile/HTML jobs call them: on Windows the VB runtime's; on Linux a .bat runs through BatRun.exe (stubs/Toolchain) and there are no drives

Module Funzioni_Compila

    Public Function Shell(PathName As String, Optional Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional Wait As Boolean = False, Optional Timeout As Integer = -1) As Integer
        If Environment.OSVersion.Platform <> PlatformID.Unix OrElse Not PathName.Trim.EndsWith(".bat") Then
            Return Interaction.Shell(PathName, Style, Wait, Timeout)
        End If
        Dim Info As New ProcessStartInfo(IO.Path.Combine(Application.StartupPath, "BatRun.exe"), """" & PathName.Trim & """")
        Info.UseShellExecute = False
        Using P As Process = Process.Start(Info)
            If Wait Then P.WaitForExit(If(Timeout < 0, Integer.MaxValue, Timeout))
            Return If(Wait, 0, P.Id)
        End Using
    End Function

    Public Sub ChDrive(Drive As String)
        If Environment.OSVersion.Platform <> PlatformID.Unix Then FileSystem.ChDrive(Drive)
    End Sub

End Module
