' Validation and lookup helpers share the global terminal, page and compile-status state, and no
' call order is needed. One function scans graphic pages and then alarm tables for image objects
' whose width is not a multiple of 16, and asks the user whether to correct them. The others map a
' variable letter to a button index, a localized boolean word to True/False, and ARM data/flag
' addresses to shifted ones. The last looks up the key that holds a value in a section of
' Settings.cfg. Option Compare Text makes = and Select Case string comparisons case-insensitive,
' while IndexOf, StartsWith and Contains keep their own case-sensitive rules.
Option Compare Text
Imports System.IO
Imports System.Math
Imports System.Text

Partial Module Funzioni_Programma

#Region " Controllo Immagini 16 Pixel "

    '***********************************************
    '* CONTROLLA SE LE IMMAGINI UTILIZZATE SONO
    '* MULTIPLE DI 16 - VENGONO ISPEZIONATE SIA LE
    '* PAGINE CHE LE TABELLE ALLARMI.
    '* RITORNA 0=Tutto OK, 1=Trovato e correggi,
    '* 2=Trovato senza correzione.
    '***********************************************
    Public Function CheckImagesWidth16() As Integer
        ' NotOk stops both scans at the first offending object. aP stays -1 unless the hit is on a
        ' page, aO stays -1 unless it is in an alarm table, and cO holds the object index in
        ' either case.
        Dim NotOk As Boolean = False
        Dim aP As Integer = -1
        Dim aO As Integer = -1
        Dim cO As Integer = 0

        'Ciclo Controllo Pagine.
        For i = 0 To PaginaGraph.Count - 1
            'Ciclo Controllo Oggetti.
            For j = 0 To PaginaGraph(i).Oggetto.Count - 1
                ' Page objects of type 17, 12 or 13 are checked, while alarm tables check type 12
                ' only.
                If PaginaGraph(i).Oggetto(j).Tipo = 17 OrElse PaginaGraph(i).Oggetto(j).Tipo = 12 OrElse PaginaGraph(i).Oggetto(j).Tipo = 13 Then
                    'Controllo Immagine.
                    If (PaginaGraph(i).Oggetto(j).Width Mod 16) > 0 Then
                        ' Example: width 100 gives 100 Mod 16 = 4, so it is flagged; width 96
                        ' gives 0 and passes.
                        NotOk = True
                        aP = i
                        cO = j
                        Exit For
                    End If
                End If
            Next
            'Verifica se trovato Errore.
            If NotOk Then Exit For
        Next

        'Ciclo Controllo Tabella Allarmi.
        If Not NotOk Then
            'Ciclo Controllo Allarmi.
            For i = 0 To AllarmeGraph.Count - 1
                'Ciclo Controllo Oggetti.
                For j = 0 To AllarmeGraph(i).Oggetto.Count - 1
                    ' The alarm table scan runs only when no page object failed, so at most one
                    ' offending object is ever reported.
                    If AllarmeGraph(i).Oggetto(j).Tipo = 12 Then
                        'Controllo Immagine.
                        If (AllarmeGraph(i).Oggetto(j).Width Mod 16) > 0 Then
                            NotOk = True
                            aO = i
                            cO = j
                            Exit For
                        End If
                    End If
                Next
                'Verifica se trovato Errore.
                If NotOk Then Exit For
            Next
        End If

        If NotOk Then
            ' aP >= 0 means the hit was on a page, so the message uses the page label; otherwise
            ' it uses the alarm-table label. The indexes shown are zero-based.
            If aP >= 0 Then
                Dim Risp As Boolean = (MessageBox.Show(ResourcesLang(1402) & vbCrLf & ResourcesLang(15) & " : " & aP & " -- " & ResourcesLang(562) & " : " & cO & vbCrLf & vbCrLf & ResourcesLang(1425), ResourcesLang(1403), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes)
                If Risp Then
                    ' Yes returns 1 (correct) and No returns 2 (leave as is); 0 is returned only
                    ' when nothing was found.
                    Return (1)
                Else
                    Return (2)
                End If
            Else
                Dim Risp As Boolean = (MessageBox.Show(ResourcesLang(1402) & vbCrLf & ResourcesLang(16) & " : " & aO & " -- " & ResourcesLang(562) & " : " & cO & vbCrLf & vbCrLf & ResourcesLang(1425), ResourcesLang(1403), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes)
                If Risp Then
                    Return (1)
                Else
                    Return (2)
                End If
            End If
        End If

        Return (0)
    End Function

#End Region

#Region " Trova ID Tasto "

    '*********************************************
    '* Ritorna l'ID all'interno della tabella KEY
    '* in base alla lettera della variabile (R,D,S
    '* ecc.. Parametro StrFile).
    '*********************************************
    Private Function TrovaIdKey(ByVal IdP As Integer, ByVal StrFile As String) As Integer
        Dim Pulsanti As List(Of StrutturaPulsante)

        ' On interpreted-ladder DMX terminals a D variable is looked up as R.
        If Terminale.LadderInterpretato And Terminale.Nome.Contains("DMX") And StrFile = "D" Then
            StrFile = "R"
        End If

        If Terminale.Display.ToUpper = "TEXT" Then
            Pulsanti = PaginaText(IdP).Pulsanti
        Else
            Pulsanti = PaginaGraph(IdP).Pulsanti
        End If

        ' The search runs from last to first, so the highest matching index wins. No match returns
        ' 0, the same as a match at index 0. The bound comes from Terminale.Key, so Pulsanti needs
        ' at least that many entries.
        For i As Integer = (Terminale.Key.Count - 1) To 0 Step -1
            If Pulsanti(i).Nome = StrFile Then Return (i)
        Next
        Return (0)
    End Function

#End Region

#Region " Funzione CHECK_TRUE per LOGICA "

    '*********************************
    '* RITORNA IL VALORE TRUE O FALSE
    '* IN BASE ALLA STRINGA ASSEGNATA
    '*********************************
    Public Function Check_True(ByVal StrCheck As String) As Boolean
        ' Upper-casing plus Option Compare Text makes "vero", "True" and similar all match. Any
        ' other word, including an empty one, returns False.
        Select Case StrCheck.ToUpper
            Case "VERO", "TRUE", "VERDAD", "ZUTREFFEND", "VERDADEIRO", "VERDADERO", "WAAR", "WAHR", "ISTINIT", "TOTTA"
                Return (True)
            Case "GWIR", "IGAZ", "FIOR", "PATIESS", "ADEVARAT", "PRAVDIVY", "PRAWDZIWY", "VRAI"
                Return (True)
            Case Else
                Return (False)
        End Select
    End Function

#End Region

#Region " Controlla Dati Per Terminali ARM "

    Public Function ControllaDataFlagARM(ByVal Valore As String) As String
        Dim Pos As Integer = Valore.IndexOf(Separatore)

        ' Example: "DATA" & Separatore & "20000" becomes "DATA" & Separatore & "11808", while
        ' 16333 is left unchanged. Values with no separator pass through, and CInt throws on a
        ' non-numeric tail.
        If Valore.StartsWith("DATA") Then
            'PARTE DI DATO - VARIABILI DA D8192 IN POI LE CONSIDERIAMO DATA.
            If Pos > 0 AndAlso CInt(Valore.Substring(Pos + 1)) >= 16334 Then
                Valore = "DATA" & Separatore & (CInt(Valore.Substring(Pos + 1)) - 8192).ToString
            End If
        ElseIf Valore.StartsWith("FLAG") Then
            'PARTE DI FLAG - VARIABILI DA F1792 IN POI LE CONSIDERIAMO FLAG.
            If Terminale.Microprocessore.Contains("ARM,SERIES_100") Then
                ' The FLAG shift applies only when the microprocessor string matches; for example
                ' 2000 becomes 208.
                If Pos > 0 AndAlso CInt(Valore.Substring(Pos + 1)) >= 1998 Then
                    Valore = "FLAG" & Separatore & (CInt(Valore.Substring(Pos + 1)) - 1792).ToString
                End If
            End If
        End If

        Return (Valore)
    End Function

#End Region

#Region " Trova Nome Etichetta per Valore Costante Kernel "

    Public Function CostanteKernelDaValore(ByVal FindDato As String, ByVal Area As String) As String
        Dim Rga As String
        Dim ValRet As String

        'VERIFICA ESISTENZA DEL FILE DEI PROTOCOLLI
        If Not File.Exists(WorkDirectory & "\Resources\Settings.cfg") Then
            ' A missing file sets the compile-failure globals and returns "00".
            MsgCompila = ResourcesLang(109) & WorkDirectory & "\Resources\Settings.cfg " & ResourcesLang(110)
            TitCompila = ResourcesLang(111)
            FlgOK = False
            FlgCloseComp = True
            Return ("00")
        End If

        ValRet = "00"

        Dim TextLine As New StreamReader(WorkDirectory & "\Resources\Settings.cfg", Encoding.UTF8)
        Dim FlgSet As Boolean = False
        Try

            Do While (Not TextLine.EndOfStream)

                Rga = TextLine.ReadLine()
                If Rga.Length > 0 Then
                    'VERIFICA AREA "VARCONST"
                    If Rga.IndexOf("[" & Area & "]") >= 0 Then FlgSet = True

                    ' Once the [Area] line is seen, FlgSet stays True, so every later line is
                    ' searched, including lines of following sections.
                    If FlgSet Then
                        'AREA CORRETTA
                        Dim Pos As Integer = Rga.IndexOf("=")
                        ' The text after the first "=" is compared case-insensitively with
                        ' FindDato. The first match returns the key before "=", upper-cased.
                        If Pos >= 0 AndAlso Rga.Substring(Pos + 1) = FindDato Then
                            'VALORE TROVATO.
                            ValRet = Rga.Substring(0, Pos)
                            Exit Do
                        End If
                    End If
                End If
            Loop
            TextLine.Close()
            Return (ValRet.ToUpper)
        Catch ex As Exception
            ' Any read error stores its message in the compile-status globals and returns "00",
            ' the same result as not found.
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(112)
            FlgOK = False
            FlgCloseComp = True
            TextLine.Close()
            Return ("00")
        End Try
    End Function

#End Region

End Module
