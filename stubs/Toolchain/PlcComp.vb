' Stand-in for the vendor PLC compilers plc_comp / plc_comp_d / plc_comp_ks556 / plc_h8s: instruction list plc.plc -> plc.asm (byte code) + error report
Imports System.IO
Imports System.Text.RegularExpressions

Module PlcComp
    ' Bit instructions (the functions take their codes from Resources\Funzioni_Ladder.cfg)
    Private ReadOnly Base As String() = {"LD", "LDNOT", "LD_NOT", "AND", "ANDNOT", "AND_NOT", "OR", "ORNOT", "OR_NOT", "OUT", "OUTNOT", "OUT_NOT",
        "@LD", "%LD", "RISE", "FALL", "ANDLD", "AND_LD", "ORLD", "OR_LD", "BLD", "BLDN", "BLD_NOT", "BAND", "BANDN", "BAND_NOT",
        "BOR", "BORN", "BOR_NOT", "BOUT", "BOUTN", "BOUT_NOT", "TIM", "CNT", "JMPNOT", "JMP_NOT"}
    Private ReadOnly Tipi As String() = {"CONST", "INP", "OUT", "FLAG", "DATA", "TIM", "CNT", "SYS", "LED", "KEY"}

    ' A = plc.plc [address] [0] [LITTLE] [noend]
    Function Compila(A As String(), Report As String, Sezione As String) As Integer
        Dim Sorgente As String = BatRun.Percorso(A(0))
        Dim Origine As Long = If(A.Length > 1, Convert.ToInt64(A(1).Replace("0x", ""), 16), 0)
        Dim Little As Boolean = A.Any(Function(X) X.ToUpper = "LITTLE")
        Dim Codici As Dictionary(Of String, Integer) = LeggiCodici(Sezione)
        Dim Errori As New List(Of String)
        Dim Righe As New List(Of Tuple(Of Integer, String, List(Of Byte), List(Of KeyValuePair(Of Integer, String))))  ' line, text, bytes, label operands
        Dim Etichette As New Dictionary(Of String, Long)(StringComparer.OrdinalIgnoreCase)
        Dim Posizione As Long = 0
        Dim N As Integer = 0
        For Each Testo As String In File.ReadAllLines(Sorgente, System.Text.Encoding.Default)
            N += 1
            Dim Istr As String = If(Testo.Contains(";"), Testo.Substring(0, Testo.IndexOf(";")), Testo).Trim
            If Istr = String.Empty Then Continue For
            Dim Parti As String() = Istr.Split({" "c, vbTab(0), ","c}, StringSplitOptions.RemoveEmptyEntries)
            Dim Nome As String = Parti(0).ToUpper
            Dim Byte_ As New List(Of Byte), Rif As New List(Of KeyValuePair(Of Integer, String))
            If Nome = "WORD" AndAlso Parti.Length = 2 AndAlso IsNumeric(Parti(1)) Then
                Byte_.AddRange(Numero(CLng(Parti(1)), 2, Little))
            ElseIf Codici.ContainsKey(Nome) OrElse Base.Contains(Nome) Then
                Byte_.Add(CByte(If(Codici.ContainsKey(Nome), Codici(Nome), &H80 + Array.IndexOf(Base, Nome))))
                If (Nome = "LBL" OrElse Nome = "SBR") AndAlso Parti.Length > 1 Then Etichette(Parti(1)) = Origine + Posizione
                For Each Op As String In Parti.Skip(1)
                    Dim M As Match = Regex.Match(Op, "^([A-Z]+)[_.](\d+)$", RegexOptions.IgnoreCase)
                    If M.Success AndAlso Tipi.Contains(M.Groups(1).Value.ToUpper) Then
                        Byte_.Add(CByte(Array.IndexOf(Tipi, M.Groups(1).Value.ToUpper)))
                        Byte_.AddRange(Numero(CLng(M.Groups(2).Value), 4, Little))
                    ElseIf Regex.IsMatch(Op, "^#?[-+]?\d+$") OrElse Regex.IsMatch(Op, "^#?0x[0-9A-F]+$", RegexOptions.IgnoreCase) Then
                        Dim V As String = Op.TrimStart("#"c)
                        Byte_.Add(0)
                        Byte_.AddRange(Numero(If(V.ToLower.StartsWith("0x"), Convert.ToInt64(V.Substring(2), 16), CLng(V)), 4, Little))
                    ElseIf Regex.IsMatch(Op, "^[A-Z_][A-Z0-9_]*$", RegexOptions.IgnoreCase) AndAlso Not M.Success Then
                        Byte_.Add(&HFF)
                        Rif.Add(New KeyValuePair(Of Integer, String)(Byte_.Count, Op))
                        Byte_.AddRange({0, 0, 0, 0})
                    Else
                        Errori.Add(Path.GetFileName(Sorgente) & "(" & N & "): " & Testo.Trim & " : invalid operand '" & Op & "'")
                    End If
                Next
            Else
                Errori.Add(Path.GetFileName(Sorgente) & "(" & N & "): " & Testo.Trim & " : unknown instruction '" & Parti(0) & "'")
            End If
            Righe.Add(Tuple.Create(N, Testo.Trim, Byte_, Rif))
            Posizione += Byte_.Count
        Next
        ' Label operands: address of the label
        For Each R In Righe
            For Each L In R.Item4
                If Etichette.ContainsKey(L.Value) Then
                    Dim V As Byte() = Numero(Etichette(L.Value), 4, Little)
                    For J As Integer = 0 To 3 : R.Item3(L.Key + J) = V(J) : Next
                Else
                    Errori.Add(Path.GetFileName(Sorgente) & "(" & R.Item1 & "): " & R.Item2 & " : undefined label '" & L.Value & "'")
                End If
            Next
        Next
        Dim Cartella As String = Path.GetDirectoryName(Sorgente)
        If Errori.Count = 0 Then
            Dim Asm As New List(Of String) From {"; plc.asm: " & Path.GetFileName(Sorgente) & " compiled at 0x" & Hex(Origine), "       .section .text", "       .GLOBAL PLC_PROGRAM", "PLC_PROGRAM:"}
            For Each R In Righe
                Asm.Add(";" & R.Item1.ToString.PadLeft(5) & ": " & R.Item2)
                If R.Item3.Count > 0 Then Asm.Add("       .byte   " & String.Join(",", R.Item3.Select(Function(X) "0x" & X.ToString("X2"))))
            Next
            If Not A.Any(Function(X) X.ToLower = "noend") Then Asm.Add("       .end")
            File.WriteAllLines(Path.Combine(Cartella, "plc.asm"), Asm)
        ElseIf File.Exists(Path.Combine(Cartella, "plc.asm")) Then
            File.Delete(Path.Combine(Cartella, "plc.asm"))
        End If
        File.WriteAllLines(Path.Combine(Cartella, Report), If(Errori.Count = 0, {"ERRORS: NONE"}, Errori.ToArray))
        Errori.ForEach(AddressOf BatRun.Scrivi)
        Return If(Errori.Count = 0, 0, 1)
    End Function

    Private Function Numero(V As Long, Lung As Integer, Little As Boolean) As Byte()
        Dim B As Byte() = Enumerable.Range(0, Lung).Select(Function(I) CByte((V >> (8 * I)) And 255)).ToArray
        Return If(Little, B, B.Reverse.ToArray)
    End Function

    ' Nome -> Codice of the [Sezione] of Resources\Funzioni_Ladder.cfg (Sys_Dlc\<term>\..\..\Resources)
    Private Function LeggiCodici(Sezione As String) As Dictionary(Of String, Integer)
        Dim Ris As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Dim Dentro As Boolean = False, Nome As String = String.Empty
        For Each Riga As String In File.ReadAllLines(Path.Combine(BatRun.Dir, "..", "..", "Resources", "Funzioni_Ladder.cfg"))
            If Riga.StartsWith("[") Then Dentro = (Riga.Trim = "[" & Sezione & "]")
            If Not Dentro Then Continue For
            If Riga.StartsWith("Nome=") Then Nome = Riga.Substring(5).Trim
            If Riga.StartsWith("Codice=") AndAlso Nome <> String.Empty Then Ris(Nome) = Convert.ToInt32(Riga.Substring(7).Trim, 16)
        Next
        Return Ris
    End Function
End Module
