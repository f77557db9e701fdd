' Stand-ins for the vendor S-record tools: s20check (checks records), file_mrg / file_mrg_std (joins two files), S20parse (re-blocks data records)
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Reads S-record files into address and data pairs, checking each line's type, byte count and
''' checksum, and keeps the first header and end record apart. Check fails on a bad record or on a
''' file with no data records. Merge copies both texts through unless a line looks like an S-record;
''' otherwise it writes the first header found, then each file's S1–S3 lines and end record. Parse
''' joins adjacent data, re-splits it into S3 records and ends with an S7.
''' </summary>
Module S20
    ' Data records of a file as (address, bytes); header/end records kept apart
    Private Function Leggi(Nome As String, ByRef Inizio As String, ByRef Fine As String) As List(Of KeyValuePair(Of Long, Byte()))
        Dim Ris As New List(Of KeyValuePair(Of Long, Byte()))
        Dim N As Integer = 0
        For Each Riga As String In File.ReadAllLines(Nome)
            N += 1
            Riga = Riga.Trim
            If Riga = String.Empty Then Continue For
            If Riga.Length < 10 OrElse Riga(0) <> "S"c OrElse "0123789".IndexOf(Riga(1)) < 0 Then Throw New InvalidDataException(Path.GetFileName(Nome) & "(" & N & "): not an S-record")
            Dim B As Byte() = Enumerable.Range(0, (Riga.Length - 2) \ 2).Select(Function(I) Convert.ToByte(Riga.Substring(2 + I * 2, 2), 16)).ToArray
            If B(0) <> B.Length - 1 Then Throw New InvalidDataException(Path.GetFileName(Nome) & "(" & N & "): wrong byte count")
            If (B.Take(B.Length - 1).Sum(Function(X) CInt(X)) + B.Last) Mod 256 <> 255 Then Throw New InvalidDataException(Path.GetFileName(Nome) & "(" & N & "): wrong checksum")
            Dim LA As Integer = LungIndirizzo(Riga(1))
            Select Case Riga(1)
                Case "0"c : If Inizio Is Nothing Then Inizio = Riga
                Case "1"c, "2"c, "3"c
                    Dim A As Long = 0
                    For I As Integer = 1 To LA : A = A * 256 + B(I) : Next
                    Ris.Add(New KeyValuePair(Of Long, Byte())(A, B.Skip(1 + LA).Take(B.Length - 2 - LA).ToArray))
                Case Else : If Fine Is Nothing Then Fine = Riga
            End Select
        Next
        Return Ris
    End Function

    ' Address bytes of a record type
    Private Function LungIndirizzo(Tipo As Char) As Integer
        Return If(Tipo = "2"c OrElse Tipo = "8"c, 3, If(Tipo = "3"c OrElse Tipo = "7"c, 4, 2))
    End Function

    ' Record of Tipo (S1/S2/S3) with address and data
    Private Function Record(Tipo As Char, Indirizzo As Long, Dati As IEnumerable(Of Byte)) As String
        Dim LA As Integer = LungIndirizzo(Tipo)
        Dim B As New List(Of Byte) From {CByte(LA + Dati.Count + 1)}
        For I As Integer = LA - 1 To 0 Step -1 : B.Add(CByte((Indirizzo >> (8 * I)) And 255)) : Next
        B.AddRange(Dati)
        B.Add(CByte(255 - (B.Sum(Function(X) CInt(X)) Mod 256)))
        Return "S" & Tipo & String.Concat(B.Select(Function(X) X.ToString("X2")))
    End Function

    Function Check(Nome As String) As Integer
        Try
            If Leggi(Nome, Nothing, Nothing).Count = 0 Then BatRun.Scrivi(Path.GetFileName(Nome) & ": no data records") : Return 1
            Return 0
        Catch ex As Exception
            BatRun.Scrivi(ex.Message)
            Return 1
        End Try
    End Function

    ' a + b -> out: S-records (header of a, then data and end record of a, then those of b) or, for sources, the two texts one after the other
    Function Merge(A As String, B As String, Out As String) As Integer
        If Not File.Exists(A) OrElse Not File.Exists(B) Then BatRun.Scrivi("file_mrg: " & If(File.Exists(A), B, A) & " not found") : Return 1
        Dim Testo As String() = File.ReadAllLines(A).Concat(File.ReadAllLines(B)).ToArray
        If Not Testo.Any(Function(R) Regex.IsMatch(R, "^S[0-9][0-9A-F]+\s*$")) Then
            File.WriteAllLines(Out, Testo)
            Return 0
        End If
        Dim Inizio As String = Nothing
        Dim Righe As New List(Of String)
        For Each F As String In {A, B}
            Dim Fine As String = Nothing
            For Each R As String In File.ReadAllLines(F)
                If R.StartsWith("S1") OrElse R.StartsWith("S2") OrElse R.StartsWith("S3") Then Righe.Add(R.Trim)
            Next
            Leggi(F, Inizio, Fine)
            If Fine IsNot Nothing Then Righe.Add(Fine)
        Next
        File.WriteAllLines(Out, If(Inizio Is Nothing, {}, {Inizio}).Concat(Righe).ToArray)
        Return 0
    End Function

    ' in -> out with S3 data records of Dim bytes (adjacent data joined)
    Function Parse(A As String, Out As String, Dimensione As Integer) As Integer
        Dim Inizio As String = Nothing, Fine As String = Nothing
        Dim Dati As List(Of KeyValuePair(Of Long, Byte())) = Leggi(A, Inizio, Fine)
        Dim Righe As New List(Of String)
        If Inizio IsNot Nothing Then Righe.Add(Inizio)
        Dim Blocco As New List(Of Byte), Base As Long = 0
        For Each D In Dati.Concat({New KeyValuePair(Of Long, Byte())(-1, {})})
            If D.Key <> Base + Blocco.Count OrElse D.Key = -1 Then
                For I As Integer = 0 To Blocco.Count - 1 Step Dimensione
                    Righe.Add(Record("3"c, Base + I, Blocco.Skip(I).Take(Dimensione)))
                Next
                Blocco.Clear() : Base = D.Key
            End If
            Blocco.AddRange(D.Value)
        Next
        Righe.Add(If(Fine IsNot Nothing AndAlso Fine.StartsWith("S7"), Fine, Record("7"c, 0, {})))
        File.WriteAllLines(Out, Righe)
        Return 0
    End Function
End Module
