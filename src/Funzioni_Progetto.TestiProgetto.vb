Option Compare Text

Imports System.IO

' Older project format, edit permission and the project's texts.
Partial Module Funzioni_Programma

    ' Older (Flash) projects: a [Generale] section whose Modello= names the terminal, followed by
    ' the ladder keys (N_..., C_...) that CaricaLadderFlash reads.
    Public Sub ApriFileFlash(ByVal FileLine As String)
        If FileLine.Trim.Length = 0 Then Exit Sub
        ' A file that does not open with its [Generale] section is not a project.
        If FaseApriFile = 0 AndAlso FileLine <> "[Generale]" AndAlso Not FileLine.StartsWith("Modello=") Then Throw New Exception(ResourcesLang(1105) & " : " & FileName)
        If FileLine.StartsWith("[") AndAlso FileLine.EndsWith("]") Then
            Sezione = FileLine.Substring(1, FileLine.Length - 2)
            FaseApriFile = 1
            Exit Sub
        End If
        Dim Pos As Integer = FileLine.IndexOf("=")
        If Pos <= 0 Then Exit Sub
        Dim Valore As String = FileLine.Substring(Pos + 1)
        If Sezione = "Generale" Then
            If FileLine.Substring(0, Pos) = "Modello" Then
                ' In the first pass only the terminal is checked, as for the current format.
                CaricaTerminaleProgetto(Valore, FaseApriFile = 0)
                If FaseApriFile > 0 Then
                    Lingue.Add("Italiano")
                    AggiungiPagina(0)
                End If
            End If
        Else
            CaricaLadderFlash(FileLine, Pos, Valore, True, -1, False)
        End If
    End Sub

    ' True when the project may be edited now: not while compiling/transmitting or debugging and,
    ' when FlgContenuto is set, not inside a read-only network or function block.
    Public Function ModificheAttive(ByVal FlgContenuto As Boolean) As Boolean
        If FlgOnCompTx OrElse FlgStartDebug Then Return False
        If FlgContenuto AndAlso Terminale.Programmazione Then
            If SelectView = 2 AndAlso IdNet >= 0 AndAlso IdNet < Network.Count AndAlso Network(IdNet).Read_Only Then Return False
            If SelectView = 3 AndAlso IdFB >= 0 AndAlso IdFB < FunctionBlock.Count AndAlso FunctionBlock(IdFB).Read_Only Then Return False
        End If
        Return True
    End Function

    ' The project's texts in language Lingua, keyed by where they live: Pag_<p> / Alr_<a> (text
    ' display), Pag_<p>_Obj_<o> / Alr_<a>_Obj_<o> (graphic objects), Var_<v>_V_<i> / Var_<v>_F_<i>.
    Public Function LeggiTestiProgetto(ByVal Lingua As Integer) As Dictionary(Of String, String)
        Dim Testi As New Dictionary(Of String, String)
        If Terminale.Display.ToUpper = "TEXT" Then
            For Each P As StrutturaPaginaText In PaginaText
                If P.Testo.ContainsKey(Lingua) Then Testi("Pag_" & P.IdPagina) = P.Testo(Lingua)
            Next
            For Each A As StrutturaAllarmeText In AllarmeText
                If A.Testo.ContainsKey(Lingua) Then Testi("Alr_" & A.IdAllarme) = A.Testo(Lingua)
            Next
        ElseIf Terminale.Display.ToUpper = "GRAPHIC" Then
            For Each P As StrutturaPaginaGrafica In PaginaGraph
                For O As Integer = 0 To P.Oggetto.Count - 1
                    If P.Oggetto(O).Testo.ContainsKey(Lingua) Then Testi("Pag_" & P.IdPagina & "_Obj_" & O) = P.Oggetto(O).Testo(Lingua).Testo
                Next
            Next
            For Each A As StrutturaAllarmeGrafico In AllarmeGraph
                For O As Integer = 0 To A.Oggetto.Count - 1
                    If A.Oggetto(O).Testo.ContainsKey(Lingua) Then Testi("Alr_" & A.IdAllarme & "_Obj_" & O) = A.Oggetto(O).Testo(Lingua).Testo
                Next
            Next
        End If
        For V As Integer = 0 To ElencoVariabili.Count - 1
            If Lingua < ElencoVariabili(V).LingueStr.Count Then
                With ElencoVariabili(V).LingueStr(Lingua)
                    For I As Integer = 0 To .ElencoStringheV.Length - 1
                        Testi("Var_" & V & "_V_" & I) = .ElencoStringheV(I)
                    Next
                    For I As Integer = 0 To .ElencoStringheF.Length - 1
                        Testi("Var_" & V & "_F_" & I) = .ElencoStringheF(I)
                    Next
                End With
            End If
        Next
        Return Testi
    End Function

    ' Writes one text of LeggiTestiProgetto back; keys that name nothing in the project are skipped.
    Public Sub ScriviTestoProgetto(ByVal Chiave As String, ByVal Lingua As Integer, ByVal Testo As String)
        Dim Parti() As String = Chiave.Split("_"c)
        Dim N As Integer
        If Parti.Length < 2 OrElse Not Integer.TryParse(Parti(1), N) OrElse N < 0 Then Exit Sub
        Select Case Parti(0)
            Case "Pag", "Alr"
                If Parti.Length = 2 AndAlso Terminale.Display.ToUpper = "TEXT" Then
                    If Parti(0) = "Pag" AndAlso N < PaginaText.Count AndAlso PaginaText(N).Testo.ContainsKey(Lingua) Then PaginaText(N).Testo(Lingua) = Testo
                    If Parti(0) = "Alr" AndAlso N < AllarmeText.Count AndAlso AllarmeText(N).Testo.ContainsKey(Lingua) Then AllarmeText(N).Testo(Lingua) = Testo
                ElseIf Parti.Length = 4 AndAlso Terminale.Display.ToUpper = "GRAPHIC" Then
                    Dim Oggetti As List(Of StrutturaOggetto) = Nothing
                    If Parti(0) = "Pag" AndAlso N < PaginaGraph.Count Then Oggetti = PaginaGraph(N).Oggetto
                    If Parti(0) = "Alr" AndAlso N < AllarmeGraph.Count Then Oggetti = AllarmeGraph(N).Oggetto
                    Dim O As Integer = CInt(Parti(3))
                    If Oggetti IsNot Nothing AndAlso O < Oggetti.Count AndAlso Oggetti(O).Testo.ContainsKey(Lingua) Then Oggetti(O).Testo(Lingua).Testo = Testo
                End If
            Case "Var"
                If Parti.Length = 4 AndAlso N < ElencoVariabili.Count AndAlso Lingua < ElencoVariabili(N).LingueStr.Count Then
                    Dim Elenco() As String = If(Parti(2) = "V", ElencoVariabili(N).LingueStr(Lingua).ElencoStringheV, ElencoVariabili(N).LingueStr(Lingua).ElencoStringheF)
                    Dim I As Integer = CInt(Parti(3))
                    If I < Elenco.Length Then Elenco(I) = Testo
                End If
        End Select
    End Sub

End Module
