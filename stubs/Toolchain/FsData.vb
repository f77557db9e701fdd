' Stand-ins for the HTML tools: makefsdata (Html\fs -> fsdata.c, lwIP file table) and stm32\cc1 (that C -> ARM assembler)
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module FsData
    ''' <summary>
    ''' Strumento passes no arguments, so the folder is always fs and the output fsdata.c under Dir,
    ''' where lwIP's makefsdata reads the folder and options from its command line.
    ''' </summary>
    Function MakeFsData() As Integer
        Dim Fs As String = BatRun.Percorso("fs")
        If Not Directory.Exists(Fs) Then BatRun.Scrivi("makefsdata: folder fs not found") : Return 1
        Dim C As New StringBuilder
        C.AppendLine("#include ""fs.h""").AppendLine("#include ""lwip/def.h""").AppendLine("#include ""fsdata.h""").AppendLine()
        C.AppendLine("#define file_NULL (struct fsdata_file *) NULL").AppendLine()
        Dim Prec As String = "file_NULL", N As Integer = 0
        For Each F As String In Directory.GetFiles(Fs, "*", SearchOption.AllDirectories).OrderBy(Function(X) X, StringComparer.Ordinal)
            Dim Nome As String = F.Substring(Fs.Length).Replace("\"c, "/"c)
            Dim Id As String = Regex.Replace(Nome, "[^A-Za-z0-9]", "_")
            Dim Tipo As String = Mime(Path.GetExtension(F).ToLower)
            Dim Testa As Byte() = Encoding.ASCII.GetBytes(If(Path.GetFileName(F).StartsWith("404"), "HTTP/1.0 404 File not found", "HTTP/1.0 200 OK") & vbCrLf & "Server: lwIP" & vbCrLf & "Content-type: " & Tipo & vbCrLf & vbCrLf)
            Dim NomeB As Byte() = Encoding.ASCII.GetBytes(Nome & ChrW(0))
            C.AppendLine("static const unsigned char data" & Id & "[] = {")
            C.AppendLine("/* " & Nome & " (" & NomeB.Length & " chars) */")
            Bytes(C, NomeB)
            C.AppendLine("/* HTTP header */")
            Bytes(C, Testa)
            C.AppendLine("/* raw file data (" & New FileInfo(F).Length & " bytes) */")
            Bytes(C, File.ReadAllBytes(F))
            C.AppendLine("};").AppendLine()
            C.AppendLine("const struct fsdata_file file" & Id & "[] = { {")
            C.AppendLine(Prec & ",").AppendLine("data" & Id & ",").AppendLine("data" & Id & " + " & NomeB.Length & ",")
            C.AppendLine("sizeof(data" & Id & ") - " & NomeB.Length & ",").AppendLine("1,").AppendLine("}};").AppendLine()
            Prec = "file" & Id : N += 1
        Next
        C.AppendLine("#define FS_ROOT " & Prec).AppendLine("#define FS_NUMFILES " & N)
        File.WriteAllText(BatRun.Percorso("fsdata.c"), C.ToString, Encoding.Default)
        BatRun.Scrivi("makefsdata: " & N & " files")
        Return 0
    End Function

    Private Sub Bytes(C As StringBuilder, B As Byte())
        For I As Integer = 0 To B.Length - 1 Step 16
            C.AppendLine(String.Join(",", B.Skip(I).Take(16).Select(Function(X) "0x" & X.ToString("x2"))) & ",")
        Next
    End Sub

    Private Function Mime(Est As String) As String
        Select Case Est
            Case ".html", ".htm", ".shtml" : Return "text/html"
            Case ".css" : Return "text/css"
            Case ".js" : Return "application/x-javascript"
            Case ".png" : Return "image/png"
            Case ".jpg", ".jpeg" : Return "image/jpeg"
            Case ".gif" : Return "image/gif"
            Case ".ico" : Return "image/x-icon"
            Case Else : Return "text/plain"
        End Select
    End Function

    ' cc1 ... -o out.asm in.c : the byte arrays and fsdata_file tables of makefsdata's C -> ARM GNU assembler
    Function Cc1(A As String()) As Integer
        ' Unlike GCC's cc1, only the last argument is compiled and every option but -o is ignored.
        Dim Sorgente As String = BatRun.Percorso(A.Last)
        Dim Uscita As String = BatRun.Percorso(A(Array.IndexOf(A, "-o") + 1))
        Dim Testo As String = File.ReadAllText(Sorgente, Encoding.Default).Replace(vbCr, "")
        Testo = Regex.Replace(Testo, "/\*.*?\*/", Function(M) New String(" "c, M.Value.Count(Function(Ch) Ch <> vbLf(0))).Insert(0, New String(vbLf(0), M.Value.Count(Function(Ch) Ch = vbLf(0)))), RegexOptions.Singleline)
        Dim Macro As New Dictionary(Of String, String)
        Dim Dim_ As New Dictionary(Of String, Integer)
        Dim S As New StringBuilder
        S.AppendLine(vbTab & ".syntax unified").AppendLine(vbTab & ".thumb").AppendLine(vbTab & ".section .rodata")
        ' Only these six constructs are accepted; anything else stops at its line with one syntax
        ' error, where cc1 compiles any C.
        Dim Regole As New List(Of Regex) From {
            New Regex("^[ \t]*#define[ \t]+(\w+)[ \t]+(.*)$", RegexOptions.Multiline),
            New Regex("^[ \t]*#.*$", RegexOptions.Multiline),
            New Regex("typedef[^;]*;"),
            New Regex("struct\s+\w+\s*\{[^}]*\}\s*;"),
            New Regex("(static\s+)?const\s+unsigned\s+char\s+(\w+)\s*\[\s*\]\s*=\s*\{([^}]*)\}\s*;"),
            New Regex("const\s+struct\s+fsdata_file\s+(\w+)\s*\[\s*\]\s*=\s*\{\s*\{([^}]*)\}\s*\}\s*;")}
        Dim Pos As Integer = 0
        While Pos < Testo.Length
            If Char.IsWhiteSpace(Testo(Pos)) Then Pos += 1 : Continue While
            Dim M As Match = Nothing, R As Integer
            For R = 0 To Regole.Count - 1
                M = Regole(R).Match(Testo, Pos)
                If M.Success AndAlso M.Index = Pos Then Exit For
            Next
            If R = Regole.Count Then
                BatRun.Scrivi(Path.GetFileName(Sorgente) & ":" & (Testo.Substring(0, Pos).Count(Function(Ch) Ch = vbLf(0)) + 1) & ": error: syntax error")
                Return 1
            End If
            ' Rule 1 matches #include and every other directive, which is skipped, so no header is
            ' read as cc1 would read it.
            Select Case R
                Case 0 : Macro(M.Groups(1).Value) = M.Groups(2).Value.Trim
                Case 4
                    Dim B As String() = M.Groups(3).Value.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(X) X.Trim).Where(Function(X) X <> "").ToArray
                    Dim_(M.Groups(2).Value) = B.Length
                    If M.Groups(1).Value = "" Then S.AppendLine(vbTab & ".global " & M.Groups(2).Value)
                    S.AppendLine(vbTab & ".align 2").AppendLine(M.Groups(2).Value & ":")
                    For I As Integer = 0 To B.Length - 1 Step 16
                        S.AppendLine(vbTab & ".byte " & String.Join(",", B.Skip(I).Take(16)))
                    Next
                Case 5
                    Dim Campi As String() = M.Groups(2).Value.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(X) X.Trim).Where(Function(X) X <> "").ToArray
                    S.AppendLine(vbTab & ".global " & M.Groups(1).Value).AppendLine(vbTab & ".align 2").AppendLine(M.Groups(1).Value & ":")
                    For I As Integer = 0 To 3
                        Dim E As String = Espandi(Campi(I), Macro)
                        Dim Sz As Match = Regex.Match(E, "^sizeof\s*\(\s*(\w+)\s*\)\s*-\s*(\d+)$")
                        S.AppendLine(vbTab & ".word " & If(Sz.Success, (Dim_(Sz.Groups(1).Value) - CInt(Sz.Groups(2).Value)).ToString, E))
                    Next
                    S.AppendLine(vbTab & ".byte " & Campi(4)).AppendLine(vbTab & ".space 3")
            End Select
            Pos = M.Index + M.Length
        End While
        For Each K As String In {"FS_ROOT", "FS_NUMFILES"}
            ' FS_ROOT and FS_NUMFILES become global absolute symbols, which a C compiler never
            ' makes of macros.
            If Macro.ContainsKey(K) Then S.AppendLine(vbTab & ".global " & K).AppendLine(vbTab & ".set " & K & ", " & Espandi(Macro(K), Macro))
        Next
        File.WriteAllText(Uscita, S.ToString)
        Return 0
    End Function

    ' Macros and the NULL cast as the assembler needs them
    Private Function Espandi(E As String, Macro As Dictionary(Of String, String)) As String
        If Macro.ContainsKey(E) Then E = Macro(E)
        E = Regex.Replace(E, "\(\s*struct\s+fsdata_file\s*\*\s*\)", "").Trim
        Return If(E = "NULL", "0", E)
    End Function
End Module
