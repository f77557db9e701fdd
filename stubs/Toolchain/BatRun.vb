' BatRun: stand-in for cmd.exe running go.bat / go_font.bat / Go.bat / Go_HTML.bat on Linux: runs each line's tool (binutils or the VB stand-ins)
Imports System.IO
Imports System.Text

Module BatRun
    Public Dir As String = Environment.CurrentDirectory
    Private ErrorLevel As Integer
    Private Ultimo As New StringBuilder          ' output of the last tool
    Private Falliti As New StringBuilder         ' output of the tools that failed since the last "if errorlevel"
    Private Errori As New List(Of String)        ' failures reported at "if errorlevel 1 pause"

    Function Main(Args As String()) As Integer
        Dim Bat As String = Args(0).Replace("\"c, "/"c)
        Dir = Path.GetDirectoryName(Bat)
        For Each Riga As String In File.ReadAllLines(Bat, Encoding.Default)
            Riga = Riga.Trim
            If Riga = String.Empty OrElse Riga.StartsWith("rem ", StringComparison.OrdinalIgnoreCase) Then Continue For
            Console.WriteLine("> " & Riga)
            Dim Parti As List(Of String) = Riga.Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries).ToList
            Dim Cmd As String = Parti(0).ToLower
            Parti.RemoveAt(0)
            Select Case Cmd
                Case "exit" : Exit For
                ' Unlike cmd.exe, set assigns nothing and no %name% is expanded.
                Case "set"
                Case "cd" : Dir = Percorso(String.Join(" ", Parti))
                Case "del"
                    For Each F As String In Directory.GetFiles(Dir)
                        ' Matching uses VB's Like, where # and [ ] are wildcards too, against bare
                        ' file names in Dir, so a pattern with a path matches nothing, unlike
                        ' cmd.exe's del.
                        If Path.GetFileName(F).ToLower Like Parti(0).ToLower Then File.Delete(F)
                    Next
                Case "copy"
                    ' Only two arguments are read; a wildcard or + list counts as not found,
                    ' unlike cmd.exe's copy.
                    If File.Exists(Percorso(Parti(0))) Then
                        File.Copy(Percorso(Parti(0)), Percorso(Parti(1)), True) : ErrorLevel = 0
                    Else
                        Ultimo.Clear.AppendLine("copy: " & Parti(0) & " not found") : ErrorLevel = 1 : Falliti.Append(Ultimo.ToString)
                    End If
                ' Each if line is taken as if errorlevel N and its command is never run; cmd.exe
                ' also has if exist, if not and string tests.
                Case "if"
                    ' "if errorlevel 1 pause": the console would stop on the failure; here it goes to the error report
                    If ErrorLevel >= CInt(Parti(1)) Then Errori.AddRange(Falliti.ToString.Split({vbCr(0), vbLf(0)}, StringSplitOptions.RemoveEmptyEntries).Where(Function(R) Not R.EndsWith("Assembler messages:")))
                    Falliti.Clear()
                Case Else
                    Ultimo.Clear()
                    ErrorLevel = Strumento(Cmd.Replace("\"c, "/"c).Split("/"c).Last, Parti.Select(Function(A) A.Replace("\"c, "/"c)).ToArray)
                    Console.Write(Ultimo.ToString)
                    If ErrorLevel <> 0 Then Falliti.Append(Ultimo.ToString)
            End Select
        Next
        If Errori.Count > 0 Then ScriviErrori(File.ReadAllText(Bat).ToLower)
        ' The exit code says only whether an if errorlevel line caught a failure, not the last
        ' ErrorLevel as cmd.exe leaves it.
        Return If(Errori.Count > 0, 1, 0)
    End Function

    ' Runs one tool of the batch; returns its exit code
    Private Function Strumento(Nome As String, A As String()) As Integer
        Try
            Select Case Nome.ToLower.Replace(".exe", "")
                Case "h8300-as" : Return Esegui("h8300-hms-as", A)
                Case "h8300-ld" : Return Esegui("h8300-hms-ld", A)
                Case "as" : Return Esegui("arm-none-eabi-as", A)
                Case "ld" : Return Esegui("arm-none-eabi-ld", A)
                Case "elf2mot" : Return Esegui("arm-none-eabi-objcopy", {"-O", "srec", "--srec-forceS3", A(0), Path.ChangeExtension(A(0), ".s20")})
                Case "s20check" : Return S20.Check(Percorso(A(0)))
                Case "file_mrg", "file_mrg_std" : Return S20.Merge(Percorso(A(0)), Percorso(A(1)), Percorso(A(2)))
                Case "s20parse" : Return S20.Parse(Percorso(A(0)), Percorso(A(1)), CInt(A(2)))
                Case "plc_comp", "plc_comp_d", "plc_comp_ks556" : Return PlcComp.Compila(A, "Plc_comp.err", "Ladder Interpretato")
                Case "plc_h8s" : Return PlcComp.Compila(A, "Plc_h8s.err", "Ladder Standard")
                Case "makefsdata" : Return FsData.MakeFsData()
                Case "cc1" : Return FsData.Cc1(A)
            End Select
            Ultimo.AppendLine(Nome & ": tool not available on this machine")
        Catch ex As Exception
            Ultimo.AppendLine(Nome & ": " & ex.Message)
        End Try
        Return 1
    End Function

    Private Function Esegui(Exe As String, A As String()) As Integer
        Dim Info As New ProcessStartInfo(Exe, String.Join(" ", A.Select(AddressOf Argomento).Select(Function(X) If(X.Contains(" "), """" & X & """", X))))
        Info.WorkingDirectory = Dir
        Info.UseShellExecute = False
        Info.RedirectStandardOutput = True
        Info.RedirectStandardError = True
        Using P As Process = Process.Start(Info)
            Dim Err = P.StandardError.ReadToEndAsync()
            Ultimo.Append(P.StandardOutput.ReadToEnd)
            P.WaitForExit()
            Ultimo.Append(Err.Result)
            Return P.ExitCode
        End Using
    End Function

    ' Batch path -> path of the existing folders and file whatever their case (Windows names ignore case)
    Public Function Percorso(Nome As String) As String
        Dim P As String = Nome.Replace("\"c, "/"c)
        If Not P.StartsWith("/") Then P = Path.Combine(Dir, P)
        Dim Ris As String = "/"
        For Each Parte As String In P.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim Trovato As String = If(Directory.Exists(Ris) AndAlso Not File.Exists(Path.Combine(Ris, Parte)) AndAlso Not Directory.Exists(Path.Combine(Ris, Parte)),
                Directory.GetFileSystemEntries(Ris).FirstOrDefault(Function(F) String.Equals(Path.GetFileName(F), Parte, StringComparison.OrdinalIgnoreCase)), Nothing)
            Ris = If(Trovato, Path.Combine(Ris, Parte))
        Next
        Return Ris
    End Function

    ' Tool argument: a path (also after "-Map=") goes through Percorso, an option stays
    Private Function Argomento(A As String) As String
        If Not A.Contains("/") Then Return A
        If Not A.StartsWith("-") Then Return Percorso(A)
        Return If(A.Contains("="), A.Substring(0, A.IndexOf("=") + 1) & Percorso(A.Substring(A.IndexOf("=") + 1)), A)
    End Function

    Public Sub Scrivi(Testo As String)
        Ultimo.AppendLine(Testo)
    End Sub

    ' Failures go first in the compiler's report (Plc_comp.err / Plc_h8s.err), which frmCompila reads
    Private Sub ScriviErrori(Testo As String)
        If Not Testo.Contains("plc_") Then Return
        Dim Report As String = Percorso(If(Testo.Contains("plc_h8s"), "Plc_h8s.err", "Plc_comp.err"))
        Dim Vecchio As String() = If(File.Exists(Report), File.ReadAllLines(Report).Where(Function(R) R.Trim.ToUpper <> "ERRORS: NONE" AndAlso Not Errori.Contains(R)).ToArray, {})
        File.WriteAllLines(Report, Errori.Concat(Vecchio))
    End Sub
End Module
