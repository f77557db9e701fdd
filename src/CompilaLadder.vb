Option Compare Text

Imports System.IO

''' <summary>
''' Module-level fields carry state between the compile functions (rung shape, component
''' coordinates, active function block), so these functions are not reentrant and their call order
''' matters. Because of Option Compare Text, "=" and Select Case string tests here ignore case,
''' while Contains, StartsWith, IndexOf and Replace do not.
''' </summary>
Module CompilaLadder

    ''' <summary>
    ''' Holds one entry per row of a multi-row rung, copied from RamoStrumenti with every C, U or S
    ''' token turned into CCC, UUU or SSS. This lets the shape be compared with the pattern files
    ''' without component numbers, so "C00,032,U01," becomes "CCC,032,UUU,".
    ''' </summary>
    Dim TipoStrumenti As List(Of String)
    ''' <summary>
    ''' Holds one string per row of the rung being analysed, with comma-terminated tokens. "Cnn" is
    ''' a contact or a series of contacts, "Unn" is an output box, "Snn" is an output that also
    ''' drives the SYS init flags, and three-digit numbers are crossing codes. nn is the two-digit
    ''' key into Componenti_Ramo.
    ''' </summary>
    Dim RamoStrumenti As List(Of String)
    ''' <summary>
    ''' The key is the two-digit component id. The value is "IniRow-FinRow-IniCol-FinCol" with five
    ''' digits each, e.g. "00002-00002-00001-00003" for contacts in row 2 from column 1 to 3.
    ''' </summary>
    Dim Componenti_Ramo As Dictionary(Of String, String)

    ''' <summary>
    ''' Passed to ControllaNetwork when a function block body is checked, so nested checks also
    ''' leave the cursor alone when FlgThread was set.
    ''' </summary>
    Dim FlgThreadSeparato As Boolean
    ''' <summary>
    ''' Index of the function block whose body is being emitted, or -1. While it is 0 or more, lines
    ''' added through AggiungiLineaIstruzioni have their formal FB variables replaced.
    ''' </summary>
    Dim FlgFunctionBlock As Integer

    ''' <summary>
    ''' The FB call cell being expanded, which AggiungiLineaIstruzioni hands to EstraiInpOutFB.
    ''' </summary>
    Dim CompFB As StrutturaComponente
    ''' <summary>
    ''' Numbers the TmpFBnnnn labels of conditional FB calls. It only grows during one compile, so
    ''' labels are unique in the output.
    ''' </summary>
    Dim CntFB As Integer


    ''' <summary>
    ''' True means the next contact opens a new logic block (LD); False means it is ANDed to the
    ''' current result.
    ''' </summary>
    Dim FlgFirstComp As Boolean   'serve per gestire i casi LD e AND

    'variabili globali utilizzate da funzioni di compilazione
    Dim IdRamo As Integer
    ''' <summary>
    ''' First row of the next group of rows to compile. It is also overwritten while an FB body is
    ''' expanded.
    ''' </summary>
    Dim IniRowRamo As Integer
    ''' <summary>
    ''' Set by RicavaCoordinateComponenteRamo for the component last read, and widened by
    ''' AggiornaCoordinateComponenteRamo.
    ''' </summary>
    Dim IniRow As Integer
    Dim FinRow As Integer
    Dim IniCol As Integer
    Dim FinCol As Integer


    'lo interpreta in chiaro il diagramma Ladder e lo trasforma in Linguaggio Assembler
    Public Function CompilazioneLadder(ByVal FlgThread As Boolean) As Boolean

        ' Compiles every network in order into Elenco_Istruzioni and writes Plc.plc. Returns False
        ' on a wiring error, an unmatched rung, a cancel or any exception; MsgCompila and
        ' TitCompila then hold the message.
        Try
            FlgThreadSeparato = FlgThread

            'se flag = -1 non stiamo compilando un function block
            FlgFunctionBlock = -1
            ' Reset for each compile, so labels restart at TmpFB0000.
            CntFB = 0


            ' The two lists stay index-aligned, with each instruction's symbol comment at the same
            ' position, possibly empty. Anything that adds to one must add to the other.
            Elenco_Istruzioni = New List(Of String)
            Elenco_Istruzioni.Clear()

            Elenco_Istru_Simb = New List(Of String)
            Elenco_Istru_Simb.Clear()

            'contatore ramo errato
            CntRamiErr = 0

            'setta a false i flag di chiusura
            FlgClose = False    'a false se c'è un errore che causa la terminazione della compilazione
            FlgAnnulla = False  'a true se l'utente chiede esplicitamente che la compilazione sia annullata

            For x As Integer = 0 To Network.Count - 1
                ' A cancel request is turned into an ApplicationException, which the first Catch
                ' handles.
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                ' These lines start with ";", so they are written without the leading tab.
                AggiungiLineaIstruzioni(";;;", String.Empty)
                AggiungiLineaIstruzioni(";;;;;; " & Network(x).Nome & " - " & Network(x).Titolo, String.Empty)
                AggiungiLineaIstruzioni(";;;  " & Network(x).Commento, String.Empty)


                ' A masked network produces only comment lines and skips the wiring check.
                If Network(x).Mascherato Then
                    AggiungiLineaIstruzioni(";;;  " & ResourcesLang(866), String.Empty)
                    AggiungiLineaIstruzioni(";;;", String.Empty)
                Else

                    '---------------------------------
                    'Logiche di controllo
                    '---------------------------------
                    If Not ControllaNetwork(2, x, FlgThread) Then Return False

                    '---------------------------------
                    'Interpretazione e traduzione
                    '---------------------------------
                    IniRowRamo = 0
                    Dim FlgMultiRamo As Boolean
                    Dim IniCheck As Integer
                    Dim EndCheck As Integer

                    ' A group starts at IniRowRamo and ends at the first row with no
                    ' Contact_Bottom in any column, since a downward link ties a row to the one
                    ' below. If row 0 links down and row 1 does not, rows 0-1 form one rung. If
                    ' every remaining row has a bottom contact, EndCheck stays at IniRowRamo and
                    ' that row is compiled alone.
                    Do
                        'ricerca di uno o più rami correlati
                        IniCheck = IniRowRamo
                        EndCheck = IniRowRamo

                        For y As Integer = IniRowRamo To Network(x).Dimensione_Y - 1
                            FlgMultiRamo = False
                            For z As Integer = 0 To Network(x).Dimensione_X - 1
                                If Network(x).Componenti(y)(z).Contact_Bottom Then FlgMultiRamo = True : Exit For
                            Next
                            If Not FlgMultiRamo Then
                                EndCheck = y
                                Exit For
                            End If
                        Next

                        If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                        'CONTROLLO DI 1 RAMO O PIù RAMI CORRELATI
                        If IniCheck = EndCheck Then
                            CompilaLinea(2, x, IniCheck)
                        Else
                            ' RicavaSchemaRamo must run first, because ApriFileRamiLadder reads
                            ' the lists it builds.
                            RicavaSchemaRamo(2, x, IniCheck, EndCheck)

                            'RICERCA FILE RAMO E CODIFICA DEL RAMO
                            If Not ApriFileRamiLadder(2, x, IniCheck, EndCheck) Then Return False
                        End If

                        ' An FB expansion inside CompilaLinea overwrites IniRowRamo. Because it is
                        ' reassigned here from the local EndCheck, this loop is not disturbed.
                        IniRowRamo = EndCheck + 1

                    Loop While IniRowRamo <= Network(x).Dimensione_Y - 1
                End If
            Next

            'Scrive in coda le tabelle dati (MOVT) definite dalla logica di controllo
            If Terminale.LadderInterpretato Then

                ' Tables are emitted only in interpreted mode and after all networks, each as a
                ' label followed by one WORD line per value.
                For a As Integer = 0 To ElencoTabelleMOVT.Count - 1

                    'creazione etichetta di inizio tabella dati
                    AggiungiLineaIstruzioni(";;;", String.Empty)
                    AggiungiLineaIstruzioni(";;; " & ElencoTabelleMOVT(a).Nome, String.Empty)
                    AggiungiLineaIstruzioni(";;;", String.Empty)
                    AggiungiLineaIstruzioni("LBL" & Space(9) & UCase(ElencoTabelleMOVT(a).Nome), String.Empty)

                    'lettura dati della tabella
                    For b As Integer = 0 To ElencoTabelleMOVT(a).Valore.Count - 1
                        AggiungiLineaIstruzioni("WORD" & Space(8) & ElencoTabelleMOVT(a).Valore(b), String.Empty)
                    Next

                Next

            End If

            'Scrive file istruzioni nell'ordine corretto
            FileWriter = New System.IO.StreamWriter(SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\")) & "\plc.plc")
            For z As Integer = 0 To Elenco_Istruzioni.Count - 1
                ' Comment lines go out at column 0 and instructions are indented by one tab. Only
                ' Elenco_Istruzioni is written.
                FileWriter.WriteLine((If(Elenco_Istruzioni(z).StartsWith(";"), String.Empty, vbTab)) & Elenco_Istruzioni(z))
            Next
            'Comunica di aver ultimato la compilazione del file istruzioni
            If FileWriter IsNot Nothing Then FileWriter.Close()
            ' Cleared so the Finally block does not close the writer a second time.
            FileWriter = Nothing

            Return True

        Catch ex As ApplicationException

            'Comunica che c'è stato un problema di compilazione
            MsgCompila = ResourcesLang(316)
            ' This handler must stay ahead of the Exception one, since ApplicationException
            ' derives from Exception.
            TitCompila = ResourcesLang(191)
            FlgOK = False

            'Setta i flag per avvisare la chiusura della finestra struttura
            'in modo da bloccare qualsiasi invio messaggi sulla seriale
            'e un eventuale ricaricamento dei diagrammi sulla scrivania di progetto
            FlgClose = True

            Return False

        Catch ex As Exception

            'Comunica che c'è stato un problema di compilazione
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(427)
            FlgOK = False

            'Setta i flag per avvisare la chiusura della finestra struttura
            'in modo da bloccare qualsiasi invio messaggi sulla seriale
            'e un eventuale ricaricamento dei diagrammi sulla scrivania di progetto
            FlgClose = True

            Return False

        Finally

            'Comunica di aver ultimato la compilazione del file istruzioni
            If FileWriter IsNot Nothing Then FileWriter.Close()
            FileWriter = Nothing

        End Try

    End Function

    'Funzione che controlla che il Network sia stato compilato correttamente
    Public Function ControllaNetwork(ByVal SV As Integer, ByVal id As Integer, ByVal FlgThread As Boolean) As Boolean

        'prendi le dimensioni del network/function block da verificare
        Dim XComp As Integer = If(SV = 2, Network(id).Dimensione_X, FunctionBlock(id).Dimensione_X)
        ' SV 2 checks Network(id) and any other value checks FunctionBlock(id). Each enabled side
        ' of an unmasked instrument must meet the opposite side of its neighbour. A right or
        ' bottom contact on the last column or row fails, while left and top contacts on the first
        ' column or row pass. The check stops at the first faulty cell.
        Dim YComp As Integer = If(SV = 2, Network(id).Dimensione_Y, FunctionBlock(id).Dimensione_Y)

        For i As Integer = 0 To YComp - 1
            For j As Integer = 0 To XComp - 1
                Dim TmpComp As StrutturaComponente = If(SV = 2, Network(id).Componenti(i)(j), FunctionBlock(id).Componenti(i)(j))

                If TmpComp.Strumento > 0 And Not TmpComp.Mascherato Then
                    'Verifica che le continuità tra i componenti siano disposte in modo corretto
                    'se un contatto del componente è attivato ma il vicino no
                    'allora restituisci un messaggio di errore

                    Dim boolCompLeft As Boolean = False
                    If j > 0 And TmpComp.Contact_Left Then
                        Dim CompLeft As StrutturaComponente = If(SV = 2, Network(id).Componenti(i)(j - 1), FunctionBlock(id).Componenti(i)(j - 1))
                        boolCompLeft = CompLeft.Contact_Right
                    Else
                        boolCompLeft = True
                    End If

                    Dim boolCompRight As Boolean = False
                    If j < XComp And TmpComp.Contact_Right Then
                        If j = XComp - 1 Then    'se è l'ultimo componente a dx
                            boolCompRight = False
                        Else
                            Dim CompRight As StrutturaComponente = If(SV = 2, Network(id).Componenti(i)(j + 1), FunctionBlock(id).Componenti(i)(j + 1))
                            boolCompRight = CompRight.Contact_Left
                        End If
                    Else
                        boolCompRight = True
                    End If

                    Dim boolCompTop As Boolean = False
                    If i > 0 And TmpComp.Contact_Top Then
                        Dim CompTop As StrutturaComponente = If(SV = 2, Network(id).Componenti(i - 1)(j), FunctionBlock(id).Componenti(i - 1)(j))
                        boolCompTop = CompTop.Contact_Bottom
                    Else
                        boolCompTop = True
                    End If

                    Dim boolCompBottom As Boolean = False
                    If i < YComp And TmpComp.Contact_Bottom Then
                        If i = YComp - 1 Then    'se è l'ultimo componente a sotto
                            boolCompBottom = False
                        Else
                            Dim CompBottom As StrutturaComponente = If(SV = 2, Network(id).Componenti(i + 1)(j), FunctionBlock(id).Componenti(i + 1)(j))
                            boolCompBottom = CompBottom.Contact_Top
                        End If
                    Else
                        boolCompBottom = True
                    End If


                    ' Function boxes (6) and FB calls (13) are not checked for continuity.
                    If Not TmpComp.Strumento = 6 And Not TmpComp.Strumento = 13 Then    'escludi alcuni componenti
                        If Not boolCompLeft Or Not boolCompRight Or Not boolCompTop Or Not boolCompBottom Then
                            ' Row and column in the message are zero-based.
                            MsgCompila = If(SV = 2, "Net.", "FB..") & If(SV = 2, Network(id).Posizione, FunctionBlock(id).Posizione) & " : '" & If(SV = 2, Network(id).Titolo, FunctionBlock(id).Titolo) & "'" & ResourcesLang(867) & i & " - " & ResourcesLang(64) & " : " & j & " !"
                            TitCompila = ResourcesLang(112)
                            FlgOK = False
                            FlgClose = True

                            ' When FlgThread is set, only the message and flags are changed.
                            If Not FlgThread Then

                                CursoreLadder.Row = i
                                CursoreLadder.Col = j
                                CursoreLadder.DimRow = 1
                                CursoreLadder.DimCol = 1

                                If SV = 2 Then
                                    ' Posizione is used as an index back into Network or
                                    ' FunctionBlock, so it must equal the element's own index.
                                    IdNet = Network(id).Posizione
                                    If StrLadder_4_Caselle(Network(IdNet).Componenti(CursoreLadder.Row)(CursoreLadder.Col).Strumento) Then CursoreLadder.DimRow = 2 : CursoreLadder.DimCol = 2
                                Else
                                    IdFB = FunctionBlock(id).Posizione
                                    If StrLadder_4_Caselle(FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(CursoreLadder.Col).Strumento) Then CursoreLadder.DimRow = 2 : CursoreLadder.DimCol = 2
                                End If

                                PagineAllarmiPLC(SV)
                            End If

                            Return False
                        End If
                    End If
                End If

            Next
        Next

        Return True

    End Function

    'funzione che compila la riga completa del diagramma Ladder
    Public Sub CompilaLinea(ByVal SV As Integer, ByVal IdN As Integer, ByVal CompileLine As Integer)

        ' Translates one row left to right with no OR branches: the first contact emits LD and
        ' later ones emit AND.
        FlgFirstComp = True

        For y As Integer = 0 To (If(SV = 2, Network(IdN).Dimensione_X, FunctionBlock(IdN).Dimensione_X) - 1)

            Dim TmpComp As StrutturaComponente = If(SV = 2, Network(IdN).Componenti(CompileLine)(y), FunctionBlock(IdN).Componenti(CompileLine)(y))

            'Se si ha un componente gia' processato, oppure disponibile solo per la cancellazione esci
            If TmpComp.BitMap <= 1 Then Exit Sub

            'se è presente un simbolo V, H, o R continua al successivo
            If TmpComp.CasellaFunzione <> 3 And TmpComp.CasellaFunzione <> 4 Then

                'se è disabilitato, continua al prossimo componente
                If TmpComp.Mascherato Then
                Else
                    CompilaComponente(String.Empty, TmpComp)
                    ' Only contacts clear the flag; function boxes set it themselves in
                    ' CompilaComponente.
                    If TmpComp.Strumento = 1 Or TmpComp.Strumento = 2 Then FlgFirstComp = False
                End If

                ' Four-cell instruments span two columns, so y += 1 plus the loop step skips the
                ' second column.
                If StrLadder_4_Caselle(TmpComp.Strumento) Then y += 1

            End If

        Next

    End Sub

    'funzione principale che richiama altre funzioni di compilazione sequenziale
    'per avere in uscita la traduzione in ASM del ramo in esame
    Public Sub CompilaComponente(ByVal Istruzione As String, ByVal TmpComp As StrutturaComponente)

        ' An empty Istruzione lets FlgFirstComp choose between LD and AND. The pattern-file path
        ' forces "LD", "AND" or "OR", and any other value is handled like LD. Mnemonics are padded
        ' to 12 characters so that operands line up.
        Dim StrSimb As String = String.Empty

        'se è un simbolo V, H, ho R, non eseguire funzioni e SKIP
        If TmpComp.CasellaFunzione = 3 Or TmpComp.CasellaFunzione = 4 Then Exit Sub

        Select Case TmpComp.Strumento

            Case 1   'Contatto NA

                'variabili indipendenti
                Dim sText As String
                Dim sData As String = String.Empty

                'decodifica simbolo
                If IdOperandi.ContainsKey(TmpComp.Indirizzo) AndAlso ElencoOperandi(IdOperandi(TmpComp.Indirizzo)).Simbolico <> String.Empty Then

                    StrSimb = ";; " & ElencoOperandi(IdOperandi(TmpComp.Indirizzo)).Simbolico

                End If

                If TmpComp.Indirizzo.Contains("DATA" & Separatore) Then

                    'decodifica istruzione
                    If Istruzione = String.Empty Then

                        If FlgFirstComp Then
                            sText = "BLD" & Space(9)
                        Else
                            sText = "BAND" & Space(8)
                        End If

                    Else

                        Select Case Istruzione
                            Case "OR" : sText = "BOR" & Space(9)
                            Case "AND" : sText = "BAND" & Space(8)
                            Case Else : sText = "BLD" & Space(9)
                        End Select

                    End If

                    ' Non-interpreted output marks the instruction with "#" and drops one pad
                    ' space to keep the 12-character width, so "BLD" plus 9 spaces becomes "#BLD"
                    ' plus 8.
                    If Not Terminale.LadderInterpretato Then sText = "#" & sText.Remove(sText.Length - 1, 1)

                    'attribuisci il segno # se trattasi di codice cablato per la visualizzazione
                    sData = String.Empty
                    If Terminale.LadderInterpretato Then
                        ' In interpreted mode, a Data(1) that is not a DATA register is an
                        ' immediate value and gets "#". For example, Data(1) "3" gives "BLD" plus
                        ' padding, then "#3," and the address.
                        If Not TmpComp.Data(1).StartsWith("DATA" & Separatore) Then sData = "#"
                    End If

                    AggiungiLineaIstruzioni(sText & sData & TmpComp.Data(1) & "," & TmpComp.Indirizzo, StrSimb)

                Else

                    ' Fronte 1 is a rising edge, 2 is a falling edge, and anything else is a plain
                    ' contact.
                    Select Case TmpComp.Fronte

                        Case 1   'positivo

                            'decodifica istruzione
                            If Istruzione = String.Empty Then

                                If FlgFirstComp Then
                                    sText = If(Not Terminale.LadderInterpretato, "RISE" & Space(8), "@LD" & Space(9))
                                Else
                                    sText = If(Not Terminale.LadderInterpretato, "RISE" & Space(8), "@LD" & Space(9))
                                End If

                            Else

                                Select Case Istruzione
                                    Case "AND" : sText = If(Not Terminale.LadderInterpretato, "RISE" & Space(8), "@LD" & Space(9))
                                    Case Else : sText = If(Not Terminale.LadderInterpretato, "RISE" & Space(8), "@LD" & Space(9))
                                End Select

                            End If

                        Case 2   'negativo

                            'decodifica istruzione
                            If Istruzione = String.Empty Then

                                If FlgFirstComp Then
                                    sText = If(Not Terminale.LadderInterpretato, "FALL" & Space(8), "%LD" & Space(9))
                                Else
                                    sText = If(Not Terminale.LadderInterpretato, "FALL" & Space(8), "%LD" & Space(9))
                                End If

                            Else

                                Select Case Istruzione
                                    Case "AND" : sText = If(Not Terminale.LadderInterpretato, "FALL" & Space(8), "%LD" & Space(9))
                                    Case Else : sText = If(Not Terminale.LadderInterpretato, "FALL" & Space(8), "%LD" & Space(9))
                                End Select

                            End If

                        Case Else

                            'decodifica istruzione
                            If Istruzione = String.Empty Then

                                If FlgFirstComp Then
                                    sText = "LD" & Space(10)
                                Else
                                    sText = "AND" & Space(9)
                                End If

                            Else

                                Select Case Istruzione
                                    Case "OR" : sText = "OR" & Space(10)
                                    Case "AND" : sText = "AND" & Space(9)
                                    Case Else : sText = "LD" & Space(10)
                                End Select

                            End If

                    End Select

                    AggiungiLineaIstruzioni(sText & TmpComp.Indirizzo, StrSimb)

                    ' Edge contacts have no OR or AND form, so an OR or AND edge is loaded as a new
                    ' block (RISE/FALL or @LD/%LD), and these lines merge it with the previous result.
                    If Istruzione = "OR" And Not TmpComp.Fronte = 0 Then AggiungiLineaIstruzioni(If(Terminale.LadderInterpretato, "ORLD", "OR_LD"), String.Empty)
                    If (Istruzione = "AND" Or (Istruzione = String.Empty And Not FlgFirstComp)) And (TmpComp.Fronte = 1 Or TmpComp.Fronte = 2) Then AggiungiLineaIstruzioni(If(Terminale.LadderInterpretato, "ANDLD", "AND_LD"), String.Empty)

                End If

            Case 2   'Contatto NC

                'variabili indipendenti
                Dim sText As String
                Dim sData As String = String.Empty

                'decodifica simbolo
                If IdOperandi.ContainsKey(TmpComp.Indirizzo) AndAlso ElencoOperandi(IdOperandi(TmpComp.Indirizzo)).Simbolico <> String.Empty Then

                    StrSimb = ";; " & ElencoOperandi(IdOperandi(TmpComp.Indirizzo)).Simbolico

                End If

                If TmpComp.Indirizzo.Contains("DATA") Then

                    'decodifica istruzione
                    If Istruzione = String.Empty Then

                        If FlgFirstComp Then
                            ' Interpreted mnemonics have no underscore (LDNOT, BLDN), while the
                            ' other mode uses the underscore forms.
                            sText = If(Terminale.LadderInterpretato, "BLDN" & Space(8), "BLD_NOT" & Space(5))
                        Else
                            sText = If(Terminale.LadderInterpretato, "BANDN" & Space(7), "BAND_NOT" & Space(4))
                        End If

                    Else

                        Select Case Istruzione
                            Case "OR" : sText = If(Terminale.LadderInterpretato, "BORN" & Space(8), "BOR_NOT" & Space(5))
                            Case "AND" : sText = If(Terminale.LadderInterpretato, "BANDN" & Space(7), "BAND_NOT" & Space(4))
                            Case Else : sText = If(Terminale.LadderInterpretato, "BLDN" & Space(8), "BLD_NOT" & Space(5))
                        End Select

                    End If

                    ' The same width rule applies as for the NO contact: "BLD_NOT" plus 5 spaces
                    ' becomes "#BLD_NOT" plus 4.
                    If Not Terminale.LadderInterpretato Then sText = "#" & sText.Remove(sText.Length - 1, 1)

                    'attribuisci il segno # se trattasi di codice cablato per la visualizzazione
                    sData = String.Empty
                    If Terminale.LadderInterpretato Then
                        If Not TmpComp.Data(1).StartsWith("DATA" & Separatore) Then sData = "#"
                    End If

                    AggiungiLineaIstruzioni(sText & sData & TmpComp.Data(1) & "," & TmpComp.Indirizzo, StrSimb)

                Else

                    'decodifica istruzione
                    If Istruzione = String.Empty Then

                        If FlgFirstComp Then
                            sText = If(Terminale.LadderInterpretato, "LDNOT" & Space(7), "LD_NOT" & Space(6))
                        Else
                            sText = If(Terminale.LadderInterpretato, "ANDNOT" & Space(6), "AND_NOT" & Space(5))
                        End If

                    Else
                        Select Case Istruzione
                            Case "OR" : sText = If(Terminale.LadderInterpretato, "ORNOT" & Space(7), "OR_NOT" & Space(6))
                            Case "AND" : sText = If(Terminale.LadderInterpretato, "ANDNOT" & Space(6), "AND_NOT" & Space(5))
                            Case Else : sText = If(Terminale.LadderInterpretato, "LDNOT" & Space(7), "LD_NOT" & Space(6))
                        End Select

                    End If

                    AggiungiLineaIstruzioni(sText & TmpComp.Indirizzo, StrSimb)

                End If

            Case 3 ' Bobina

                'variabili indipendenti
                Dim sText As String
                Dim sData As String = String.Empty

                'decodifica simbolo
                If IdOperandi.ContainsKey(TmpComp.Indirizzo) AndAlso ElencoOperandi(IdOperandi(TmpComp.Indirizzo)).Simbolico <> String.Empty Then

                    StrSimb = ";; " & ElencoOperandi(IdOperandi(TmpComp.Indirizzo)).Simbolico

                End If

                If TmpComp.Indirizzo.Contains("DATA") Then

                    sText = "BOUT" & Space(8)
                    If Not Terminale.LadderInterpretato Then sText = "#" & sText.Remove(sText.Length - 1, 1)

                    'attribuisci il segno # se trattasi di codice cablato per la visualizzazione
                    sData = String.Empty
                    If Terminale.LadderInterpretato Then
                        If Not TmpComp.Data(1).StartsWith("DATA" & Separatore) Then sData = "#"
                    End If

                    AggiungiLineaIstruzioni(sText & sData & TmpComp.Data(1) & "," & TmpComp.Indirizzo, StrSimb)

                Else

                    AggiungiLineaIstruzioni("OUT" & Space(9) & TmpComp.Indirizzo, StrSimb)

                End If

            Case 4 ' Bobina Negata

                'variabili indipendenti
                Dim sText As String
                Dim sData As String = String.Empty

                'decodifica simbolo
                If IdOperandi.ContainsKey(TmpComp.Indirizzo) AndAlso ElencoOperandi(IdOperandi(TmpComp.Indirizzo)).Simbolico <> String.Empty Then

                    StrSimb = ";; " & ElencoOperandi(IdOperandi(TmpComp.Indirizzo)).Simbolico

                End If

                If TmpComp.Indirizzo.Contains("DATA") Then

                    sText = If(Terminale.LadderInterpretato, "BOUTN" & Space(7), "BOUT_NOT" & Space(4))
                    If Not Terminale.LadderInterpretato Then sText = "#" & sText.Remove(sText.Length - 1, 1)

                    'attribuisci il segno # se trattasi di codice cablato per la visualizzazione
                    sData = String.Empty
                    If Terminale.LadderInterpretato Then
                        If Not TmpComp.Data(1).StartsWith("DATA" & Separatore) Then sData = "#"
                    End If

                    AggiungiLineaIstruzioni(sText & sData & TmpComp.Data(1) & "," & TmpComp.Indirizzo, StrSimb)

                Else

                    AggiungiLineaIstruzioni(If(Terminale.LadderInterpretato, "OUTNOT" & Space(6), "OUT_NOT" & Space(5)) & TmpComp.Indirizzo, StrSimb)

                End If

            Case 7, 8   'Timer e Contatore

                Dim StrData As String = String.Empty
                If TmpComp.Strumento = 8 Then

                    ' The address text after its fourth character must be an integer. CInt drops
                    ' leading zeros, so a suffix "0012" is written as 12. A shorter or non-numeric
                    ' address throws.
                    StrData = "CNT" & Space(9) & CInt(TmpComp.Indirizzo.Substring(4)).ToString() & ","

                Else
                    StrData = "TIM" & Space(9) & CInt(TmpComp.Indirizzo.Substring(4)).ToString() & ","
                End If
                StrSimb = ";; "

                'solo se l'operando di ingresso è la costante originale lo inserisce
                If TmpComp.Data(1).Contains("DATA" & Separatore) Then
                    StrData &= TmpComp.Data(1)

                    If IdOperandi.ContainsKey(TmpComp.Data(1)) AndAlso ElencoOperandi(IdOperandi(TmpComp.Data(1))).Simbolico <> String.Empty Then
                        StrSimb &= ElencoOperandi(IdOperandi(TmpComp.Data(1))).Simbolico
                    End If
                Else
                    'decodifica dato
                    If Not TmpComp.DecHex(1) Then

                        StrData &= "#" & ConvertiDatoNegativoHex(TmpComp, 1, True)

                    Else
                        If IsNumeric(TmpComp.Data(1)) Then StrData &= "#" & ConvertiDatoNegativoHex(TmpComp, 1, True)
                    End If

                End If

                ' Counters take a third operand, Data(2), copied verbatim. The comma is added to
                ' the symbol text too, so symbol positions match operand positions.
                If TmpComp.Strumento = 8 Then StrData &= "," : StrSimb &= ","
                If TmpComp.Strumento = 8 Then

                    StrData &= TmpComp.Data(2)

                    If IdOperandi.ContainsKey(TmpComp.Data(2)) AndAlso ElencoOperandi(IdOperandi(TmpComp.Data(2))).Simbolico <> String.Empty Then
                        StrSimb &= ElencoOperandi(IdOperandi(TmpComp.Data(2))).Simbolico
                    End If
                End If
                If StrSimb = ";; " Then StrSimb = String.Empty

                AggiungiLineaIstruzioni(StrData, StrSimb)

            Case 13    'chiamata a funzione (Function Block)

                Dim StrOut As String = String.Empty

                'Se l'indirizzo è maggiore di zero allora legenda le variabili di ingresso e uscita
                'al numero del Function Block
                Dim i As Integer = TmpComp.Fronte
                Dim PrevFB As Integer = FlgFunctionBlock
                Dim PrevCompFB As StrutturaComponente = CompFB
                Dim PrevRamo As List(Of String) = RamoStrumenti
                Dim PrevTipo As List(Of String) = TipoStrumenti
                Dim PrevComp As Dictionary(Of String, String) = Componenti_Ramo
                Dim PrevIdRamo As Integer = IdRamo
                Dim PrevIniRow As Integer = IniRow
                Dim PrevFinRow As Integer = FinRow
                Dim PrevIniCol As Integer = IniCol
                Dim PrevFinCol As Integer = FinCol
                Dim NumFB As Integer = CntFB
                CompFB = TmpComp
                If Not TmpComp.Incondizionato Then
                    ' A conditional call jumps over the inlined body when the rung is false, and
                    ' the label written after the body closes it. With CntFB at 7 the target is
                    ' TmpFB0007.
                    StrOut = (If(Terminale.LadderInterpretato, "JMPNOT", "JMP_NOT")).PadRight(12, " ") & "TmpFB" & CntFB.ToString.PadLeft(4, "0")
                    StrSimb = ";; " & FunctionBlock(i).Nome & " : " & FunctionBlock(i).Titolo
                    AggiungiLineaIstruzioni(StrOut, StrSimb)
                    ' Only conditional calls use up a label number.
                    CntFB += 1
                End If

                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                ' Masked or miswired blocks leave a comment in place of the body. The jump and
                ' label are still written, so the jump target always exists.
                If FunctionBlock(i).Mascherato Then
                    AggiungiLineaIstruzioni(";;;  " & ResourcesLang(667), String.Empty)
                ElseIf Not ControllaNetwork(3, i, FlgThreadSeparato) Then
                    ' A failed check here does not stop the compile, but ControllaNetwork has
                    ' already set FlgOK to False and FlgClose to True.
                    AggiungiLineaIstruzioni(";;;  " & ResourcesLang(112), String.Empty)
                Else

                    IniRowRamo = 0
                    Dim FlgMultiRamo As Boolean
                    Dim IniCheck As Integer
                    Dim EndCheck As Integer
                    Do
                        'ricerca di uno o più rami correlati
                        IniCheck = IniRowRamo
                        EndCheck = IniRowRamo

                        For f As Integer = IniRowRamo To FunctionBlock(i).Dimensione_Y - 1
                            FlgMultiRamo = False
                            For c As Integer = 0 To FunctionBlock(i).Dimensione_X - 1
                                If FunctionBlock(i).Componenti(f)(c).Contact_Bottom Then FlgMultiRamo = True : Exit For
                            Next
                            If Not FlgMultiRamo Then
                                EndCheck = f
                                Exit For
                            End If
                        Next

                        If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                        'CONTROLLO DI 1 RAMO O PIù RAMI CORRELATI
                        If IniCheck = EndCheck Then
                            ' Set before each group, so every line of the body gets its formal
                            ' variables replaced in AggiungiLineaIstruzioni.
                            FlgFunctionBlock = i
                            CompilaLinea(3, i, IniCheck)
                        Else
                            FlgFunctionBlock = i
                            ' A group that matches no pattern file leaves an error comment and the
                            ' compile goes on, even though ApriFileRamiLadder has set the error
                            ' flags.
                            RicavaSchemaRamo(3, i, IniCheck, EndCheck)

                            'RICERCA FILE RAMO E CODIFICA DEL RAMO
                            If Not ApriFileRamiLadder(3, i, IniCheck, EndCheck) Then AggiungiLineaIstruzioni(";;;  " & ResourcesLang(112) & "! " & ResourcesLang(1026), String.Empty)
                        End If

                        IniRowRamo = EndCheck + 1

                    Loop While IniRowRamo <= FunctionBlock(i).Dimensione_Y - 1

                    ' Back to the caller's value so the rest of the calling rung keeps its own renaming.
                    FlgFunctionBlock = PrevFB
                End If
                CompFB = PrevCompFB
                RamoStrumenti = PrevRamo
                TipoStrumenti = PrevTipo
                Componenti_Ramo = PrevComp
                IdRamo = PrevIdRamo
                IniRow = PrevIniRow
                FinRow = PrevFinRow
                IniCol = PrevIniCol
                FinCol = PrevFinCol

                If Not TmpComp.Incondizionato Then
                    StrOut = "LBL" & Space(9) & "TmpFB" & NumFB.ToString.PadLeft(4, "0")
                    StrSimb = ";;  " & FunctionBlock(i).Commento
                    AggiungiLineaIstruzioni(StrOut, StrSimb)
                End If
            Case 6
                Dim StrOut As String = String.Empty

                'se trattasi di esecuzione incondizionata della funzione aggiungo il segno #
                If TmpComp.Incondizionato Then
                    ' The mnemonic is padded to 12 characters including the "#", so "MOV" becomes
                    ' "#MOV" plus 8 spaces. A name longer than 11 characters here, or 12 below,
                    ' makes Space throw.
                    StrOut = "#" & TmpComp.Indirizzo & Space(11 - TmpComp.Indirizzo.Length)
                Else
                    StrOut = TmpComp.Indirizzo & Space(12 - TmpComp.Indirizzo.Length)
                End If
                StrSimb = ";; "

                ' Up to four operands are handled. Empty ones are skipped without a placeholder,
                ' so later operands move left.
                For j As Integer = 0 To 3
                    If Not TmpComp.Data(j) = String.Empty Then

                        ' The first operand of these functions is always written as "#" plus its
                        ' raw text.
                        If (TmpComp.Indirizzo = "MOVT" Or TmpComp.Indirizzo = "SCMP" Or TmpComp.Indirizzo = "LSCMP") And j = 0 Then
                            StrOut &= "#" & TmpComp.Data(j) & ","
                        ElseIf TmpComp.Indirizzo = "MOVA" And j = 0 Then
                            StrOut &= "#" & TmpComp.Data(j) & ","
                        ElseIf (Not Terminale.LadderInterpretato And TmpComp.Indirizzo = "FILLB" And j = 2) _
                        OrElse (Not Terminale.LadderInterpretato And TmpComp.Indirizzo = "TIM_RES" And j = 0) _
                        OrElse (Not Terminale.LadderInterpretato And TmpComp.Indirizzo = "CALL_CMP" And j = 1) _
                        OrElse (Not Terminale.LadderInterpretato And TmpComp.Indirizzo = "LSHIFTB" And j = 1) _
                        OrElse (Not Terminale.LadderInterpretato And TmpComp.Indirizzo = "RSHIFTB" And j = 1) _
                        OrElse (Terminale.LadderInterpretato And TmpComp.Indirizzo = "WF_INS" And j = 0) _
                        OrElse (Terminale.LadderInterpretato And TmpComp.Indirizzo = "WF_CMP" And j <= 1) _
                        OrElse (Terminale.LadderInterpretato And TmpComp.Indirizzo = "WF_DEL" And j = 0) _
                        OrElse (Terminale.LadderInterpretato And TmpComp.Indirizzo = "WF_EMPTY" And j = 0) _
                        OrElse (Terminale.LadderInterpretato And TmpComp.Indirizzo = "WF_CLEAR" And j = 0) _
                        OrElse (Terminale.LadderInterpretato And TmpComp.Indirizzo.StartsWith("WS_CMP") And j = 0) _
                        OrElse (Terminale.LadderInterpretato And TmpComp.Indirizzo = "MOVB" And j = 2) Then
                            'operando convertito senza il segno #
                            If Not TmpComp.DecHex(j) Then
                                StrOut &= ConvertiDatoNegativoHex(TmpComp, j, False) & ","
                            Else
                                ' With DecHex set, a non-numeric text for these operands is
                                ' dropped from the line.
                                If IsNumeric(TmpComp.Data(j)) Then StrOut &= ConvertiDatoNegativoHex(TmpComp, j, False) & ","
                            End If
                        Else
                            'operatori da non mettere il # (parametri interi in funzioni di conversione da ASC -> BIN)
                            Dim FlgSnum As Boolean
                            ' For functions whose third operand type contains "SYS", that operand
                            ' is not written into the instruction. Its value is used further down
                            ' to emit the LD/OR lines for the init flags.
                            If IdFunzioni.ContainsKey(TmpComp.Indirizzo) AndAlso j = 2 AndAlso FunzioniLadder(IdFunzioni(TmpComp.Indirizzo)).Operandi(2).Contains("SYS") Then

                            Else
                                FlgSnum = True

                                'controllo per permettere sui contatori e timer l'utilizzo del parametro SYS/SIS
                                If Not Terminale.LadderInterpretato AndAlso IdFunzioni.ContainsKey(TmpComp.Indirizzo) AndAlso FunzioniLadder(IdFunzioni(TmpComp.Indirizzo)).Operandi(j) = "BIT" Then FlgSnum = False

                                ' LABEL operands are copied verbatim.
                                If IdFunzioni.ContainsKey(TmpComp.Indirizzo) AndAlso FunzioniLadder(IdFunzioni(TmpComp.Indirizzo)).Operandi(j) = "LABEL" Then

                                    StrOut &= TmpComp.Data(j) & ","

                                Else
                                    If Not IdOperandi.ContainsKey(TmpComp.Data(j)) Then

                                        'solo per i MOV INDIRETTI lascia il nome dell'operando invariato
                                        If (TmpComp.Indirizzo = "MOVIND" Or TmpComp.Indirizzo = "INDMOV") And j = 3 Then FlgSnum = False

                                        'se è una costante che non è nella "DATA" assegnata ad una variabile (costante pura)
                                        'ed è un integer lo convertiamo nel formato Hex per essere visibile pari pari
                                        If Not TmpComp.DecHex(j) Then

                                            Try

                                                ' DecHex False means the text is hex and is written
                                                ' in decimal, so "1F" gives "#31". If it does not
                                                ' parse, the text goes out unchanged.
                                                Dim StrTemp As String = ConvertiDatoNegativoHex(TmpComp, j, False)
                                                StrOut &= (If(FlgSnum, "#", String.Empty)) & StrTemp & ","

                                            Catch ex As Exception
                                                StrOut &= TmpComp.Data(j) & ","
                                            End Try

                                        Else

                                            ' Decimal numbers get "#", and negatives are turned
                                            ' into their two's complement. Non-numeric text is
                                            ' copied as is.
                                            If IsNumeric(TmpComp.Data(j)) Then
                                                StrOut &= (If(FlgSnum, "#", String.Empty)) & ConvertiDatoNegativoHex(TmpComp, j, False) & ","
                                            Else
                                                StrOut &= TmpComp.Data(j) & ","
                                            End If
                                        End If
                                    Else
                                        'se è il primo operando in comune, eseguo il puntamento (se indicato)
                                        If TmpComp.Data(j).StartsWith("DATA" & Separatore) AndAlso TmpComp.Puntatore(j) Then
                                            ' A DATA operand marked with Puntatore is written with
                                            ' "*" for indirect access.
                                            StrOut &= "*" & TmpComp.Data(j) & ","
                                        Else
                                            StrOut &= TmpComp.Data(j) & ","
                                        End If
                                    End If

                                End If

                            End If

                        End If

                        ' Symbols are collected only for known operands that have a symbolic name,
                        ' so they follow operand order but gaps are not marked.
                        If IdOperandi.ContainsKey(TmpComp.Data(j)) AndAlso ElencoOperandi(IdOperandi(TmpComp.Data(j))).Simbolico <> String.Empty Then
                            StrSimb &= ElencoOperandi(IdOperandi(TmpComp.Data(j))).Simbolico & ","
                        End If

                    End If

                Next

                ' A function with an output decides how the next contact joins: AND when FlgAND is
                ' set, a new LD otherwise.
                If IdFunzioni.ContainsKey(TmpComp.Indirizzo) AndAlso FunzioniLadder(IdFunzioni(TmpComp.Indirizzo)).FlgUscita Then FlgFirstComp = Not FunzioniLadder(IdFunzioni(TmpComp.Indirizzo)).FlgAND

                'Togli l'ultimo carattere virgola
                If StrOut.EndsWith(",") Then StrOut = StrOut.Substring(0, StrOut.Length - 1)

                If StrSimb.EndsWith(",") Then StrSimb = StrSimb.Substring(0, StrSimb.Length - 1)
                If StrSimb = ";; " Then StrSimb = String.Empty

                AggiungiLineaIstruzioni(StrOut, StrSimb)

                'ATTIVA LE FLAG PER EVENTUALI DATI INIZIALIZZA CANALI ENCODER, FAST COUNT, PID, JTD, JPA, ETC..
                If IdFunzioni.ContainsKey(TmpComp.Indirizzo) AndAlso FunzioniLadder(IdFunzioni(TmpComp.Indirizzo)).Operandi(2).Contains("SYS") Then

                    'Setta flag init risorse
                    If Not (TmpComp.Data(2) <> String.Empty AndAlso IsNumeric(TmpComp.Data(2))) Then

                    ElseIf CInt(TmpComp.Data(2)) > 0 Then
                        ' Data(2) is a bit mask: 1 selects the SYS 03 flag, 2 the 04 flag and 4
                        ' the 05 flag. The first selected flag is loaded with LD and the others
                        ' are ORed, so 5 gives an LD on 03 and then an OR on 05. Empty,
                        ' non-numeric or non-positive values emit nothing. RicavaSchemaRamo uses
                        ' the same test to mark the cell with S.
                        Dim encoder As Boolean = (CInt(TmpComp.Data(2)) And 1) > 0
                        Dim enFast As Boolean = (CInt(TmpComp.Data(2)) And 2) > 0
                        Dim enPid As Boolean = (CInt(TmpComp.Data(2)) And 4) > 0

                        ' Stays True until the first flag line is written, and picks LD over OR.
                        Dim comma As Boolean = True

                        If encoder Then
                            ' IdOperandi must contain these SYS keys, otherwise the lookup throws.
                            StrSimb = ElencoOperandi(IdOperandi("SYS" & Separatore & "03")).Simbolico
                            AggiungiLineaIstruzioni((If(comma, "LD", "OR")).PadRight(12, " ") & "SYS" & Separatore & "03", If(StrSimb <> String.Empty, ";; " & StrSimb, String.Empty))
                            comma = False
                            ' Leaves FlgFirstComp False so the next contact ANDs with this result.
                            FlgFirstComp = False
                        End If

                        If enFast Then
                            StrSimb = ElencoOperandi(IdOperandi("SYS" & Separatore & "04")).Simbolico
                            AggiungiLineaIstruzioni((If(comma, "LD", "OR")).PadRight(12, " ") & "SYS" & Separatore & "04", If(StrSimb <> String.Empty, ";; " & StrSimb, String.Empty))
                            comma = False
                            FlgFirstComp = False
                        End If

                        If enPid Then
                            StrSimb = ElencoOperandi(IdOperandi("SYS" & Separatore & "05")).Simbolico
                            AggiungiLineaIstruzioni((If(comma, "LD", "OR")).PadRight(12, " ") & "SYS" & Separatore & "05", If(StrSimb <> String.Empty, ";; " & StrSimb, String.Empty))
                            comma = False
                            FlgFirstComp = False
                        End If
                    End If
                End If
        End Select
    End Sub

    'converte un dato int 16 in un numero negativo sotto forma di HEX
    Private Function ConvertiDatoNegativoHex(ByVal TmpComp As StrutturaComponente, ByVal i As Integer, ByVal FlgTIMCNT As Boolean) As String
        ' Returns decimal text. A leading "-" takes the magnitude (read as hex when DecHex is
        ' False) and returns its two's complement. That is 16 bits for timers, counters and most
        ' operands, and 32 bits when the operand type contains CONST_L. Examples: "-1" gives
        ' 65535, "-10" in hex gives 65520, and "-1" as CONST_L gives 4294967295. Non-negative hex
        ' "1F" gives "31", and non-negative decimal text is returned unchanged. Text that does not
        ' parse throws FormatException, which the function-box code catches to fall back to the
        ' raw text.
        Dim StrTemp As String = String.Empty
        Dim iHex_Unsigned, iHex_Signed As Int64
        If TmpComp.Data(i).StartsWith("-") Then

            iHex_Unsigned = 0
            If Not TmpComp.DecHex(i) Then
                iHex_Unsigned = Convert.ToInt64(TmpComp.Data(i).Substring(1), 16)
            Else
                iHex_Unsigned = Convert.ToInt64(TmpComp.Data(i).Substring(1))
            End If

            'se non è un timer o contatore (il valore va ritornato nel formato a 16 bit)
            If Not FlgTIMCNT Then

                ' When FlgTIMCNT is False, IdFunzioni must contain TmpComp.Indirizzo or the lookup
                ' throws.
                iHex_Signed = If(FunzioniLadder(IdFunzioni(TmpComp.Indirizzo)).Operandi(i).Contains("CONST_L"), 4294967295L, 65535L) + 1 - iHex_Unsigned
                StrTemp = iHex_Signed.ToString

            Else
                iHex_Signed = 65536 - iHex_Unsigned
                StrTemp = iHex_Signed.ToString

            End If

        Else
            If Not TmpComp.DecHex(i) Then
                iHex_Signed = Convert.ToInt64(TmpComp.Data(i), 16)
                StrTemp = iHex_Signed.ToString
            Else
                StrTemp = TmpComp.Data(i)
            End If
        End If

        Return StrTemp
    End Function

    'Funzione che controlla e aggiunge le linee di istruzione sui tipi di dato DATA e di sistema diversi
    'analizza inoltre i casi di linea la dove contiene un simbolEditor Operandi di DATA assegnato o uno di sistema
    Public Sub AggiungiLineaIstruzioni(ByVal Str_Istr As String, ByVal Str_Simb As String)

        'aggiunge al nome operando il numero di Function Block
        If FlgFunctionBlock >= 0 Then
            ' Every compiled line passes here. Inside an FB body, each formal variable found in
            ' the line is replaced by the actual operand at the same position: the n-th INPUT
            ' variable by ElencoInpFB(n), and the n-th other variable by ElencoOutFB(n).
            ' EstraiInpOutFB(CompFB) runs again for every line.
            EstraiInpOutFB(CompFB)
            'aggiunta del numero di Function Block (es.INPUT0001, OUTPUT0001)
            Dim x1 As Integer = 0   '(0...n)
            Dim x2 As Integer = 0   '(0...n)
            For i As Integer = 0 To (FunctionBlock(FlgFunctionBlock).ElencoVarFB.Count - 1)
                If Str_Istr.Contains(FunctionBlock(FlgFunctionBlock).ElencoVarFB(i).Operando) Then
                    If FunctionBlock(FlgFunctionBlock).ElencoVarFB(i).Tipo = "INPUT" Then
                        Str_Istr = Str_Istr.Replace(FunctionBlock(FlgFunctionBlock).ElencoVarFB(i).Operando, ElencoInpFB(x1))
                    Else
                        Str_Istr = Str_Istr.Replace(FunctionBlock(FlgFunctionBlock).ElencoVarFB(i).Operando, ElencoOutFB(x2))
                    End If
                End If
                ' Both counters advance for every declared variable, found or not, so the mapping
                ' follows declaration order.
                If FunctionBlock(FlgFunctionBlock).ElencoVarFB(i).Tipo = "INPUT" Then x1 += 1 Else x2 += 1
            Next
        End If

        'Dopo la scrittura delle direttive END si aggiungono in coda le risorse inizializzate dalle funzioni o dalle varie tabelle di sistema
        If Str_Istr = "END" & Space(9) Then RisorseAttive_DATA()

        Elenco_Istruzioni.Add(Str_Istr)
        Elenco_Istru_Simb.Add(Str_Simb)


        ' The SYS flag lines follow right after the header "SBR" plus 9 spaces plus "INITIALIZE".
        If Str_Istr = "SBR" & Space(9) & "INITIALIZE" Then RisorseAttive_SYS()
    End Sub

    'in questa funzione aggiunge le RISORSE da attivare all'interno del Ladder Editor per gestire le funzioni di Counter Read e Start Speed Profile
    'Aggiunta delle istruzioni se ci sono delle risorse da attivare e che si trovino all'interno del regitro DATA
    Private Sub RisorseAttive_DATA()

        ' RisorseAttive_DATA and RisorseAttive_SYS add to both lists directly, so their lines skip
        ' FB renaming and cannot trigger each other again. Every address they use must be a key of
        ' IdOperandi.
        Dim Indirizzo As String = String.Empty

        For Chi As Integer = 0 To Encoders.Count - 1
            If Encoders(Chi).EnaChEnco Then

                For ct As Integer = 0 To 1
                    Indirizzo = TrovaValIniDATA_ENCO(ct, Chi)

                    ' A move is written only when the configured value differs from the default
                    ' address. A value that is not a DATA register is written as an immediate with
                    ' "#".
                    If Encoders(Chi).Field(ct) <> Indirizzo Then
                        Elenco_Istruzioni.Add("#LMOV" & Space(7) & Indirizzo & "," & If(Not Encoders(Chi).Field(ct).Contains("DATA"), "#", String.Empty) & Encoders(Chi).Field(ct))
                        Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)
                    End If

                Next
            End If
        Next

        For Chi As Integer = 0 To CanaliPID.Count - 1
            If CanaliPID(Chi).EnaChPid Then

                For ct As Integer = 0 To 8
                    Indirizzo = TrovaValIniDATA_PID(ct, Chi)

                    If CanaliPID(Chi).Field(ct) <> Indirizzo Then
                        ' Fields 0 and 7 are written with the address first; all other fields are
                        ' written with the value first.
                        If ct = 0 OrElse ct = 7 Then
                            Elenco_Istruzioni.Add("#MOV" & Space(8) & Indirizzo & "," & If(Not CanaliPID(Chi).Field(ct).Contains("DATA"), "#", String.Empty) & CanaliPID(Chi).Field(ct))
                        Else
                            Elenco_Istruzioni.Add("#MOV" & Space(8) & If(Not CanaliPID(Chi).Field(ct).Contains("DATA"), "#", String.Empty) & CanaliPID(Chi).Field(ct) & "," & Indirizzo)
                        End If

                        Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)
                    End If
                Next
            End If
        Next
    End Sub

    'Aggiunta delle istruzioni se ci sono delle risorse di sistema da attivare e che si trovino all'interno delle costanti passate alle istruzioni
    Private Sub RisorseAttive_SYS()

        Dim Indirizzo As String = String.Empty

        For Chi As Integer = 0 To Encoders.Count - 1
            If Encoders(Chi).EnaChEnco Then
                ' MonoBidi chooses between SYS init flag 0 and flag 1 of the channel.
                If Encoders(Chi).MonoBidi Then
                    Indirizzo = TrovaValIniSYS_ENCO(0, Chi)
                Else
                    Indirizzo = TrovaValIniSYS_ENCO(1, Chi)
                End If

                Elenco_Istruzioni.Add("#SET" & Space(8) & Indirizzo)
                Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)
            End If
        Next

        For Chi As Integer = 0 To CanaliPID.Count - 1
            Indirizzo = TrovaValIniSYS_PID(0, Chi)
            If CanaliPID(Chi).EnaChPid Then

                'Setta flag init risorse
                Elenco_Istruzioni.Add("#SET" & Space(8) & Indirizzo)
                Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)

                Indirizzo = TrovaValIniSYS_PID(1, Chi)
                If CanaliPID(Chi).RegTemp Then
                    Elenco_Istruzioni.Add("#SET" & Space(8) & Indirizzo)
                    Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)
                End If

                'Setta flag init risorse
                Indirizzo = TrovaValIniSYS_PID(2, Chi)
                ' On CanOpen or ARM terminals EnaActDAC is cleared before it is read, so the DAC
                ' flag is never set there.
                If Terminale.CanOpen Or Terminale.Microprocessore.Contains("ARM") Then
                    CanaliPID(Chi).EnaActDAC = False
                End If
                If CanaliPID(Chi).EnaActDAC Then
                    Elenco_Istruzioni.Add("#SET" & Space(8) & Indirizzo)
                    Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)
                End If
            End If
        Next

        If Terminale.Ena_RTC Then
            Indirizzo = "SYS_18"
            Elenco_Istruzioni.Add("#SET" & Space(8) & Indirizzo)
            Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)
        End If

        If Terminale.Ena_ANA Then
            Indirizzo = "SYS_19"
            Elenco_Istruzioni.Add("#SET" & Space(8) & Indirizzo)
            Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)
        End If

        ' The RTC and analog flags above are set for every terminal. The week program flag below
        ' is set only when none of these conditions holds.
        If Terminale.Microprocessore.Contains("ARM") OrElse Terminale.CanOpen OrElse Terminale.Micro36109 OrElse Terminale.Versione_D Then Exit Sub

        'Solo abilitazione determinati tipi di terminale e versioni del plc
        If Terminale.Ena_WeekProgs Then
            Indirizzo = "SYS_79"
            Elenco_Istruzioni.Add("#SET" & Space(8) & Indirizzo)
            Elenco_Istru_Simb.Add(ElencoOperandi(IdOperandi(Indirizzo)).Simbolico)
        End If
    End Sub

    'funzione che ricava lo schema di un ramo sulla base dei componenti presi dal network
    'questa funzione RICAVA lo schema scheletro privo di indirizzo che va poi inserito manualmente nell'unico possibile file testo
    Public Sub RicavaSchemaRamo(ByVal SV As Integer, ByVal n As Integer, ByVal IniCheck As Integer, ByVal EndCheck As Integer)

        ' Builds RamoStrumenti, Componenti_Ramo and TipoStrumenti for rows IniCheck to EndCheck.
        ' SV 2 reads Network(n) and any other value reads FunctionBlock(n). Component ids are two
        ' digits, so a group must hold at most 100 ids.
        Dim IntStartCheck As Integer = 0
        Dim TmpComp As StrutturaComponente
        Dim j As Integer
        Dim Cnt1CompBar As Integer = 0
        Dim IdOrRif As Integer = 0
        Dim ColFine As Integer = 0
        Dim FlgAddRamo As Boolean = True
        ' FlgRicerca(k) marks row k as already merged, or as to be stripped in the cleanup below.
        Dim FlgRicerca As New List(Of Boolean)
        FlgRicerca.Clear()

        'analizza gli incroci bar
        RamoStrumenti = New List(Of String)
        RamoStrumenti.Clear()

        'Lista dei componenti ramo
        Componenti_Ramo = New Dictionary(Of String, String)
        Componenti_Ramo.Clear()

        IdRamo = 0

        For i As Integer = IniCheck To EndCheck

            Dim FlgSingleRam3 As Boolean = True
            Dim DimX As Integer = If(SV = 2, Network(n).Dimensione_X, FunctionBlock(n).Dimensione_X)
            Dim DimY As Integer = If(SV = 2, Network(n).Dimensione_Y, FunctionBlock(n).Dimensione_Y)

            'Controlla tutta la riga (non abbiamo incontrato un #)
            For w As Integer = 0 To DimX - 1
                TmpComp = If(SV = 2, Network(n).Componenti(i)(w), FunctionBlock(n).Componenti(i)(w))

                ' Rows made only of BitMap 1 and 44 cells get no entry.
                If TmpComp.BitMap <> 1 And TmpComp.BitMap <> 44 Then
                    FlgSingleRam3 = False '31
                    Exit For
                End If
            Next

            If Not FlgSingleRam3 Then 'lascia pareti laterali e BLOCK e CLOCK
                'Questa lista aggiunge rami al Ladder ogni RUNG

                'seguente lista variabile a ripetizione
                RamoStrumenti.Add(String.Empty)
                FlgRicerca.Add(False)

                'a true finché nella riga non viene aggiunto alcun componente ramo
                FlgAddRamo = True

                IdOrRif = 0
                IntStartCheck = i
                For j = 0 To (DimX - 1)

                    If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

                    Dim flg30 As Boolean = True
                    For y As Integer = IniCheck To EndCheck
                        TmpComp = If(SV = 2, Network(n).Componenti(y)(j), FunctionBlock(n).Componenti(y)(j))
                        ' A column that is BitMap 1 or 30 in every row of the group is skipped
                        ' entirely.
                        If TmpComp.BitMap <> 1 And TmpComp.BitMap <> 30 Then
                            flg30 = False   'non metto il 30 condividi BAR
                            Exit For
                        End If
                    Next

                    If Not flg30 Then 'Devi mettere il 30 nello schema

                        'start switch case X ogni componente devono essere aggiunti i contatti attivi Left, Right, Top Bottom ai componenti possibili
                        TmpComp = If(SV = 2, Network(n).Componenti(i)(j), FunctionBlock(n).Componenti(i)(j)) 'tolgo multiramo non interferenza

                        'Abbiamo sicuramente un contatto e se non è un link
                        If TmpComp.BitMap <> 1 And TmpComp.CasellaFunzione <> 3 And TmpComp.CasellaFunzione <> 4 Then

                            'Conta quanti contatti sono abilitati
                            Cnt1CompBar = 0
                            ' Cnt1CompBar counts the connected sides. A contact with exactly 2 is
                            ' in series; more means a branch point.
                            If TmpComp.Contact_Left Then Cnt1CompBar += 1
                            If TmpComp.Contact_Right Then Cnt1CompBar += 1
                            If TmpComp.Contact_Top Then Cnt1CompBar += 1
                            If TmpComp.Contact_Bottom Then Cnt1CompBar += 1

                            'a true se il componente è mascherato
                            Dim FlgMasc As Boolean = False
                            ' Masked contacts count only as crossings, while output-type cells are
                            ' placed even when masked.
                            If TmpComp.Mascherato Then
                                Select Case TmpComp.Strumento
                                    Case 3, 4, 6, 7, 8, 13
                                        FlgMasc = False
                                    Case Else
                                        FlgMasc = True
                                End Select
                            End If

                            If Not FlgMasc Then
                                Select Case TmpComp.Strumento

                                    Case 1, 2      '" BAR "

                                        AggiungiCodiceIncrocio(SV, n, Cnt1CompBar, i, j)

                                        ' IdOrRif counts contacts since the last output; a branch
                                        ' point restarts it at 1.
                                        If Cnt1CompBar > 2 Then IdOrRif = 1 Else IdOrRif += 1

                                        RamoStrumenti(RamoStrumenti.Count - 1) &= "C" & IdRamo.ToString.PadLeft(2, "0") & ","

                                        ' Contacts in series to the right, with BitMap 30 wires
                                        ' between them, merge into this one C token, and ColFine
                                        ' is the last merged contact. Example: contacts in series
                                        ' at columns 2, 3 and 4 give one component
                                        ' "...-00002-00004", and the scan continues after column
                                        ' 4.
                                        ColFine = j      'la barra è suscettibile di essere estesa verso dx in caso di OR successivo
                                        If IdOrRif >= 1 And j < DimX - 1 Then
                                            Dim x As Integer = j
                                            Do
                                                Cnt1CompBar = 0
                                                If SV = 2 Then
                                                    TmpComp = Network(n).Componenti(i)(x + 1)
                                                Else
                                                    TmpComp = FunctionBlock(n).Componenti(i)(x + 1)
                                                End If
                                                If TmpComp.Contact_Left Then Cnt1CompBar += 1
                                                If TmpComp.Contact_Right Then Cnt1CompBar += 1
                                                If TmpComp.Contact_Top Then Cnt1CompBar += 1
                                                If TmpComp.Contact_Bottom Then Cnt1CompBar += 1

                                                If ((TmpComp.Strumento = 1 Or TmpComp.Strumento = 2) And Cnt1CompBar = 2) Then
                                                    x += 1
                                                    ColFine = x
                                                ElseIf TmpComp.BitMap = 30 And Cnt1CompBar = 2 Then
                                                    x += 1
                                                Else
                                                    Exit Do
                                                End If
                                            Loop While x < DimX - 1
                                        End If

                                        'Inserisci componente ramo nella lista
                                        Componenti_Ramo.Add(IdRamo.ToString.PadLeft(2, "0"), i.ToString.PadLeft(5, "0") & "-" & IntStartCheck.ToString.PadLeft(5, "0") & "-" & j.ToString.PadLeft(5, "0") & "-" & ColFine.ToString.PadLeft(5, "0"))

                                        'la barra è suscettibile di essere estesa verso dx in caso di OR successivo
                                        j = ColFine
                                        ' Ids are taken in scan order, and Componenti_Ramo.Add
                                        ' throws on a repeated id.
                                        IdRamo += 1
                                        FlgAddRamo = False

                                    Case 3, 4, 6, 7, 8, 13 '(* Bobina *)    '(* Bobina Negata *)    '(* Funzione *)   '(* Timer *)    '(* Contatore *)    '(* Function Block *)

                                        AggiungiCodiceIncrocio(SV, n, Cnt1CompBar, i, j)

                                        'riportare nel codice logico la chiamata ad una subroutine linguaggio strutturato 
                                        'frattanto tutto uguale ad un riquadro di istruzioni di Move

                                        'forzatura bobina centrale in presenza di una jump ad altra subroutine
                                        Dim FlgCBR As Boolean = False
                                        ' This mirrors the test in CompilaComponente: a SYS mask
                                        ' with bit 1, 2 or 4 set marks the output S. A non-numeric
                                        ' Data(2) sets Gestlabel to 1, and AndAlso then skips the
                                        ' CInt.
                                        If IdFunzioni.ContainsKey(TmpComp.Indirizzo) AndAlso FunzioniLadder(IdFunzioni(TmpComp.Indirizzo)).Operandi(2).Contains("SYS") Then
                                            Dim Gestlabel As Integer
                                            If TmpComp.Data(2) <> String.Empty AndAlso IsNumeric(TmpComp.Data(2)) Then
                                                Gestlabel = 0
                                            Else
                                                Gestlabel = 1
                                            End If

                                            If Gestlabel = 0 AndAlso CInt(TmpComp.Data(2)) > 0 Then
                                                Dim encoder As Boolean = (CInt(TmpComp.Data(2)) And 1) > 0
                                                Dim enFast As Boolean = (CInt(TmpComp.Data(2)) And 2) > 0
                                                Dim enPid As Boolean = (CInt(TmpComp.Data(2)) And 4) > 0

                                                If encoder Or enFast Or enPid Then
                                                    RamoStrumenti(RamoStrumenti.Count - 1) &= "S" & IdRamo.ToString.PadLeft(2, "0") & ","
                                                    FlgCBR = True
                                                End If
                                            End If
                                        End If

                                        If Not FlgCBR Then
                                            RamoStrumenti(RamoStrumenti.Count - 1) &= "U" & IdRamo.ToString.PadLeft(2, "0") & ","
                                        End If

                                        'Aggiungi componente ramo nella lista
                                        Componenti_Ramo.Add(IdRamo.ToString.PadLeft(2, "0"), i.ToString.PadLeft(5, "0") & "-" & IntStartCheck.ToString.PadLeft(5, "0") & "-" & j.ToString.PadLeft(5, "0") & "-" & j.ToString.PadLeft(5, "0"))
                                        ' Outputs keep a single column in their coordinates.
                                        IdRamo += 1
                                        FlgAddRamo = False
                                        IdOrRif = 0

                                        'tale codice è in comune anche a Function Block altrimenti errore con composizione ultimo ramo
                                        If StrLadder_4_Caselle(TmpComp.Strumento) Then j += 1

                                        'elimina il ramo precedente inutile se non incrocia con un U prima della barra
                                        'due criteri per l'erasing del componente_ramo: l'indirizzo aperto di ingresso deve aver prsente un U 
                                        'e i componenti stessi deve essere verticalmente allineati

                                        '!non tenere conto dell'eliminazione di un RRAMMO PIU' A DESTRA!
                                        'NON ELIMINARE TROPPI RAMI PARALLELI IN FILA CHE NON INCROCIANO U

                                        If RamoStrumenti.Count > 1 Then
                                            ' Walks back over rows already flagged, looking for
                                            ' one that ends in a 032 or 034 crossing before a U.
                                            ' An unflagged row without that ending stops the
                                            ' search. Each token is 4 characters, so the last 8
                                            ' hold one crossing code and one U, e.g. "032,U05,".
                                            Dim MemR As Integer = RamoStrumenti.Count - 2
                                            Dim Sortie As Boolean = False
                                            Do
                                                Dim Str5 As String = String.Empty
                                                If RamoStrumenti(MemR).Length >= 8 Then Str5 = RamoStrumenti(MemR).Substring(RamoStrumenti(MemR).Length - 8)

                                                If Str5.Contains("032,U") Or Str5.Contains("034,U") Then Sortie = True : Exit Do

                                                'questa condizione blocca la ricerca della sequenza di cancellamento rami
                                                'tipo: ramo verticale lungo e poi si incrocia un U
                                                If FlgRicerca(MemR) Then

                                                Else
                                                    Sortie = False
                                                    Exit Do
                                                End If
                                                MemR -= 1
                                            Loop While MemR >= 0
                                            If Sortie AndAlso RamoStrumenti(MemR).Length >= 8 Then
                                                Dim Str1 As String = RamoStrumenti(MemR).Substring(RamoStrumenti(MemR).Length - 8)

                                                If (Str1.Contains("032,U") Or Str1.Contains("034,U")) AndAlso RamoStrumenti(RamoStrumenti.Count - 1).Length >= 8 Then

                                                    ' This is the two-digit id of the earlier output,
                                                    ' "05" in "032,U05,".
                                                    Dim StrComp As String = Str1.Substring(Str1.Length - 3, 2)

                                                    'Ricava le coordinate dei componenti
                                                    RicavaCoordinateComponenteRamo(StrComp)

                                                    Str1 = RamoStrumenti(RamoStrumenti.Count - 1).Substring(RamoStrumenti(RamoStrumenti.Count - 1).Length - 8)

                                                    ' If the current row ends in 031, 033, 035 or 036
                                                    ' before its U, that output is folded into the
                                                    ' earlier one. The coordinates are widened to cover
                                                    ' both, the last 8 characters are cut from the
                                                    ' current row, and its id is removed.
                                                    If Str1.Contains("031,U") Or Str1.Contains("033,U") Or Str1.Contains("035,U") Or Str1.Contains("036,U") Then

                                                        AggiornaCoordinateComponenteRamo(Str1.Substring(Str1.Length - 3, 2))

                                                        RamoStrumenti(RamoStrumenti.Count - 1) = RamoStrumenti(RamoStrumenti.Count - 1).Substring(0, RamoStrumenti(RamoStrumenti.Count - 1).Length - 8)

                                                        'Se trova il ramo da cancellare ne resetta il flag per renderlo non più valido
                                                        'Resetta flag ramo ricerca per abilitare ripetute ricerche successive

                                                        FlgRicerca(MemR) = True

                                                        'Se c'è un simbolo di incrocio verticale con ramo precedente allora
                                                        'questo è cancellato non il precedente
                                                        If Str1.Contains("033,U") Or Str1.Contains("036,U") Then FlgRicerca(RamoStrumenti.Count - 1) = True

                                                        ' The removed id is the last one added, so
                                                        ' decrementing IdRamo frees exactly that one for
                                                        ' reuse.
                                                        IdRamo -= 1
                                                        Componenti_Ramo.Remove(IdRamo.ToString.PadLeft(2, "0"))
                                                        Componenti_Ramo(StrComp.ToString.PadLeft(2, "0")) = IniRow.ToString.PadLeft(5, "0") & "-" & FinRow.ToString.PadLeft(5, "0") & "-" & IniCol.ToString.PadLeft(5, "0") & "-" & FinCol.ToString.PadLeft(5, "0")
                                                    End If
                                                End If
                                            End If
                                        End If

                                    Case Else
                                        IdOrRif = 0
                                        'altri tipi di bares

                                        AggiungiCodiceIncrocio(SV, n, Cnt1CompBar, i, j)

                                End Select
                            Else
                                IdOrRif = 0

                                AggiungiCodiceIncrocio(SV, n, Cnt1CompBar, i, j)
                            End If
                        End If

                    End If
                Next

                If FlgAddRamo Then RamoStrumenti.RemoveAt(RamoStrumenti.Count - 1)
                i = IntStartCheck
            End If
        Next

        'Concatena tutto il ramo componente rami singola mente
        'Cancella i componenti ramo non autorizzati a restare nella lista
        Dim h As Integer
        ' Flagged rows lose their trailing 032 or 034 code and keep the U token, so "C00,034,U01,"
        ' becomes "C00,U01,". Rows left empty are removed. The loop runs backwards so RemoveAt
        ' does not shift rows not yet visited.
        For h = RamoStrumenti.Count - 1 To 0 Step -1
            If FlgRicerca(h) Then

                Dim StrRic As String = String.Empty
                Dim PosRic As Integer = 0
                If RamoStrumenti(h).Length >= 8 Then StrRic = RamoStrumenti(h).Substring(RamoStrumenti(h).Length - 8)

                'Se trova il ramo da cancellare ne resetta il flag per renderlo non più valido
                If StrRic.Contains("032,U") Then
                    PosRic = RamoStrumenti(h).LastIndexOf("032,U")
                    RamoStrumenti(h) = RamoStrumenti(h).Substring(0, PosRic) & RamoStrumenti(h).Substring(PosRic + 4)

                End If
                If StrRic.Contains("034,U") Then
                    PosRic = RamoStrumenti(h).LastIndexOf("034,U")
                    RamoStrumenti(h) = RamoStrumenti(h).Substring(0, PosRic) & RamoStrumenti(h).Substring(PosRic + 4)

                End If

            End If

            If RamoStrumenti(h) = String.Empty Then RamoStrumenti.RemoveAt(h)
        Next

        'Duplica i ramificatori solo allo scopo di ricercare le incongruità di codice errato
        TipoStrumenti = New List(Of String)
        TipoStrumenti.Clear()
        For y As Integer = 0 To RamoStrumenti.Count - 1
            'copia di tutti i rami strumenti da RamoStrumenti a TipoStrumenti
            TipoStrumenti.Add(RamoStrumenti(y))
            For y1 As Integer = 0 To TipoStrumenti(y).Count - 1
                'moltiplica ramificazioni C, U, S su TipoStrumenti
                If TipoStrumenti(y).Substring(y1, 1) = "C" Then TipoStrumenti(y) = TipoStrumenti(y).Substring(0, y1) & "CCC" & TipoStrumenti(y).Substring(y1 + 3) : y1 += 3
                If TipoStrumenti(y).Substring(y1, 1) = "U" Then TipoStrumenti(y) = TipoStrumenti(y).Substring(0, y1) & "UUU" & TipoStrumenti(y).Substring(y1 + 3) : y1 += 3
                If TipoStrumenti(y).Substring(y1, 1) = "S" Then TipoStrumenti(y) = TipoStrumenti(y).Substring(0, y1) & "SSS" & TipoStrumenti(y).Substring(y1 + 3) : y1 += 3
            Next
        Next

        ' Adjacent rows with the same shape and at most one C, U or S token are merged. Each
        ' component of row y is widened to cover the one at the same place in row y+1, then row
        ' y+1 is dropped and y is checked again.
        If RamoStrumenti.Count > 2 Then
            For y As Integer = 0 To TipoStrumenti.Count - 2

                'scansiona le ridondanze tali da arrivare ad un errore ramo su RamoStrumenti
                If y >= TipoStrumenti.Count - 1 Then
                    Exit Sub
                End If
                Dim Cnt4 As Integer = 0
                For y1 As Integer = 0 To TipoStrumenti(y).Length - 3
                    If TipoStrumenti(y).Substring(y1, 3) = "CCC" OrElse TipoStrumenti(y).Substring(y1, 3) = "UUU" OrElse TipoStrumenti(y).Substring(y1, 3) = "SSS" Then
                        Cnt4 += 1
                        y1 += 2
                    End If
                Next
                If TipoStrumenti(y) = TipoStrumenti(y + 1) AndAlso Cnt4 < 2 Then
                    Dim StrComp As String
                    For y1 As Integer = 0 To RamoStrumenti(y).Count - 1
                        If RamoStrumenti(y).Substring(y1, 1) = "C" Or RamoStrumenti(y).Substring(y1, 1) = "U" Or RamoStrumenti(y).Substring(y1, 1) = "S" Then

                            'Ricava le coordinate del componente
                            StrComp = RamoStrumenti(y).Substring(y1 + 1, 2)
                            RicavaCoordinateComponenteRamo(StrComp)

                            'Coordinate diverse tengono conto di nuovo dell'ultimo ramo
                            AggiornaCoordinateComponenteRamo(RamoStrumenti(y + 1).Substring(y1 + 1, 2))

                            'Aggiorna lista componenti ramo
                            Componenti_Ramo(StrComp.ToString.PadLeft(2, "0")) = IniRow.ToString.PadLeft(5, "0") & "-" & FinRow.ToString.PadLeft(5, "0") & "-" & IniCol.ToString.PadLeft(5, "0") & "-" & FinCol.ToString.PadLeft(5, "0")
                            y1 += 3
                        End If
                    Next

                    RamoStrumenti.RemoveAt(y + 1)
                    TipoStrumenti.RemoveAt(y + 1)
                    y -= 1
                End If
            Next
        End If

    End Sub

    'Legge dalla lista Componente_Ramo le coordinate assolute
    'dei componenti presenti nel ramo
    Private Sub RicavaCoordinateComponenteRamo(ByVal NumComp As String)

        'Ricava le coordinate del componente componente
        IniRow = CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(0, 5))
        ' NumComp is used as a position in Componenti_Ramo.Values, not as a key. The offsets 0, 6,
        ' 12 and 18 follow the "rrrrr-rrrrr-ccccc-ccccc" layout.
        FinRow = CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(6, 5))
        IniCol = CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(12, 5))
        FinCol = CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(18, 5))

    End Sub

    'Legge dalla lista Componente_Ramo le coordinate assolute dei componenti
    'presenti nel ramo e le aggiorna se trova nuove possibili coordinate estreme
    Private Sub AggiornaCoordinateComponenteRamo(ByVal NumComp As String)

        'Coordinate diverse tengono conto di nuovo dell'ultimo ramo
        If IniRow > CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(0, 5)) Then
            ' Keeps the smallest start and the largest end, so both components end up in one
            ' bounding box.
            IniRow = CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(0, 5))
        End If
        If FinRow < CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(6, 5)) Then
            FinRow = CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(6, 5))
        End If
        If IniCol > CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(12, 5)) Then
            IniCol = CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(12, 5))
        End If
        If FinCol < CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(18, 5)) Then
            FinCol = CInt(Componenti_Ramo.Values(CInt(NumComp)).Substring(18, 5))
        End If

    End Sub

    'Funzione che in base al contatore del flag prende la giusta icona per aggiungere un incrocio (,) alla lista
    Private Sub AggiungiCodiceIncrocio(ByVal SV As Integer, ByVal n As Integer, ByVal CntFlag As Integer, ByVal r As Integer, ByVal c As Integer)

        ' An output cell needs one connected side, and its right side is taken as connected; other
        ' cells need two. Code 030 is never stored. The code is padded to three digits, so 31
        ' becomes "031".
        Dim TmpComp As StrutturaComponente = If(SV = 2, Network(n).Componenti(r)(c), FunctionBlock(n).Componenti(r)(c))
        Dim CodInc As String = String.Empty

        'Aggiunge la giusta icona per l'incrocio
        Dim ValIncrocio As Integer
        Select Case TmpComp.Strumento

            Case 3, 4, 6, 7, 8, 13
                If CntFlag >= 1 Then
                    ValIncrocio = SceltaCompV_BAR_OTHERS(TmpComp.Contact_Left, True, TmpComp.Contact_Top, TmpComp.Contact_Bottom)
                    CodInc = ValIncrocio.ToString.PadLeft(3, "0")
                End If

            Case Else
                If CntFlag >= 2 Then
                    ValIncrocio = SceltaCompV_BAR_OTHERS(TmpComp.Contact_Left, TmpComp.Contact_Right, TmpComp.Contact_Top, TmpComp.Contact_Bottom)
                    CodInc = ValIncrocio.ToString.PadLeft(3, "0")
                End If

        End Select

        If Not CodInc = "030" Then
            RamoStrumenti(RamoStrumenti.Count - 1) &= CodInc & ","
        End If

    End Sub

    'Funzione che data una situazione di rami (in questo caso stiamo cercando solo file dei TipoStrumenti),
    'apre il file .ASM relativo e lo inserisce a parlta nella sua forma compilata nell'OPERAND di ingresso
    'l'idea è di poter popolre ALL'INGRESSO UN NUOVO VETTORE COMPLETO DI ISTRUZIONI COMPILATE
    Public Function ApriFileRamiLadder(ByVal SV As Integer, ByVal n As Integer, ByVal IniCheck As Integer, ByVal EndCheck As Integer) As Boolean

        ' Finds the pattern that matches TipoStrumenti and emits its instructions. When there is
        ' nothing to match, the result is success.
        If TipoStrumenti.Count <= 0 Then Return True

        Dim NomeFileRam As String = String.Empty
        ' The special file is chosen for the shapes CercaRamoErrorePOPnoPUSH accepts. Otherwise
        ' the row count picks the file: 3 rows use RamiLad03.cfg, and 16 or more rows share
        ' RamiLad16.cfg.
        If CercaRamoErrorePOPnoPUSH() Then
            NomeFileRam = "\Resources\Rami_Lad\RamiLadSpecial.cfg"
        Else
            If TipoStrumenti.Count < 16 Then
                NomeFileRam = "\Resources\Rami_Lad\RamiLad" & TipoStrumenti.Count.ToString.PadLeft(2, "0") & ".cfg"
            Else
                NomeFileRam = "\Resources\Rami_Lad\RamiLad16.cfg"
            End If
        End If

        'in questo caso passiamo in input Network o FunctionBlock oppure no
        'apri file dei rami di prova
        If Not File.Exists(WorkDirectory & NomeFileRam) Then
            MsgCompila = ResourcesLang(109) & WorkDirectory & "\" & NomeFileRam & " " & ResourcesLang(110)
            TitCompila = ResourcesLang(111)
            FlgOK = False
            FlgClose = True
            Return False
        End If

        ' The reader is opened outside the Try, so if it cannot be opened the exception reaches
        ' the caller.
        Dim FileRam As New System.IO.StreamReader(WorkDirectory & "\" & NomeFileRam, System.Text.Encoding.UTF8)

        ' Reading state: 0 looks for a "Ramo " header, 1 compares the following lines with
        ' TipoStrumenti in order, and 2 emits the section up to a line starting with "-----".
        ' Empty lines are skipped.
        Dim i As Byte = 0      'sezioni del file di compilazione
        IdRamo = 0

        'non attivare questa sezione se si vuole bloccare la compilazione
        Try
            Do While Not FileRam.EndOfStream
                Dim Linea As String = FileRam.ReadLine
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
                If Linea.Length > 0 Then

                    Select Case i
                        Case 0
                            'cerca fra le prime linee delle etichette Ramo
                            'definisci inizializzatori di stato (FlgRun FlgTerzoRamoASM...)
                            IdRamo = 0
                            If Linea.Length >= 5 AndAlso Linea.StartsWith("Ramo ") Then i = 1

                        Case 1
                            If TipoStrumenti(IdRamo) = Linea Then 'se rami uguali
                                If TipoStrumenti.Count = 1 Then
                                    i = 2
                                Else
                                    Do
                                        Linea = FileRam.ReadLine
                                        IdRamo += 1
                                    Loop While IdRamo < TipoStrumenti.Count - 1 AndAlso TipoStrumenti(IdRamo) = Linea

                                    ' Nothing as a Byte is 0, so a mismatch goes back to looking
                                    ' for the next header.
                                    i = If(IdRamo = TipoStrumenti.Count - 1 And TipoStrumenti(IdRamo) = Linea, 2, Nothing)
                                End If
                            Else
                                i = Nothing
                            End If

                        Case 2
                            Do While Not FileRam.EndOfStream

                                If Linea.StartsWith("-----") Then Exit Do

                                'riconosce il FINE CONDIZIONI ramo e inizia a copiare le istruzioni su Elenco_Istruzioni(con simbolEditor Operandi se trovato)

                                If Linea = "ANDLD" Or Linea = "ORLD" Then
                                    If Not Terminale.LadderInterpretato Then
                                        If Linea = "ANDLD" Then Linea = "AND_LD"
                                        If Linea = "ORLD" Then Linea = "OR_LD"
                                    End If
                                    AggiungiLineaIstruzioni(Linea, String.Empty)

                                Else
                                    Dim NumComp As String = "00"
                                    ' An instruction line is "<op> ... nn". nn counts C, U and S
                                    ' tokens over all rows of RamoStrumenti in order from 00, and
                                    ' <op> is the text before the first space. A line without a
                                    ' space makes Substring throw. If nn is past the last token,
                                    ' component "00" is used.
                                    Dim NumLin As Integer = CInt(Linea.Substring(Linea.Length - 2, 2))
                                    Dim MemPos As Integer = -1
                                    Dim FlgFinito As Boolean = False

                                    'ritorna il numero di componente da decodificare legato fra coordinata assoluta e coordinata relativa
                                    For z As Integer = 0 To RamoStrumenti.Count - 1
                                        For k As Integer = 0 To RamoStrumenti(z).Count - 1
                                            If RamoStrumenti(z).Substring(k, 1) = "C" Or RamoStrumenti(z).Substring(k, 1) = "U" Or RamoStrumenti(z).Substring(k, 1) = "S" Then
                                                MemPos += 1

                                                If MemPos = NumLin Then

                                                    'cerca dal componente che h Ramo Strumenti e ritorna il suo numero
                                                    NumComp = RamoStrumenti(z).Substring(k + 1, 2)

                                                    FlgFinito = True

                                                    Exit For
                                                End If
                                            End If
                                        Next
                                        If FlgFinito Then

                                            Exit For
                                        End If
                                    Next

                                    'Quando ha determinato il comp numero con una ricerca nell'elenco comp ramo ritorna le coordinate
                                    If IsNumeric(NumComp) Then
                                        RicavaCoordinateComponenteRamo(NumComp)

                                        'ricerca l'OR sulle sole colonne del componente ramo ed è l'unica differenza con compilalinea
                                        Dim posspacePos As Integer = Linea.IndexOf(" ")

                                        'c'è da fare in realtà un giro due volte e metà sulle colonne determinate dell'OR
                                        'cioè AB,  inizio DE e fine G
                                        'il posto dove essere calcolate tali variabili deve stare in compila linea
                                        For IdY As Integer = IniRow To FinRow
                                            ' The operation is repeated for every row the
                                            ' component spans, on columns IniCol to FinCol.
                                            Dim SubStrOrAnd As String = Linea.Substring(0, posspacePos)
                                            If SubStrOrAnd = "OR" Then
                                                ' An OR on one contact is written as OR. Several
                                                ' contacts are loaded as an LD/AND block and then
                                                ' joined with ORLD or OR_LD.
                                                Dim CntFlagOr As Integer = 0
                                                For y As Integer = IniCol To FinCol
                                                    Dim TmpComp As StrutturaComponente = If(SV = 2, Network(n).Componenti(IdY)(y), FunctionBlock(n).Componenti(IdY)(y))
                                                    If Not TmpComp.Mascherato Then
                                                        Select Case TmpComp.Strumento
                                                            Case 1, 2
                                                                CntFlagOr += 1
                                                        End Select
                                                    End If
                                                Next
                                                FlgFirstComp = True
                                                For y As Integer = IniCol To FinCol
                                                    Dim TmpComp As StrutturaComponente = If(SV = 2, Network(n).Componenti(IdY)(y), FunctionBlock(n).Componenti(IdY)(y))
                                                    'Se si ha un componente disabilitato passa al successivo
                                                    If Not TmpComp.Mascherato Then
                                                        If CntFlagOr <= 1 Then
                                                            CompilaComponente(Linea.Substring(0, posspacePos), TmpComp)
                                                        Else
                                                            CompilaComponente(If(FlgFirstComp, "LD", "AND"), TmpComp)
                                                            FlgFirstComp = False
                                                        End If
                                                    End If
                                                Next
                                                If CntFlagOr > 1 Then AggiungiLineaIstruzioni(If(Not Terminale.LadderInterpretato, "OR_LD", "ORLD"), String.Empty)

                                            ElseIf SubStrOrAnd = "AND" Then

                                                For y As Integer = IniCol To FinCol
                                                    Dim TmpComp As StrutturaComponente = If(SV = 2, Network(n).Componenti(IdY)(y), FunctionBlock(n).Componenti(IdY)(y))
                                                    'Se si ha un componente disabilitato passa al successivo
                                                    If Not TmpComp.Mascherato Then
                                                        ' AND joins every unmasked cell of the span.
                                                        CompilaComponente("AND", TmpComp)
                                                    End If
                                                Next
                                            Else
                                                ' Any other operation starts a new block, with LD on
                                                ' the first cell and AND on the rest.
                                                FlgFirstComp = True
                                                For y As Integer = IniCol To FinCol
                                                    Dim TmpComp As StrutturaComponente = If(SV = 2, Network(n).Componenti(IdY)(y), FunctionBlock(n).Componenti(IdY)(y))
                                                    'Se si ha un componente disabilitato passa al successivo
                                                    If Not TmpComp.Mascherato Then
                                                        CompilaComponente(If(FlgFirstComp, "LD", "AND"), TmpComp)  'non aggiungere altre condizioni piu' legate ai ramri precedenti ma solo ai successivi
                                                        FlgFirstComp = False
                                                    End If
                                                Next
                                            End If
                                        Next
                                    End If
                                End If

                                Linea = FileRam.ReadLine

                                ' Each section must close with a "-----" line; a line read at end
                                ' of file is not compiled.
                                If Linea.StartsWith("-----") Then Exit Do
                            Loop
                            ' Only the first matching section is used. i stays 2, which means
                            ' success.
                            Exit Do

                    End Select
                End If
            Loop

            'Determina le variabili di errore
            If i < 2 Then

                'se ci sono errori nel MdC torna 
                MsgCompila = ResourcesLang(912) & " : " & vbNewLine & vbNewLine & _
                ResourcesLang(57) & " : " & n.ToString + vbNewLine & _
                ResourcesLang(914) & IniCheck.ToString + vbNewLine & _
                ResourcesLang(915) & EndCheck.ToString + vbNewLine & vbNewLine & _
                ResourcesLang(913)
                TitCompila = ResourcesLang(427)
                ' The shapes that matched nothing are written to ErrCompila.txt for analysis.
                FileWriter = New StreamWriter(WorkDirectory & "\ErrCompila.txt")
                'riporta gli errori in un file di controllo per le analisi
                For y1 As Integer = 0 To TipoStrumenti.Count - 1
                    FileWriter.WriteLine(TipoStrumenti(y1))
                Next
                FileWriter.Close()

                FlgOK = False
                'questo dato che non esiste in definitiva
                FlgClose = True
                FileRam.Close()
                Return False
            Else

                'RamoRiconosciuto
                FileRam.Close()
                Return True

            End If

        Catch ex As ApplicationException

            'Comunica che c'è stato un problema di compilazione
            MsgCompila = ResourcesLang(316)
            TitCompila = ResourcesLang(191)
            FlgOK = False

            'Setta i flag per avvisare la chiusura della finestra struttura
            'in modo da bloccare qualsiasi invio messaggi sulla seriale
            'e un eventuale ricaricamento dei diagrammi sulla scrivania di progetto
            FlgClose = True

            FileRam.Close()
            Return False

        Catch ex As Exception

            'Comunica che c'è stato un problema di compilazione
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(112)
            FlgOK = False

            'Setta i flag per avvisare la chiusura della finestra struttura
            'in modo da bloccare qualsiasi invio messaggi sulla seriale
            'e un eventuale ricaricamento dei diagrammi sulla scrivania di progetto
            FlgClose = True

            FileRam.Close()
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Returns True for two known shapes, of two or three rows, when the component at position 3
    ''' (or 4 for the longer first row) spans more columns than component 1. Example: component 1 in
    ''' columns 2-3 and component 3 in columns 1-4 give 3 &gt; 1, so the special pattern file is
    ''' used. This needs the Componenti_Ramo built by RicavaSchemaRamo.
    ''' </summary>
    Public Function CercaRamoErrorePOPnoPUSH() As Boolean

        'in caso di POP con RET non serve poi il PUSh successivo 
        'quindi errore che vale la pena individuare e far risolvere
        If TipoStrumenti.Count = 2 AndAlso TipoStrumenti(0) = "CCC,034,CCC,034,UUU," AndAlso TipoStrumenti(1) = "031,CCC,040," Then

            'ramo seguente deve essere piu' lungo del precedente anche in virgola mobile
            RicavaCoordinateComponenteRamo("1")
            Dim Sc1 As Integer = IniCol
            Dim sP1 As Integer = FinCol

            'calcola le coordinate di scarto
            RicavaCoordinateComponenteRamo("3")

            If FinCol - IniCol > sP1 - Sc1 Then Return True Else Return False

        ElseIf TipoStrumenti.Count = 3 AndAlso ((TipoStrumenti(0) = "CCC,034,CCC,034,UUU," OrElse TipoStrumenti(0) = "CCC,034,CCC,034,CCC,UUU,") AndAlso TipoStrumenti(1) = "033,CCC,041," AndAlso TipoStrumenti(2) = "031,CCC,040,") Then

            'ramo seguente deve essere piu' lungo del precedente anche in virgola mobile
            RicavaCoordinateComponenteRamo("1")
            Dim Sc1 As Integer = IniCol
            Dim sP1 As Integer = FinCol

            'calcola le coordinate di scarto
            RicavaCoordinateComponenteRamo(If(TipoStrumenti(0) = "CCC,034,CCC,034,UUU,", "3", "4")) 'per differenziare scarto lungo

            If FinCol - IniCol > sP1 - Sc1 Then Return True Else Return False

        Else
            Return False
        End If
    End Function

End Module
