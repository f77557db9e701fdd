' Rebuilds a terminal project in memory from the hex record file rx.s20 in WorkDirectory. A first
' loop reads the file line by line and, driven by the shared step counter nStep, decodes the
' header, serial-port and page-count records into Terminale and shared counters, then collects the
' data records from address 0x100 onward into the shared string Tmp. The terminating line moves
' nStep to 400 for a TEXT display or 500 for a GRAPHIC one, and a second loop steps through
' languages, pages and alarms, decoding Tmp by character offsets where each byte is two hex
' characters. Results land in shared state (Terminale, Lingue, ElencoVariabili,
' PaginaText/AllarmeText or PaginaGraph/AllarmeGraph, ImgGrafica), and the outcome is reported
' through Messaggio, Titolo, FlgOK and FlgClose instead of a return value. Option Compare Text
' makes string comparisons with = and string Select Case in this file ignore letter case,
' including the checks on the terminating line, display names and record type codes.
Option Compare Text

Imports System.IO

Partial Public Class frmWait
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Needs WorkDirectory to point at the folder holding rx.s20; it takes no arguments because its
    ''' inputs and outputs are shared fields. Header failures (corrupted line, unknown terminal
    ''' code, terminal not found, activation password rejected) show MessaggioErrore and return at
    ''' once without touching FlgOK or FlgClose. A file without decodable page data sets Messaggio,
    ''' Titolo and FlgOK = False; a finished decode or an exception also sets FlgClose for the
    ''' caller.
    ''' </summary>
    Public Sub DecompilaS20() 'Modifica PropertyX
        Try
            ' The file name is fixed; the missing-file message quotes FileName rather than this
            ' path, so the two can differ.
            Dim FileS20 As String = WorkDirectory & "\rx.s20"
            Dim ValX, ValY As Integer
            ' ProgBar counts the lines read so far and serves only as the 1-based line number
            ' quoted in error messages; ValX and ValY hold the column and row of each variable on
            ' text pages.
            Dim ProgBar As Integer

            ' A missing file is reported before any shared list is reset, so previously loaded
            ' pages, variables and Terminale stay as they were.
            If File.Exists(FileS20) = False Then 'Controlla se esiste il file S20
                MessaggioErrore(ResourcesLang(454) & " : " & FileName, ResourcesLang(111))
                Exit Sub
            Else
                ' Tmp collects the hex data of the records belonging to the current step and must
                ' start empty, because every step finds its fields at fixed character offsets from
                ' the start of Tmp; nStep 0 sends the first lines to the header decode.
                Tmp = String.Empty
                ProgBar = 0
                nStep = 0
                ' Encoding.Default is the system ANSI code page; each text line is one record, and
                ' ReadLine strips the line ending, so the comparison with the terminating line
                ' sees the bare record.
                Reader = New StreamReader(FileS20, System.Text.Encoding.Default)
                While Reader.EndOfStream = False
                    FileLine = Reader.ReadLine
                    ' Incremented before any check, so a rejected first line is reported as n.1.
                    ProgBar += 1

                    ' A line rejected by ControllaStringaCorrotta aborts the whole import with the
                    ' line text and its number; whatever was decoded from earlier lines is not
                    ' rolled back.
                    If ControllaStringaCorrotta(FileLine) = True Then
                        MessaggioErrore(ResourcesLang(1323) & " : " & FileLine & vbCrLf & ResourcesLang(63) & " n." & ProgBar, ResourcesLang(VARS_OBJ))
                        Exit Sub
                    End If

                    ' Addr1 is the record address and Tmp1 the record's data characters, both
                    ' derived from the line; the state machine below decides which records to keep
                    ' solely by comparing Addr1 with the thresholds 16, 32, 48, 96, 128 and 0x100.
                    Addr1 = TrovaIndirizzoStringa(FileLine)
                    Tmp1 = EstraiStringa(FileLine)

                    ' Steps 0 to 5 follow the file's fixed layout: header (closed by address 16),
                    ' COM1 settings (32), optional COM2 (48), serial slot 3 (96), project counters
                    ' (128), then the bulk data from 0x100 until the terminating line. A step
                    ' advances nStep only when its closing address is seen, so records must appear
                    ' in ascending address order for each step to find its data.
                    Select Case nStep
                        Case 0 'Controlla Codice Prodotto
                            Tmp &= Tmp1
                            ' Tmp now holds every record read in step 0, the one at address 16
                            ' included, and the header fields below sit at fixed positions in it;
                            ' a header shorter than 52 hex characters makes Substring throw, which
                            ' the outer Catch reports.
                            If Addr1 = 16 Then
                                nStep += 1
                                'FC0008000901000000000000000000000000000000C90500100E0040000100000010010000
                                'FC0008000901000000000000000000000000000000C90500100E0040000100000010010000
                                'Restituisce : TXT_01 oppure 0102 o 0108 
                                If TrovaNomeTerminale(Tmp.Substring(0, 4)) = False Then 'Terminale Nuovo non in elenco
                                    ' The first four hex characters identify the terminal model;
                                    ' an unknown code aborts the import, quoting that code and the
                                    ' current line number.
                                    MessaggioErrore(ResourcesLang(1323) & " : " & Tmp.Substring(0, 4) & vbCrLf & ResourcesLang(63) & " n." & ProgBar, ResourcesLang(VARS_OBJ))
                                    Exit Sub
                                End If

                                ' Terminale.Nome and Terminale.Password are read right after these
                                ' lookups, so they must succeed in this order; each failure aborts
                                ' with its own marker, [A] for the terminal search and [B] for the
                                ' activation password.
                                If CercaTerminali(True, Terminale.Nome) = False Then
                                    MessaggioErrore(Terminale.Nome & " : " & ResourcesLang(484) & " [A]", Terminale.Nome & " : " & ResourcesLang(441))
                                    Exit Sub
                                End If

                                If frmActivationCode.CheckPasswordAttivazione(Terminale.Password) = False Then 'Controlla Password di attivazione per nuovo terminale
                                    MessaggioErrore(Terminale.Nome & " : " & ResourcesLang(484) & " [B]", Terminale.Nome & " : " & ResourcesLang(441))
                                    Exit Sub
                                End If

                                ' Variables later take positional names VAR_000, VAR_001 and so on
                                ' from ElencoVariabili.Count, so the list has to start empty for
                                ' each import.
                                ElencoVariabili = New List(Of StrutturaVariabile)  'Elimina eventuali variabili pre-esistenti
                                ElencoVariabili.Clear()

                                ' Only one pair of lists is reset: a TEXT display resets the text
                                ' pages and alarms, any other display value (GRAPHIC or NONE)
                                ' resets the graphic ones.
                                If Terminale.Display.ToUpper = "TEXT" Then
                                    PaginaText = New List(Of StrutturaPaginaText) 'Elimina eventuali Driver Text pre-esistenti
                                    PaginaText.Clear()
                                    AllarmeText = New List(Of StrutturaAllarmeText)  'Elimina eventuali Allarmi Text pre-esistenti
                                    AllarmeText.Clear()
                                Else
                                    PaginaGraph = New List(Of StrutturaPaginaGrafica) 'Elimina eventuali Driver Grafici pre-esistenti
                                    PaginaGraph.Clear()
                                    AllarmeGraph = New List(Of StrutturaAllarmeGrafico)  'Elimina eventuali Allarmi Grafici pre-esistenti
                                    AllarmeGraph.Clear()
                                End If

                                ' Characters 8 to 11 carry the program code passed to
                                ' TrovaAttributiProgramma; characters 4 to 7 are not read here.
                                TrovaAttributiProgramma(Tmp.Substring(8, 4)) 'CodProg

                                With Terminale
                                    .Descrizione = "Read Pages"
                                    ' Each header byte is two hex characters turned into a number;
                                    ' for MainCom the number is padded back to two decimal digits
                                    ' and looked up among the Attributi constants, so byte 03 is
                                    ' looked up as "03" and byte 0C as "12".
                                    .MainCom = CostanteKernelDaValore(Convert.ToInt32(Tmp.Substring(12, 2), 16).ToString.PadLeft(2, "0"), "Attributi") 'MainCom and Master
                                    .All_Scroll = Convert.ToInt32(Tmp.Substring(14, 2), 16) 'Allarme Scorrevole - Colonna Terminale
                                    .ComDelay = Convert.ToInt32(Tmp.Substring(16, 2), 16) 'Tempo Refresh Alarm (sec)
                                    .Espansioni = Convert.ToInt32(Tmp.Substring(18, 2), 16) 'Tipo di espansioni presenti
                                    'R&S
                                    .Pipe_0(0) = Convert.ToInt32(Tmp.Substring(20, 4), 16).ToString
                                    ' Pipe_0 takes four 2-byte values from characters 20 to 35 and
                                    ' stores them as decimal strings, so 01F4 becomes "500";
                                    ' Pipe_1 below does the same with characters 36 to 51.
                                    .Pipe_0(1) = Convert.ToInt32(Tmp.Substring(24, 4), 16).ToString
                                    .Pipe_0(2) = Convert.ToInt32(Tmp.Substring(28, 4), 16).ToString
                                    .Pipe_0(3) = Convert.ToInt32(Tmp.Substring(32, 4), 16).ToString
                                    'GPRS
                                    .Pipe_1(0) = Convert.ToInt32(Tmp.Substring(36, 4), 16).ToString
                                    .Pipe_1(1) = Convert.ToInt32(Tmp.Substring(40, 4), 16).ToString
                                    .Pipe_1(2) = Convert.ToInt32(Tmp.Substring(44, 4), 16).ToString
                                    .Pipe_1(3) = Convert.ToInt32(Tmp.Substring(48, 4), 16).ToString
                                    ' SetCaratteri is not taken from the header; it is reset to 0
                                    ' for the imported project.
                                    .SetCaratteri = 0
                                End With
                                ' Emptying Tmp here makes the COM1 step count its offsets from the
                                ' first record it keeps.
                                Tmp = String.Empty
                            End If
                        Case 1 'Controlla delle COM1
                            ' Only records at address 32 or above are kept; when the record at 32
                            ' is the first such record, Tmp holds exactly that record when the
                            ' step closes.
                            If Addr1 >= 32 Then
                                Tmp &= Tmp1
                            End If
                            If Addr1 = 32 Then
                                ' Serial block layout in bytes: Protocollo (1), Baud (4), Bits
                                ' (1), Parita (1), Stops (1), VtAddr (1), PlcAddr (1), NrPlc (1),
                                ' PlcArea (2); the same layout is reused for slots 2 and 3 below,
                                ' and COM1 fills slot 0.
                                nStep += 1 'COM 0x0000010011000000001100010100000101000000010100000000000000000000
                                With Terminale.SerialiSet(0)
                                    .Protocollo = CostanteKernelDaValore(Convert.ToInt32(Tmp.Substring(0, 2), 16).ToString.PadLeft(2, "0"), "Protocolli")
                                    ' Baud spans eight hex characters, so 00002580 becomes "9600";
                                    ' all numeric serial fields are stored as decimal strings.
                                    .Baud = Convert.ToInt32(Tmp.Substring(2, 8), 16).ToString
                                    .Bits = Convert.ToInt32(Tmp.Substring(10, 2), 16).ToString
                                    ' Protocol and parity are mapped to constant names through
                                    ' two-digit lookups, so parity byte 02 is looked up as "02" in
                                    ' Parita.
                                    .Parita = CostanteKernelDaValore(Convert.ToInt32(Tmp.Substring(12, 2), 16).ToString.PadLeft(2, "0"), "Parita")
                                    .Stops = Convert.ToInt32(Tmp.Substring(14, 2), 16).ToString
                                    .VtAddr = Convert.ToInt32(Tmp.Substring(16, 2), 16).ToString
                                    .PlcAddr = Convert.ToInt32(Tmp.Substring(18, 2), 16).ToString
                                    .NrPlc = Convert.ToInt32(Tmp.Substring(20, 2), 16).ToString
                                    .PlcArea = Convert.ToInt32(Tmp.Substring(22, 4), 16).ToString
                                End With
                                ' Setting Tmp to Nothing works as emptying it for the next step,
                                ' because the VB & operator treats Nothing as an empty string.
                                Tmp = Nothing
                            End If
                        Case 2, 3 'Controllo COM2
                            ' COM2 is decoded only while nStep is 2 and the terminal lists COM_2;
                            ' the nStep = 2 test keeps this branch from running again once step 3
                            ' is reached.
                            If Terminale.Seriali.Contains("COM_2") = True And nStep = 2 Then
                                If Addr1 >= 48 Then
                                    Tmp &= Tmp1
                                End If
                                ' The record at 48 closes the COM2 block, which fills SerialiSet
                                ' slot 2.
                                If Addr1 = 48 Then
                                    nStep += 1 'COM      0000010011000000001100010100000101000000010100000000000000000000
                                    With Terminale.SerialiSet(2)
                                        .Protocollo = CostanteKernelDaValore(Convert.ToInt32(Tmp.Substring(0, 2), 16).ToString.PadLeft(2, "0"), "Protocolli")
                                        .Baud = Convert.ToInt32(Tmp.Substring(2, 8), 16).ToString
                                        .Bits = Convert.ToInt32(Tmp.Substring(10, 2), 16).ToString
                                        .Parita = CostanteKernelDaValore(Convert.ToInt32(Tmp.Substring(12, 2), 16).ToString.PadLeft(2, "0"), "Parita")
                                        .Stops = Convert.ToInt32(Tmp.Substring(14, 2), 16).ToString
                                        .VtAddr = Convert.ToInt32(Tmp.Substring(16, 2), 16).ToString
                                        .PlcAddr = Convert.ToInt32(Tmp.Substring(18, 2), 16).ToString
                                        .NrPlc = Convert.ToInt32(Tmp.Substring(20, 2), 16).ToString
                                        .PlcArea = Convert.ToInt32(Tmp.Substring(22, 4), 16).ToString
                                    End With
                                    Tmp = Nothing
                                End If
                            Else
                                ' Without COM_2 the step moves straight to 3 on the first line
                                ' seen in step 2, and that same line is then checked by the
                                ' address-96 test below, so it still counts toward slot 3.
                                If nStep = 2 Then
                                    nStep += 1
                                End If
                            End If

                            ' This part runs in both step 2 and step 3, and in step 3 it is the
                            ' only part that acts; the record at 96 closes the block for
                            ' SerialiSet slot 3 and moves on to step 4.
                            If Addr1 >= 96 Then
                                Tmp &= Tmp1
                            End If
                            If Addr1 = 96 Then
                                nStep += 1
                                With Terminale.SerialiSet(3) '0000010011000000001100010100000101000000010100000000000000000000
                                    .Protocollo = CostanteKernelDaValore(Convert.ToInt32(Tmp.Substring(0, 2), 16).ToString.PadLeft(2, "0"), "Protocolli")
                                    .Baud = Convert.ToInt32(Tmp.Substring(2, 8), 16).ToString
                                    .Bits = Convert.ToInt32(Tmp.Substring(10, 2), 16).ToString
                                    .Parita = CostanteKernelDaValore(Convert.ToInt32(Tmp.Substring(12, 2), 16).ToString.PadLeft(2, "0"), "Parita")
                                    .Stops = Convert.ToInt32(Tmp.Substring(14, 2), 16).ToString
                                    .VtAddr = Convert.ToInt32(Tmp.Substring(16, 2), 16).ToString
                                    .PlcAddr = Convert.ToInt32(Tmp.Substring(18, 2), 16).ToString
                                    .NrPlc = Convert.ToInt32(Tmp.Substring(20, 2), 16).ToString
                                    .PlcArea = Convert.ToInt32(Tmp.Substring(22, 4), 16).ToString
                                End With
                                Tmp = Nothing
                            End If
                        Case 4 'Memoria Pagine
                            ' Step 4 keeps records from address 128 upward; the record at 128
                            ' holds the project counters.
                            If Addr1 >= 128 Then
                                Tmp &= Tmp1
                            End If
                            If Addr1 = 128 Then
                                nStep += 1
                                ' Counter layout, two bytes each: Ini_Page, TimePaginaIniz,
                                ' nLingue, nPagine, nAllarmi, TCiclo, then LocalAlarmAddr; for
                                ' example 0003 in the nPagine position gives three pages.
                                Terminale.Ini_Page = Convert.ToInt32(Tmp.Substring(0, 4), 16)
                                ' Convert.ToInt16 with base 16 reads values from 8000 upward as
                                ' negative numbers, so TimePaginaIniz ranges from -32768 to 32767.
                                Terminale.TimePaginaIniz = Convert.ToInt16(Tmp.Substring(4, 4), 16)
                                ' nLingue, nPagine and nAllarmi are shared counters that bound the
                                ' later loops: languages in steps 400/500, pages in 401/501 and
                                ' alarms in 402/502.
                                nLingue = Convert.ToInt32(Tmp.Substring(8, 4), 16) 'Controllare bene su S20
                                nPagine = Convert.ToInt32(Tmp.Substring(12, 4), 16)
                                nAllarmi = Convert.ToInt32(Tmp.Substring(16, 4), 16)
                                Terminale.TCiclo = Convert.ToInt32(Tmp.Substring(20, 4), 16)
                                ' For a terminal without PLC the local alarm address comes from
                                ' the file; otherwise LocalAlarmAddr keeps the value it already
                                ' had.
                                If Terminale.Plc = False Then
                                    Terminale.LocalAlarmAddr = Convert.ToInt32(Tmp.Substring(24, 4), 16).ToString
                                End If
                                'Servirebbe a pre-dimensionare l'array con le tipologie dei disegni presenti
                                nCelleTerminale = (Terminale.NumRows * Terminale.NumCols)
                                ' Pages and alarms are created here so that steps 401, 402, 501
                                ' and 502 can index PaginaText, AllarmeText, PaginaGraph and
                                ' AllarmeGraph by number; nCelleTerminale (4 rows by 20 columns
                                ' gives 80) is the number of characters per language in each text
                                ' page or alarm.
                                Select Case UCase(Terminale.Display)
                                    Case "TEXT"
                                        For n_Pag As Integer = 0 To nPagine - 1 'Dimensiona n. pagine x device
                                            AggiungiPagina(n_Pag) 'Aggiunge pagine
                                        Next
                                        For n_Alr As Integer = 0 To nAllarmi - 1 'Dimensiona n. allarmi x device
                                            AggiungiAllarme(n_Alr) 'Aggiungi allarme
                                        Next
                                    Case "GRAPHIC"
                                        For n_Pag As Integer = 0 To nPagine - 1 'Dimensiona n. pagine x device
                                            AggiungiPagina(n_Pag) 'Aggiunge pagine
                                        Next
                                        For n_Alr As Integer = 0 To nAllarmi - 1 'Dimensiona n. allarmi x device
                                            AggiungiAllarme(n_Alr) 'Aggiungi allarme
                                        Next
                                    ' A NONE display, like any unlisted display value, creates no
                                    ' pages or alarms.
                                    Case "NONE"
                                End Select
                                Tmp = Nothing
                            End If
                        Case 5 'Lingue Locate
                            Tmp1 = EstraiStringa(FileLine)
                            ' From address 0x100 onward every record is appended, so character 0
                            ' of Tmp corresponds to address 0x100 when records arrive in order;
                            ' this is why the decode steps subtract DeltaDec (0x100) from stored
                            ' addresses. Records between 128 and 0x100 are dropped.
                            If Addr1 >= &H100 Or (FileLine = "S9030000FC") Then
                                ' The terminating line is compared as a whole string, and Option
                                ' Compare Text makes the match ignore letter case.
                                If FileLine = "S9030000FC" Then
                                    Select Case Terminale.Display.ToUpper
                                        Case "TEXT"
                                            ' Lines after the terminator leave nStep at 400 or
                                            ' 500, which no case of this Select handles, so they
                                            ' are ignored.
                                            nStep = 400
                                        Case "GRAPHIC"
                                            nStep = 500
                                        ' A NONE display leaves nStep at 5, so the check after the
                                        ' loop reports the file as having no page data.
                                        Case "NONE"
                                            Exit Select
                                    End Select
                                Else
                                    Tmp &= Tmp1
                                End If
                            End If
                    End Select

                End While
                Reader.Close()

                ' Only 400 (TEXT) and 500 (GRAPHIC) mean the terminator was reached with a
                ' decodable display; any other value, including a file that ends before its
                ' terminator, sets the error message and FlgOK = False while FlgClose keeps its
                ' previous value.
                If (nStep <> &H190) And (nStep <> &H1F4) Then 'Se non trova i dati sui dati delle pagine (TEXT -GRAFICO e NONE x start-otx)
                    Messaggio = ResourcesLang(7)
                    Titolo = ResourcesLang(44) & " : " & ResourcesLang(VARS_OBJ)
                    FlgOK = False
                Else
                    ' Each pass runs one decode step, which ends with nStep += 1; the Loop While
                    ' condition runs TEXT steps 400 to 402 and GRAPHIC steps 500 to 502 in order,
                    ' since pages and alarms depend on the list pointers and language names
                    ' decoded first.
                    Do
                        Select Case nStep
                            Case &H190 'Decod Lingue e basta
                                ' Addresses stored in the data are absolute; subtracting DeltaDec
                                ' turns them into byte offsets inside Tmp, and doubling a byte
                                ' offset gives the character index, so a stored 00000140 becomes
                                ' offset 0x40 = 64 bytes, i.e. character 128.
                                DeltaDec = &H100
                                ' The data begins with three 4-byte pointers: language table, page
                                ' pointer table and alarm pointer table.
                                Lang_List = Convert.ToInt32(Tmp.Substring(0, 8), 16) - DeltaDec
                                Page_List = Convert.ToInt32(Tmp.Substring(8, 8), 16) - DeltaDec
                                All_List = Convert.ToInt32(Tmp.Substring(16, 8), 16) - DeltaDec

                                Lingue = New List(Of String)
                                Lingue.Clear()
                                For ContaLingua As Integer = 1 To nLingue
                                    ' Each language name occupies 10 bytes (20 hex characters), so
                                    ' the second name starts 20 characters after the first.
                                    Dim TmpLanguage As String = Tmp.Substring((Lang_List * 2) + ((ContaLingua - 1) * 20) + 0, 20)
                                    Dim LanguageName As String = String.Empty

                                    For idTmpLingua As Integer = 1 To TmpLanguage.Length Step 2
                                        ' Each byte becomes one character through ChrW, so padding
                                        ' bytes such as 00 stay in the name as character 0 rather
                                        ' than being trimmed.
                                        LanguageName &= ChrW(Convert.ToInt32(TmpLanguage.Substring(idTmpLingua - 1, 2), 16))
                                    Next
                                    Lingue.Add(LanguageName)
                                Next

                                ' SelLang points back at the first language of the freshly loaded
                                ' list.
                                SelLang = 0
                                nStep += 1
                            Case &H191 'Decod Testuale e basta
                                'Inizializzazione
                                Dim AddDataPage(nPagine) As Integer 'Indirizzo Dati x Pagina
                                ' Arrays declared with (nPagine) have nPagine + 1 elements in VB;
                                ' only indexes 0 to nPagine - 1 are filled.
                                Dim AddTextPage(nPagine) As Integer 'Indirizzo Testi x Pagina
                                Dim AddVarPage(nPagine) As Integer 'Indirizzo Variabili x Pagina
                                Dim Attrib_PK(nPagine) As Integer 'Puntatore Tasti
                                Dim Attrib_PK_R(nPagine) As Integer 'Puntatore Tasti Allarme
                                Dim Attrib_Page(nPagine) As Integer 'Attributi Pagina
                                For n_Pag As Integer = 0 To nPagine - 1
                                    PaginaText(n_Pag).IdPagina = n_Pag
                                    ' The page pointer table holds one 4-byte absolute address per
                                    ' page, so page 3's pointer starts at Page_List * 2 + 24;
                                    ' after subtracting DeltaDec it is the byte offset of that
                                    ' page's record.
                                    AddDataPage(n_Pag) = Convert.ToInt32(Tmp.Substring(Page_List * 2 + ((n_Pag - 0) * 8), 8), 16) - DeltaDec
                                    ' Text page record from its start: Attributi (2 bytes), LED
                                    ' mask (4), text pointer (4), variable table pointer (4), key
                                    ' table pointer (4), second key table pointer (4); the
                                    ' pointers are made relative with DeltaDec, the LED mask is
                                    ' kept raw.
                                    PaginaText(n_Pag).Attributi = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 0, 4), 16).ToString
                                    Attrib_Page(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 4, 8), 16)
                                    AddTextPage(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 12, 8), 16) - DeltaDec
                                    AddVarPage(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 20, 8), 16) - DeltaDec
                                    Attrib_PK(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 28, 8), 16) - DeltaDec
                                    Attrib_PK_R(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 36, 8), 16) - DeltaDec
                                    PaginaText(n_Pag).NomePagina = "Pag " & n_Pag.ToString
                                    For n_Lng As Integer = 1 To nLingue
                                        Dim TmpLanguage As String = String.Empty
                                        ' One byte per screen cell: with 80 cells idTmpLingua runs
                                        ' 0, 2, ... 158, and each language's block follows the
                                        ' previous one, so language 2 starts nCelleTerminale * 2
                                        ' characters after language 1.
                                        For idTmpLingua As Integer = 0 To ((nCelleTerminale - 1) * 2) Step 2
                                            TmpLanguage &= ChrW(Convert.ToInt32(Tmp.Substring(AddTextPage(n_Pag) * 2 + ((n_Lng - 1) * nCelleTerminale * 2) + idTmpLingua + 0, 2), 16))
                                        Next
                                        ' Testo is indexed from 0 while n_Lng counts from 1.
                                        PaginaText(n_Pag).Testo(n_Lng - 1) = TmpLanguage
                                    Next

                                    ' The variable table starts with a 1-byte count; each entry
                                    ' after it is 6 bytes: column, row and a 4-byte pointer to the
                                    ' variable descriptor.
                                    nVarsPage = Convert.ToInt32(Tmp.Substring(AddVarPage(n_Pag) * 2 + 0, 2), 16) 'Numeri di variabili all'interno della pagina

                                    For n_Var As Integer = 1 To nVarsPage
                                        Save_Var = 0
                                        ' Entry n_Var starts at character 2 + (n_Var - 1) * 12
                                        ' from the table start, so the second entry's column is at
                                        ' +14 and its row at +16.
                                        ValX = Convert.ToInt32(Tmp.Substring(AddVarPage(n_Pag) * 2 + 2 + ((n_Var - 1) * 12), 2), 16)
                                        ValY = Convert.ToInt32(Tmp.Substring(AddVarPage(n_Pag) * 2 + 4 + ((n_Var - 1) * 12), 2), 16)

                                        ptrVariabile = Convert.ToInt32(Tmp.Substring((AddVarPage(n_Pag) * 2) + 6 + ((n_Var - 1) * 12), 8), 16) - DeltaDec

                                        ' idCella is the 1-based linear cell number: with 20
                                        ' columns, row 2 and column 5 give 2 * 20 + 5 + 1 = 46.
                                        idCella = (ValY * Terminale.NumCols) + ValX + 1

                                        ' The descriptor is read sequentially, AddPointer being
                                        ' the running character offset and NByte the width of the
                                        ' next field. Character offsets from its start: VarAddress
                                        ' 0, DecDig 4, FormWide 6, DimArea 8, PlcAddr 10, Attrib
                                        ' 12, Minimo 16, Massimo 24, three scale or engineering
                                        ' values 32/40/48, ScaleValRef 56, Pointer 64, IndIndice
                                        ' 72, NumElementi 76.
                                        AddPointer = 0 : NByte = 4

                                        VarAddress = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)

                                        AddPointer = NByte + AddPointer : NByte = 2
                                        ' DecDig packs the integer digit count in its low 5 bits
                                        ' (0 to 31) and the decimals in the bits selected by
                                        ' VARS_SLIDE.
                                        DecDig = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)

                                        Decimali = CInt((DecDig And VARS_SLIDE) / 32)
                                        Digit = (DecDig And 31)
                                        TotCelleVar = 0
                                        If Decimali > 0 Then
                                            For iDec As Integer = 1 To 3
                                                ' After the division by 32, a quotient of 32, 64 or
                                                ' 128 is recoded as 1, 2 or 3 decimals and adds one
                                                ' cell; any other quotient stays the decimal count
                                                ' as it is.
                                                If (2 ^ (iDec + 4)) = Decimali Then
                                                    TotCelleVar = TotCelleVar + 1 'Se singola cifra allora x2 (1 cella = 2 char)
                                                    Decimali = iDec
                                                    Exit For
                                                End If
                                            Next
                                        End If

                                        If Decimali > 0 Then TotCelleVar = TotCelleVar + 1 'Se Decimali non è uguale a zero Sommo 1 (virgola)
                                        ' Total cells: digits + decimals + 1 for the decimal point
                                        ' when there are decimals (plus the cell from the recoding
                                        ' above); Digit 5 with Decimali 2 gives 1 + 2 + 5 = 8, and
                                        ' a signed form adds one more below.
                                        TotCelleVar = Decimali + Digit + TotCelleVar

                                        AddPointer = NByte + AddPointer : NByte = 2
                                        FormWide = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)
                                        ' FormWide holds the form in its top 5 bits and the size
                                        ' in its low 3 bits, so 2B splits into form 28 and wide 3
                                        ' (hex).
                                        myForm = (FormWide And &HF8)
                                        myWide = (FormWide And &H7)
                                        ConSegno = 0
                                        ' Forms VARS_INT and VARS_INT_0 count as signed, adding
                                        ' one cell and setting ConSegno.
                                        If myForm = VARS_INT Or myForm = VARS_INT_0 Then
                                            ConSegno = 1
                                            TotCelleVar = TotCelleVar + 1 'Se con segno sommo 1 (segno)
                                        End If
                                        ' oldAddPointer keeps offset 8, the position of DimArea,
                                        ' where reading resumes inside the With block.
                                        oldAddPointer = AddPointer + NByte

                                        ' Each text-page variable gets a new entry at the end of
                                        ' ElencoVariabili; its index is its IdVar and gives the
                                        ' name, so the fourth entry is VAR_003.
                                        ElencoVariabili.Add(New StrutturaVariabile)
                                        ElencoVariabili(ElencoVariabili.Count - 1).Nome = "VAR_" & (ElencoVariabili.Count - 1).ToString.PadLeft(3, "0")
                                        ElencoVariabili(ElencoVariabili.Count - 1).IdVar = (ElencoVariabili.Count - 1)
                                        ' One StrutturaVarStr per loaded language, so
                                        ' LingueStr(n_Lng - 1) exists for the string tables read
                                        ' below; this relies on Lingue holding nLingue names from
                                        ' step 400.
                                        For Langs As Integer = 0 To Lingue.Count - 1 'aggiorna in automatico le varie stringhe x ogni lingua
                                            ElencoVariabili(ElencoVariabili.Count - 1).LingueStr.Add(New StrutturaVarStr)
                                        Next
                                        ' The page keeps only the variable's index and its cell
                                        ' position; the variable's details live in
                                        ' ElencoVariabili.
                                        PaginaText(n_Pag).Variabili.Add(New StrutturaVariabilePagina)

                                        Dim SaveCount As Integer = PaginaText(n_Pag).Variabili.Count - 1
                                        PaginaText(n_Pag).Variabili(SaveCount).IdVar = ElencoVariabili.Count - 1
                                        PaginaText(n_Pag).Variabili(SaveCount).Riga = ValY
                                        PaginaText(n_Pag).Variabili(SaveCount).Colonna = ValX

                                        With ElencoVariabili(ElencoVariabili.Count - 1)
                                            .IndirizzoVar = VarAddress.ToString
                                            .CifreIntere = Digit.ToString
                                            .CifreDecimali = Decimali.ToString
                                            ' The constant name found for the form is stored
                                            ' without its first four characters.
                                            .TipoVar = CostanteKernelDaValore(myForm.ToString, "Constants").Substring(4)
                                            .Dimensione = CostanteKernelDaValore(myWide.ToString.PadLeft(2, "0"), "Wide")
                                            AddPointer = oldAddPointer : NByte = 2
                                            ' DimArea's low nibble selects the AreaVar constant;
                                            ' VarDim keeps the bits selected by VARS_TACHI_2.
                                            DimArea = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)
                                            VarDim = (DimArea And VARS_TACHI_2)
                                            IndVarInt = (DimArea And &HF)
                                            Dim VarIndirect As String = CostanteKernelDaValore(Hex(VarDim).PadLeft(2, "0"), "DimArea")
                                            .AreaVar = CostanteKernelDaValore(IndVarInt.ToString, "AreaVar")  'Indirizzo Area Variabile
                                            AddPointer = NByte + AddPointer : NByte = 2
                                            PlcAddr = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)
                                            .IndPLC = PlcAddr.ToString
                                            AddPointer = NByte + AddPointer : NByte = 4 'FF | FF
                                            Attrib = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)
                                            ' Bits 0 and 1 choose the port: both set looks up
                                            ' "03", only bit 0 "01", only bit 1 "02"; with neither
                                            ' set ComPort keeps its initial value.
                                            If ((1 And Attrib) = 1 And (2 And Attrib) = 2) Then
                                                .ComPort = CostanteKernelDaValore("03", "Attributi")
                                            ElseIf ((1 And Attrib) = 1) Then
                                                .ComPort = CostanteKernelDaValore("01", "Attributi")
                                            ElseIf ((2 And Attrib) = 2) Then
                                                .ComPort = CostanteKernelDaValore("02", "Attributi")
                                            End If
                                            ' Flags are only ever set to True from their bits (2,
                                            ' 3, 4, 5, 7, 8, 9, 11, 12, 13); a new
                                            ' StrutturaVariabile supplies the starting values, and
                                            ' bits 6 and 10 are not read.
                                            If ((4 And Attrib)) = 4 Then .ENA = True
                                            If ((8 And Attrib)) = 8 Then .IMM = True
                                            If ((16 And Attrib)) = 16 Then .REMOTE = True
                                            If ((32 And Attrib)) = 32 Then .RFS = True
                                            If ((128 And Attrib)) = 128 Then .INDEX = True
                                            If ((256 And Attrib)) = 256 Then .INIBIT = True
                                            If ((512 And Attrib)) = 512 Then .ENG = True

                                            If ((&H800 And Attrib)) = &H800 Then .RIC = True
                                            If ((&H1000 And Attrib)) = &H1000 Then .SCALE = True
                                            If ((&H2000 And Attrib)) = &H2000 Then .OMR_HEX = True

                                            AddPointer = NByte + AddPointer : NByte = 8
                                            TmpMin = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)
                                            .Minimo = TmpMin.ToString
                                            AddPointer = NByte + AddPointer : NByte = 8
                                            TmpMax = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)
                                            .Massimo = TmpMax.ToString
                                            AddPointer = NByte + AddPointer : NByte = 8

                                            ' ENG, decoded from Attrib above, decides how the next
                                            ' three 4-byte fields are stored: as ValEngX/Y/Z when
                                            ' set, as ScaleBitZero, ScaleBitRef and ScaleValZero
                                            ' otherwise, so these reads must stay after the Attrib
                                            ' decode.
                                            If .ENG = True Then
                                                .ValEngX = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString
                                            Else
                                                .ScaleBitZero = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString
                                            End If
                                            AddPointer = NByte + AddPointer : NByte = 8
                                            If .ENG = True Then
                                                .ValEngY = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString
                                            Else
                                                .ScaleBitRef = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString
                                            End If
                                            AddPointer = NByte + AddPointer : NByte = 8
                                            If .ENG = True Then
                                                .ValEngZ = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString
                                            Else
                                                .ScaleValZero = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString
                                            End If
                                            AddPointer = NByte + AddPointer : NByte = 8
                                            .ScaleValRef = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString

                                            AddPointer = NByte + AddPointer : NByte = 8
                                            ' Pointer is the absolute address of the variable's
                                            ' string table; 0 means there are no strings to read.
                                            Pointer = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16)

                                            ' IndIndice is a 2-byte field at character 72; for
                                            ' bit-string variables it is turned into a bit number
                                            ' below by matching it against powers of two.
                                            AddPointer = NByte + AddPointer : NByte = 4 'Bit Index FF FF
                                            '64 = Analog Input Allarm 0x4000 --> 0x8000             
                                            .IndIndice = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString

                                            AddPointer = NByte + AddPointer : NByte = 2

                                            .NumElementi = Convert.ToInt32(Tmp.Substring((ptrVariabile * 2) + AddPointer, NByte), 16).ToString

                                            ' Save_Var is reset to 0 for every variable above, so
                                            ' the table is read whenever Pointer is non-zero.
                                            If (Save_Var = 0) And (Pointer <> 0) Then
                                                Select Case myForm 'Leggi Tutto stringhe e analogiche
                                                    Case VARS_STR  'LEGGE VARIABILE STRINGA
                                                        ' A string variable has Massimo - Minimo + 1 strings
                                                        ' of DecDig bytes each, stored per language one
                                                        ' block after another; with Minimo 0, Massimo 2 and
                                                        ' DecDig 8 that is 3 strings of 8 bytes, and
                                                        ' language 2's block starts 24 bytes later.
                                                        Dim xStr As Integer = TmpMax - TmpMin + 1 'NumeroStringhe
                                                        Dim yStr As Integer = DecDig

                                                        'Dimensiona l'array prima di leggerlo x il numero di lingue del terminale
                                                        For n_Lng As Integer = 1 To nLingue
                                                            ' ElencoStringheV is sized to the string count and
                                                            ' ElencoStringheF emptied, since plain string
                                                            ' variables fill only the first list.
                                                            Array.Resize(.LingueStr(n_Lng - 1).ElencoStringheV, xStr) 'Lista stringhe per var stringe
                                                            Array.Resize(.LingueStr(n_Lng - 1).ElencoStringheF, 0) 'Lista stringhe per var stringe

                                                            For nMaxStr As Integer = 0 To xStr - 1
                                                                Dim StrTmp As String = String.Empty
                                                                ' Character offset = (Pointer - DeltaDec) * 2 +
                                                                ' string index * DecDig * 2 + language index *
                                                                ' DecDig * string count * 2; in the example above,
                                                                ' string 1 of language 2 starts 2 * (8 + 24) = 64
                                                                ' characters after the table start.
                                                                Dim StrHex As String = Tmp.Substring((Pointer - DeltaDec) * 2 + 0 + (nMaxStr * yStr * 2) + ((n_Lng - 1) * yStr * xStr * 2), (yStr * 2))
                                                                For i As Integer = 1 To StrHex.Length Step 2
                                                                    ' Each byte is converted by ChrW without trimming,
                                                                    ' so shorter texts keep their padding bytes.
                                                                    StrTmp &= ChrW(Convert.ToInt32(StrHex.Substring(i - 1, 2), 16))
                                                                Next
                                                                .LingueStr(n_Lng - 1).ElencoStringheV(nMaxStr) = StrTmp
                                                            Next
                                                        Next

                                                    Case VARS_BIT_STR  'LEGGE VARIABILE ANALOGICA
                                                        Dim xBit As Integer = TmpMax - TmpMin + 1 'NumeroStringhe
                                                        Dim yBit As Integer = DecDig

                                                        'Dimensiona l'array prima di leggerlo x il numero di lingue del terminale
                                                        For n_Lng As Integer = 1 To nLingue
                                                            ' Bit-string variables keep two 16-slot lists per
                                                            ' language, both indexed by bit number, one for each
                                                            ' of the two texts.
                                                            Array.Resize(.LingueStr(n_Lng - 1).ElencoStringheV, 16)
                                                            Array.Resize(.LingueStr(n_Lng - 1).ElencoStringheF, 16)

                                                            'Accende la OFF
                                                            For n_Read As Integer = 1 To 2 'Quanti bits devo leggere (comprendre ON e OFF)
                                                                Dim StrBit As String = String.Empty
                                                                ' Each language holds two consecutive texts of
                                                                ' DecDig bytes, a block of 2 * DecDig bytes: with
                                                                ' DecDig 10, language 2's first text starts 40
                                                                ' characters after the table start and its second
                                                                ' text 20 characters after that.
                                                                Dim BitHex As String = Tmp.Substring((Pointer - DeltaDec) * 2 + 0 + (((n_Read - 1) * yBit) * 2) + (((n_Lng - 1) * (yBit) * 2) * 2), (yBit * 2))
                                                                For i As Integer = 1 To BitHex.Length Step 2
                                                                    StrBit &= ChrW(Convert.ToInt32(BitHex.Substring(i - 1, 2), 16))
                                                                Next
                                                                Dim DecBit As Integer = 0
                                                                ' Finds the exponent n with 2^n equal to IndIndice,
                                                                ' so 8 gives bit 3; a value that is not a power of
                                                                ' two leaves DecBit at 0, and a bit number of 16 or
                                                                ' more makes the slot assignment throw, which the
                                                                ' outer Catch reports.
                                                                For idxBit As Integer = 0 To 32
                                                                    If ((2 ^ idxBit) = CInt(.IndIndice)) Then
                                                                        DecBit = idxBit
                                                                        Exit For
                                                                    End If
                                                                Next
                                                                .Bit_Index = DecBit.ToString
                                                                ' The first text goes into ElencoStringheV and the
                                                                ' second into ElencoStringheF at the same bit slot.
                                                                If n_Read = 1 Then
                                                                    .LingueStr(n_Lng - 1).ElencoStringheV(DecBit) = StrBit
                                                                Else
                                                                    .LingueStr(n_Lng - 1).ElencoStringheF(DecBit) = StrBit
                                                                End If
                                                            Next
                                                        Next

                                                End Select
                                                Save_Var = 1
                                            End If
                                        End With
                                    Next

                                    ' Bits 0 to 27 of the page's LED mask light the matching
                                    ' Pulsanti, so a mask of 5 lights buttons 0 and 2; a clear bit
                                    ' never switches a LED off.
                                    Temp_Led = Attrib_Page(n_Pag)
                                    For n As Integer = 0 To 27 '16 1F
                                        If (Temp_Led And CInt(2 ^ n)) = (2 ^ n) Then
                                            PaginaText(n_Pag).Pulsanti(n + 0).StatoLed = True
                                        End If
                                    Next

                                    ' The key table starts with a 2-byte key mask and a 4-byte
                                    ' function-key mask; the 7-byte key records follow from
                                    ' character 12.
                                    MappaKeysP = Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 0, 4), 16)
                                    MappaFKeysP = Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 4, 8), 16)

                                    ' The loop below reads TastiMask(n - 1) for each counted key,
                                    ' so it depends on TastiMask matching the mask just counted;
                                    ' the same holds after every later TrovaNumeroPulsantiAttivi
                                    ' call.
                                    nPulsanti = TrovaNumeroPulsantiAttivi(MappaKeysP)

                                    For n As Integer = 1 To nPulsanti
                                        idTasto = TrovaTastoDaMascheraS20(TastiMask(n - 1), "KEYS")
                                        With PaginaText(n_Pag).Pulsanti(idTasto)
                                            .Nome = TrovaIdPulsanteKey(TastiMask(n - 1))
                                            ' Key record, 7 bytes: macro (1), COM (1), PLC (1),
                                            ' PaginaDATA (2), ValoreBit (2), with record n at
                                            ' character 12 + (n - 1) * 14 of the table; slot 0 of
                                            ' each array comes from this table, slot 1 from the
                                            ' Attrib_PK_R table further down.
                                            .Macro(0) = CostanteKernelDaValore(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 12 + ((n - 1) * 14), 2), "Macro") '0E 
                                            ' The COM byte is one higher than the port number, so
                                            ' 01 becomes "COM_0" and 03 "COM_2".
                                            .PortaCOM(0) = "COM_" & (Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 14 + ((n - 1) * 14), 2), 16) - 1) ' FF 
                                            .IndPLC(0) = Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 16 + ((n - 1) * 14), 2), 16).ToString ' FF 
                                            .PaginaDATA(0) = Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 18 + ((n - 1) * 14), 4), 16).ToString ' FF FF
                                            .ValoreBit(0) = Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 22 + ((n - 1) * 14), 4), 16).ToString 'FF FF
                                        End With
                                    Next

                                    nPulsanti1 = TrovaNumeroPulsantiAttivi(MappaFKeysP)
                                    ' Function-key records follow the key records, F-key n reading
                                    ' record nPulsanti + n - Diff: with 3 keys and Diff 1, F-key 1
                                    ' uses record 3 at character 12 + 42 = 54; with no keys,
                                    ' nPulsanti 1 and Diff 2 give record n - 1, so F-key 1 uses
                                    ' record 0.
                                    If (nPulsanti = 0) And (nPulsanti1 > 0) Then
                                        nPulsanti = 1
                                        Diff = 2
                                    Else
                                        Diff = 1
                                    End If

                                    For n As Integer = 1 To nPulsanti1
                                        idTasto = TrovaTastoDaMascheraS20(TastiMask(n - 1), "F_KEYS")
                                        With PaginaText(n_Pag).Pulsanti(idTasto)
                                            .Nome = TrovaIdPulsanteKeyF(TastiMask(n - 1))
                                            .Macro(0) = CostanteKernelDaValore(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 12 + (((n + nPulsanti) - Diff) * 14), 2), "Macro") '0E 
                                            .PortaCOM(0) = "COM_" & (Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 14 + (((n + nPulsanti) - Diff) * 14), 2), 16) - 1) ' FF 
                                            .IndPLC(0) = Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 16 + (((n + nPulsanti) - Diff) * 14), 2), 16).ToString ' FF 
                                            .PaginaDATA(0) = Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 18 + (((n + nPulsanti) - Diff) * 14), 4), 16).ToString ' FF FF
                                            .ValoreBit(0) = Convert.ToInt32(Tmp.Substring(Attrib_PK(n_Pag) * 2 + 22 + (((n + nPulsanti) - Diff) * 14), 4), 16).ToString 'FF FF
                                        End With
                                    Next

                                    ' The second table has the same layout and fills slot 1 of
                                    ' Macro, PortaCOM, IndPLC, PaginaDATA and ValoreBit for the
                                    ' same buttons.
                                    MappaKeysR = Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 0, 4), 16)
                                    MappaFKeysR = Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 4, 8), 16)

                                    nPulsanti = TrovaNumeroPulsantiAttivi(MappaKeysR)

                                    For n As Integer = 1 To nPulsanti
                                        idTasto = TrovaTastoDaMascheraS20(TastiMask(n - 1), "KEYS")
                                        With PaginaText(n_Pag).Pulsanti(idTasto)
                                            .Nome = TrovaIdPulsanteKey(TastiMask(n - 1))
                                            .Macro(1) = CostanteKernelDaValore(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 12 + ((n - 1) * 14), 2), "Macro") '0E 
                                            .PortaCOM(1) = "COM_" & (Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 14 + ((n - 1) * 14), 2), 16) - 1) ' FF 
                                            .IndPLC(1) = Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 16 + ((n - 1) * 14), 2), 16).ToString ' FF 
                                            .PaginaDATA(1) = Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 18 + ((n - 1) * 14), 4), 16).ToString ' FF FF
                                            .ValoreBit(1) = Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 22 + ((n - 1) * 14), 4), 16).ToString 'FF FF
                                        End With
                                    Next

                                    nPulsanti1 = TrovaNumeroPulsantiAttivi(MappaFKeysR)

                                    If (nPulsanti = 0) And (nPulsanti1 > 0) Then
                                        nPulsanti = 1
                                        Diff = 2
                                    Else
                                        Diff = 1
                                    End If

                                    For n As Integer = 1 To nPulsanti1
                                        idTasto = TrovaTastoDaMascheraS20(TastiMask(n - 1), "F_KEYS")
                                        With PaginaText(n_Pag).Pulsanti(idTasto)
                                            .Nome = TrovaIdPulsanteKeyF(TastiMask(n - 1))
                                            .Macro(1) = CostanteKernelDaValore(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 12 + (((n + nPulsanti) - Diff) * 14), 2), "Macro") '0E 
                                            .PortaCOM(1) = "COM_" & (Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 14 + (((n + nPulsanti) - Diff) * 14), 2), 16) - 1) ' FF 
                                            .IndPLC(1) = Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 16 + (((n + nPulsanti) - Diff) * 14), 2), 16).ToString ' FF 
                                            .PaginaDATA(1) = Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 18 + (((n + nPulsanti) - Diff) * 14), 4), 16).ToString ' FF FF
                                            .ValoreBit(1) = Convert.ToInt32(Tmp.Substring(Attrib_PK_R(n_Pag) * 2 + 22 + (((n + nPulsanti) - Diff) * 14), 4), 16).ToString 'FF FF
                                        End With
                                    Next
                                Next

                                nStep += 1

                            Case &H192 'Print Allarmi Text
                                ' Each alarm is found through a 4-byte absolute address in the
                                ' alarm pointer table; its text is one byte per cell for each
                                ' language, with no header in front.
                                Dim AddAllarmi(nAllarmi) As Integer

                                For n_Alrm As Integer = 0 To nAllarmi - 1
                                    AllarmeText(n_Alrm).IdAllarme = n_Alrm
                                    AddAllarmi(n_Alrm) = Convert.ToInt32(Tmp.Substring(All_List * 2 + ((n_Alrm - 0) * 8) + 0, 8), 16) - DeltaDec
                                    AllarmeText(n_Alrm).NomeAllarme = "Alr " & n_Alrm.ToString
                                    For n_Lng As Integer = 1 To nLingue
                                        Dim TmpLanguage As String = String.Empty
                                        For idTmpLingua As Integer = 0 To ((nCelleTerminale - 1) * 2) Step 2
                                            ' Language n of an alarm starts (n - 1) *
                                            ' nCelleTerminale * 2 characters after the alarm's
                                            ' start, as for text pages.
                                            TmpLanguage &= ChrW(Convert.ToInt32(Tmp.Substring(AddAllarmi(n_Alrm) * 2 + ((n_Lng - 1) * nCelleTerminale * 2) + idTmpLingua + 0, 2), 16))
                                        Next
                                        AllarmeText(n_Alrm).Testo(n_Lng - 1) = TmpLanguage
                                    Next
                                Next

                                nStep += 1
                            Case &H193
                                'Do Nothing

                            Case &H1F4 'Legge Lingue
                                ' The GRAPHIC path decodes the three list pointers and the
                                ' language names exactly as step 400 does.
                                DeltaDec = &H100
                                Lang_List = Convert.ToInt32(Tmp.Substring(0, 8), 16) - DeltaDec
                                Page_List = Convert.ToInt32(Tmp.Substring(8, 8), 16) - DeltaDec
                                All_List = Convert.ToInt32(Tmp.Substring(16, 8), 16) - DeltaDec

                                Lingue = New List(Of String)
                                Lingue.Clear()

                                For ContaLingua As Integer = 1 To nLingue
                                    Dim TmpLanguage As String = Tmp.Substring((Lang_List * 2) + ((ContaLingua - 1) * 20) + 0, 20)
                                    Dim LanguageName As String = String.Empty

                                    For idTmpLingua As Integer = 1 To TmpLanguage.Length Step 2
                                        LanguageName &= ChrW(Convert.ToInt32(TmpLanguage.Substring(idTmpLingua - 1, 2), 16))
                                    Next

                                    Lingue.Add(LanguageName)
                                Next

                                SelLang = 0
                                nStep += 1
                            Case &H1F5 'Legge Pagine
                                'Inizializzazione
                                Dim ArrayTmp(0) As Integer
                                ' A graphic page is parsed as a stream: after the fixed record,
                                ' the cursor idTmp walks texts, drawing primitives, dynamic
                                ' objects, variables, two key sections and touch keys in that
                                ' order, so a wrong size in any section shifts every section after
                                ' it.
                                Dim AddDataPage(nPagine) As Integer 'Indirizzo Dati x Pagina
                                Dim AddTextPage(nPagine) As Integer 'Indirizzo Testi x Pagina
                                Dim Attrib_KD_P(nPagine) As Integer 'Puntatore Tasti
                                Dim Attrib_Page(nPagine) As Integer 'Attributi Pagina
                                Dim AddAlarmPage(nPagine) As Integer 'Indirizzo Allarme x Pagina
                                Dim Attrib_Alr(nPagine) As Integer 'Attributi Allarme
                                Dim Attrib_KD_R(nPagine) As Integer
                                Dim sMacro(nPagine) As Integer
                                Dim MapFont(nPagine) As Integer
                                Dim lTitoli(nLingue) As Integer
                                Dim npTouch, nLng As Integer

                                For n_Pag As Integer = 0 To nPagine - 1
                                    ' Page pointers are looked up as in the text path: 4 bytes per
                                    ' page, made relative with DeltaDec.
                                    AddDataPage(n_Pag) = Convert.ToInt32(Tmp.Substring((Page_List * 2) + ((n_Pag - 0) * 8) + 0, 8), 16) - DeltaDec
                                    PaginaGraph(n_Pag).Attributi = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 0, 4), 16).ToString
                                    Attrib_Page(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 4, 8), 16)
                                    ' Graphic page record: Attributi (2 bytes), LED mask (4), then
                                    ' seven 4-byte addresses kept as stored without DeltaDec, then
                                    ' one 4-byte title address per language from character 68.
                                    AddTextPage(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 12, 8), 16)
                                    Attrib_KD_P(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 20, 8), 16)
                                    AddAlarmPage(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 28, 8), 16)
                                    Attrib_KD_R(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 36, 8), 16)
                                    Attrib_Alr(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 44, 8), 16) 'Puntatore alle macro
                                    MapFont(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 52, 8), 16)
                                    sMacro(n_Pag) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 60, 8), 16)

                                    For n_Lng As Integer = 0 To nLingue - 1
                                        lTitoli(n_Lng) = Convert.ToInt32(Tmp.Substring(AddDataPage(n_Pag) * 2 + 68 + (8 * (n_Lng - 0)), 8), 16)
                                    Next

                                    PaginaGraph(n_Pag).IdPagina = n_Pag
                                    PaginaGraph(n_Pag).NomePagina = "Pag " & n_Pag.ToString

                                    ' The object stream starts right after the title addresses;
                                    ' idTmp is a character index into Tmp and here points at the
                                    ' count byte of the text section.
                                    idTmp = (AddDataPage(n_Pag) * 2) + 68 + (8 * nLingue)
                                    nTesti = Convert.ToInt32(Tmp.Substring(idTmp, 2), 16) 'Numero Oggetti di Testo
                                    ' DimX1 and DimY1 are pixels per character cell and turn cell
                                    ' coordinates into pixels; an XMax of 319 with 40 columns
                                    ' gives 320 / 40 = 8.
                                    DimX1 = (Terminale.XMax + 1) / Terminale.NumCols
                                    DimY1 = (Terminale.YMax + 1) / Terminale.NumRows

                                    For iLng As Integer = 0 To nLingue - 1
                                        ' Only the first language's text count is read; for each
                                        ' further language one byte is stepped over and the same
                                        ' count assumed. Every language adds nTesti objects but
                                        ' writes into Oggetto(n_Txt), so the first nTesti objects
                                        ' receive each language's Testo(iLng).
                                        If iLng > 0 Then idTmp += 2 'Sele la seconda volta
                                        For n_Txt As Integer = 0 To nTesti - 1
                                            PaginaGraph(n_Pag).Oggetto.Add(New StrutturaOggetto)
                                            Dim TmpTesto As String = String.Empty
                                            Dim idCarattere As Integer = 0
                                            With PaginaGraph(n_Pag).Oggetto(n_Txt)
                                                ' Text record relative to idTmp: column at +2, row
                                                ' at +4, character size at +6, mode at +8 and the
                                                ' zero-terminated characters from +10; the byte at
                                                ' +0 is the preceding count or terminator.
                                                .X = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16) * DimX1
                                                .Y = Convert.ToInt32(Tmp.Substring(idTmp + 4, 2), 16) * DimY1
                                                .DimCarattere = CostanteKernelDaValore(Tmp.Substring(idTmp + 6, 2), "DimArea")
                                                ' A NORM size becomes D11 because Width and Height
                                                ' below read the digits at positions 1 and 2 of
                                                ' DimCarattere.
                                                If .DimCarattere = "NORM" Then .DimCarattere = "D11"
                                                .Modo = CostanteKernelDaValore(Tmp.Substring(idTmp + 8, 2), "Mode")
                                                tmpByteChar = Convert.ToInt32(Tmp.Substring(idTmp + 10 + (2 * idCarattere), 2), 16)
                                                ' Characters are read one byte at a time until a 00
                                                ' byte; Chr maps each byte through the system code
                                                ' page, whereas text pages use ChrW.
                                                While tmpByteChar <> 0
                                                    TmpTesto &= Chr(tmpByteChar)
                                                    idCarattere += 1
                                                    tmpByteChar = Convert.ToInt32(Tmp.Substring(idTmp + 10 + (2 * idCarattere), 2), 16)
                                                End While

                                                ' Width = horizontal multiplier × DimX1 × length and
                                                ' Height = vertical multiplier × DimY1, so D21 with
                                                ' DimX1 8 and a 5-letter text gives 2 * 8 * 5 = 80
                                                ' pixels.
                                                .Width = (CInt(.DimCarattere.Substring(1, 1)) * DimX1) * TmpTesto.Length
                                                .Height = (CInt(.DimCarattere.Substring(2, 1)) * DimY1)
                                                .Tipo = 2
                                                .Testo(iLng).Testo = TmpTesto
                                            End With
                                            ' Moves idTmp onto the terminating 00 byte, which then
                                            ' serves as the +0 byte of the next record.
                                            idTmp = idTmp + (10 + (2 * idCarattere))
                                        Next
                                    Next

                                    ' SaveFunz is the index where the next section's objects
                                    ' begin, so primitive n_Txt lands at Oggetto(n_Txt + nTesti).
                                    SaveFunz = nTesti

                                    idTmp += 2 'Lunghezza Tasti

                                    ' The primitive count is a 2-byte field just after the last
                                    ' text, and the first record's type byte follows it directly
                                    ' at +4.
                                    nFunz = Convert.ToInt32(Tmp.Substring(idTmp, 4), 16)
                                    For n_Txt As Integer = 0 To nFunz - 1
                                        PaginaGraph(n_Pag).Oggetto.Add(New StrutturaOggetto)
                                        With PaginaGraph(n_Pag).Oggetto(n_Txt + SaveFunz)
                                            Dim tmpTipo As String = Tmp.Substring(idTmp + 4, 2)
                                            ' Type codes 00 to 05 map to object kinds 0, 3, 6, 4,
                                            ' 10 and 8; any other code leaves Tipo as a new
                                            ' StrutturaOggetto has it.
                                            If tmpTipo = "00" Then
                                                .Tipo = 0
                                            ElseIf tmpTipo = "01" Then
                                                .Tipo = 3
                                            ElseIf tmpTipo = "02" Then
                                                .Tipo = 6
                                            ElseIf tmpTipo = "03" Then
                                                .Tipo = 4
                                            ElseIf tmpTipo = "04" Then
                                                .Tipo = 10
                                            ElseIf tmpTipo = "05" Then
                                                .Tipo = 8
                                            End If
                                            .Modo = CostanteKernelDaValore(Convert.ToInt32(Tmp.Substring(idTmp + 6, 2), 16).ToString, "Mode")
                                            Select Case .Tipo
                                                Case 0
                                                    ' Kind 0 record: type, mode and a 2-byte X and Y;
                                                    ' advancing 12 leaves the next record's type at +4,
                                                    ' where the loop reads it.
                                                    .X = Convert.ToInt32(Tmp.Substring(idTmp + 8, 4), 16)
                                                    .Y = Convert.ToInt32(Tmp.Substring(idTmp + 12, 4), 16)
                                                    idTmp = idTmp + 12
                                                Case 3
                                                    .X = Convert.ToInt32(Tmp.Substring(idTmp + 8, 4), 16)
                                                    .Y = Convert.ToInt32(Tmp.Substring(idTmp + 12, 4), 16)
                                                    ' Kind 3 stores width and height directly after X
                                                    ' and Y.
                                                    .Width = Convert.ToInt32(Tmp.Substring(idTmp + 16, 4), 16)
                                                    .Height = Convert.ToInt32(Tmp.Substring(idTmp + 20, 4), 16)
                                                    idTmp = idTmp + 20
                                                Case 6, 7, 8, 9, 10
                                                    .X = Convert.ToInt32(Tmp.Substring(idTmp + 8, 4), 16)
                                                    .Y = Convert.ToInt32(Tmp.Substring(idTmp + 12, 4), 16)
                                                    ' Kinds 6 to 10 store a second corner, converted to
                                                    ' a size: corners 10,20 and 50,60 give width 40 and
                                                    ' height 40.
                                                    .Width = Convert.ToInt32(Tmp.Substring(idTmp + 16, 4), 16) - .X
                                                    .Height = Convert.ToInt32(Tmp.Substring(idTmp + 20, 4), 16) - .Y
                                                    idTmp = idTmp + 20
                                                Case 4, 5
                                                    ' Kinds 4 and 5 store a 1-byte Height, a centre and
                                                    ' a 2-byte radius at +18; Width is twice the radius
                                                    ' and X and Y are both moved back by the radius, so
                                                    ' centre 100,80 with radius 15 gives X 85, Y 65 and
                                                    ' Width 30.
                                                    .Height = Convert.ToInt32(Tmp.Substring(idTmp + 8, 2), 16)
                                                    .Width = (Convert.ToInt32(Tmp.Substring(idTmp + 18, 4), 16) * 2)
                                                    .X = Convert.ToInt32(Tmp.Substring(idTmp + 10, 4), 16) - (.Width / 2)
                                                    .Y = Convert.ToInt32(Tmp.Substring(idTmp + 14, 4), 16) - (.Width / 2)
                                                    idTmp = idTmp + 18
                                            End Select
                                        End With
                                    Next

                                    SaveFunz += nFunz 'Aggiorna il contatore dei Funzionali 


                                    'Legge gli Objects Dinamici e i pulsanti Bmp (colleziono Fkeys)
                                    SaveObj = SaveFunz
                                    ' Both branches leave idTmp on the dynamic-object count: with
                                    ' no primitives the 2-byte primitive count is skipped (+4);
                                    ' otherwise the count lies just after the last record, 4
                                    ' characters past the cursor.
                                    If nFunz = 0 Then
                                        idTmp += 4 'Lunghezza Tasti
                                        nObject = Convert.ToInt32(Tmp.Substring(idTmp, 2), 16)
                                    Else
                                        idTmp += 2
                                        nObject = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16)
                                        '2E 05 0C 01 2E 02 430A00000000000000000300
                                        '2E 05 0C 01 2E 02 430A00000000000100000300
                                        '2E 05 0C 01 2E 02 430F00000000000000000212
                                        idTmp += 2
                                    End If

                                    ' Dynamic objects are 6-byte records with column and row in
                                    ' cells at +2 and +4; they become kind 12 objects placed after
                                    ' the primitives.
                                    For n_Txt As Integer = 0 To nObject - 1
                                        PaginaGraph(n_Pag).Oggetto.Add(New StrutturaOggetto)
                                        With PaginaGraph(n_Pag).Oggetto(n_Txt + SaveFunz)
                                            .X = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16) * DimX1
                                            .Y = Convert.ToInt32(Tmp.Substring(idTmp + 4, 2), 16) * DimY1
                                            .Tipo = 12

                                        End With
                                        idTmp = idTmp + 12
                                    Next

                                    idTmp = idTmp + 12 * (nObject - nObject)

                                    ' Only nObject / nLingue of the new objects are counted toward
                                    ' the next section's start, rounded by CInt to the nearest
                                    ' even number on halves, so 5 objects over 2 languages count
                                    ' as 2.
                                    SaveFunz += CInt(nObject / nLingue) 'Aggiorna il contatore dei Funzionali 

                                    ' The variable count byte sits one byte past the cursor; each
                                    ' variable record is 6 bytes with column at +4 and row at +6.
                                    nVarsPage = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16) 'Numeri di variabili all'interno della pagina
                                    For n_Var As Integer = 0 To nVarsPage - 1 'Numero varaibili statiche
                                        For n_Lng As Integer = 0 To nLingue - 1
                                            PaginaGraph(n_Pag).Oggetto.Add(New StrutturaOggetto)
                                            ' One object is added per language for each variable,
                                            ' but every language writes the same Oggetto(n_Var +
                                            ' SaveFunz), which gets kind 11 (&HB) and is completed
                                            ' by the variable pass after the page loop.
                                            With PaginaGraph(n_Pag).Oggetto(n_Var + SaveFunz) 'Si memorizza x Lingue
                                                .X = Convert.ToInt32(Tmp.Substring(idTmp + 4, 2), 16) * DimX1
                                                .Y = Convert.ToInt32(Tmp.Substring(idTmp + 6, 2), 16) * DimY1
                                                .Tipo = &HB
                                            End With
                                        Next
                                        idTmp = idTmp + 12
                                    Next

                                    ' LEDs are decoded from the page's mask exactly as for text
                                    ' pages.
                                    Temp_Led = Attrib_Page(n_Pag)
                                    For n As Integer = 0 To 27 '16 1F
                                        If (Temp_Led And CInt(2 ^ n)) = (2 ^ n) Then
                                            PaginaGraph(n_Pag).Pulsanti(n).StatoLed = True
                                        End If
                                    Next

                                    ' The first key section follows the variables: key mask at +4
                                    ' (2 bytes), function-key mask at +8 (4 bytes), 7-byte records
                                    ' from +16.
                                    MappaKeysP = Convert.ToInt32(Tmp.Substring(idTmp + 4, 4), 16) 'Indirizzo Mappa KeysP
                                    MappaFKeysP = Convert.ToInt32(Tmp.Substring(idTmp + 8, 8), 16) 'Indirizzo Mappa KeysFP
                                    nPulsanti = TrovaNumeroPulsantiAttivi(MappaKeysP)

                                    For n As Integer = 1 To nPulsanti
                                        idTasto = TrovaTastoDaMascheraS20(TastiMask(n - 1), "KEYS")
                                        With PaginaGraph(n_Pag).Pulsanti(idTasto)
                                            .Nome = TrovaIdPulsanteKey(TastiMask(n - 1))
                                            .Macro(0) = CostanteKernelDaValore(Tmp.Substring(idTmp + 16 + ((n - 1) * 14), 2), "Macro") '0E 
                                            .PortaCOM(0) = "COM_" & (Convert.ToInt32(Tmp.Substring(idTmp + 18 + ((n - 1) * 14), 2), 16) - 1) ' FF 
                                            .IndPLC(0) = Convert.ToInt32(Tmp.Substring(idTmp + 20 + ((n - 1) * 14), 2), 16).ToString ' FF 
                                            .PaginaDATA(0) = Convert.ToInt32(Tmp.Substring(idTmp + 22 + ((n - 1) * 14), 4), 16).ToString ' FF FF
                                            .ValoreBit(0) = Convert.ToInt32(Tmp.Substring(idTmp + 26 + ((n - 1) * 14), 4), 16).ToString 'FF FF
                                        End With
                                    Next

                                    nPulsanti1 = TrovaNumeroPulsantiAttivi(MappaFKeysP)
                                    For n As Integer = 1 To nPulsanti1
                                        idTasto = TrovaTastoDaMascheraS20(TastiMask(n - 1), "F_KEYS")
                                        With PaginaGraph(n_Pag).Pulsanti(idTasto)
                                            .Nome = TrovaIdPulsanteKeyF(TastiMask(n - 1))
                                            ' Function-key records follow the key records
                                            ' directly, so F-key n reads record nPulsanti + n - 1.
                                            .Macro(0) = CostanteKernelDaValore(Tmp.Substring(idTmp + 16 + (((n + nPulsanti) - 1) * 14), 2), "Macro") '0E 
                                            .PortaCOM(0) = "COM_" & (Convert.ToInt32(Tmp.Substring(idTmp + 18 + (((n + nPulsanti) - 1) * 14), 2), 16) - 1) ' FF 
                                            .IndPLC(0) = Convert.ToInt32(Tmp.Substring(idTmp + 20 + (((n + nPulsanti) - 1) * 14), 2), 16).ToString ' FF 
                                            .PaginaDATA(0) = Convert.ToInt32(Tmp.Substring(idTmp + 22 + (((n + nPulsanti) - 1) * 14), 4), 16).ToString ' FF FF
                                            .ValoreBit(0) = Convert.ToInt32(Tmp.Substring(idTmp + 26 + (((n + nPulsanti) - 1) * 14), 4), 16).ToString 'FF FF
                                        End With
                                    Next

                                    ' Places idTmp on the last record's ValoreBit field, so the
                                    ' second section's key mask lands at +4; with no records it
                                    ' advances 12, putting that mask at +16 right after the first
                                    ' header.
                                    idTmp += 26 + (((nPulsanti1 + nPulsanti) - 1) * 14)

                                    MappaKeysR = Convert.ToInt32(Tmp.Substring(idTmp + 4, 4), 16) 'Indirizzo Mappa Keys
                                    MappaFKeysR = Convert.ToInt32(Tmp.Substring(idTmp + 8, 8), 16) 'Indirizzo Mappa FKeys
                                    nPulsanti = TrovaNumeroPulsantiAttivi(MappaKeysR)

                                    For n As Integer = 1 To nPulsanti
                                        idTasto = TrovaTastoDaMascheraS20(TastiMask(n - 1), "KEYS")
                                        With PaginaGraph(n_Pag).Pulsanti(idTasto)
                                            .Nome = TrovaIdPulsanteKey(TastiMask(n - 1))
                                            .Macro(1) = CostanteKernelDaValore(Tmp.Substring(idTmp + 16 + ((n - 1) * 14), 2), "Macro") '0E 
                                            .PortaCOM(1) = "COM_" & (Convert.ToInt32(Tmp.Substring(idTmp + 18 + ((n - 1) * 14), 2), 16) - 1) ' FF 
                                            .IndPLC(1) = Convert.ToInt32(Tmp.Substring(idTmp + 20 + ((n - 1) * 14), 2), 16).ToString ' FF 
                                            .PaginaDATA(1) = Convert.ToInt32(Tmp.Substring(idTmp + 22 + ((n - 1) * 14), 4), 16).ToString ' FF FF
                                            .ValoreBit(1) = Convert.ToInt32(Tmp.Substring(idTmp + 26 + ((n - 1) * 14), 4), 16).ToString 'FF FF
                                        End With
                                    Next

                                    nPulsanti1 = TrovaNumeroPulsantiAttivi(MappaFKeysR)

                                    ' As in the text path, F-keys without keys force nPulsanti to
                                    ' 1 and iMacro to 2, which still makes F-key n read record n -
                                    ' 1.
                                    If (nPulsanti = 0) And (nPulsanti1 > 0) Then
                                        nPulsanti = 1
                                        iMacro = 2
                                    Else
                                        iMacro = 1
                                    End If

                                    For n As Integer = 1 To nPulsanti1
                                        idTasto = TrovaTastoDaMascheraS20(TastiMask(n - 1), "F_KEYS")
                                        With PaginaGraph(n_Pag).Pulsanti(idTasto)
                                            .Nome = TrovaIdPulsanteKeyF(TastiMask(n - 1))
                                            .Macro(1) = CostanteKernelDaValore(Tmp.Substring(idTmp + 16 + (((n + nPulsanti) - iMacro) * 14), 2), "Macro") '0E 
                                            .PortaCOM(1) = "COM_" & (Convert.ToInt32(Tmp.Substring(idTmp + 18 + (((n + nPulsanti) - iMacro) * 14), 2), 16) - 1) ' FF 
                                            .IndPLC(1) = Convert.ToInt32(Tmp.Substring(idTmp + 20 + (((n + nPulsanti) - iMacro) * 14), 2), 16).ToString ' FF 
                                            .PaginaDATA(1) = Convert.ToInt32(Tmp.Substring(idTmp + 22 + (((n + nPulsanti) - iMacro) * 14), 4), 16).ToString ' FF FF
                                            .ValoreBit(1) = Convert.ToInt32(Tmp.Substring(idTmp + 26 + (((n + nPulsanti) - iMacro) * 14), 4), 16).ToString 'FF FF
                                        End With
                                    Next

                                    ' Moves to the end of the last key record, or 16 characters
                                    ' past the header when there are none; the touch-key count
                                    ' byte follows.
                                    idTmp += 30 + (((nPulsanti + nPulsanti1) - iMacro) * 14)

                                    nPulsTouch = Convert.ToInt32(Tmp.Substring(idTmp, 2), 16) 'Numero Touch Screen

                                    idTmp += 2
                                    ' Touch keys are appended after every object created so far,
                                    ' so touch key nT lives at Oggetto(nFTouch + nT - 1).
                                    nFTouch = PaginaGraph(n_Pag).Oggetto.Count
                                    For npTouch = 1 To nPulsTouch
                                        TextPointer1 = Convert.ToInt32(Tmp.Substring(idTmp + (8 * (npTouch - 1)), 8), 16) 'Posizione Cursore VIDEO
                                    Next
                                    ' A For loop over a variable declared outside it leaves the
                                    ' counter one past the limit, so this skips 8 * nPulsTouch
                                    ' characters of 4-byte addresses, nothing when there are no
                                    ' touch keys; TextPointer1 keeps only the last address.
                                    idTmp += 8 * (npTouch - 1)

                                    For nT As Integer = 1 To nPulsTouch
                                        '0E 20 01 07 13 02 1E 02 54 02 74 02
                                        '0D 24 02 07 13 02 26 01 20 01 3C 02
                                        '072D0E000D000000000009020100100100800000008002FFFFFF
                                        '072F0D00200700000000090201001028008000000080702FFFFFF

                                        PaginaGraph(n_Pag).Oggetto.Add(New StrutturaOggetto)
                                        For nLng = 1 To nLingue
                                            ' One KeyTouch entry per language is created, while
                                            ' the fields below fill KeyTouch(0).
                                            PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).KeyTouch.Add(New StrutturaPulsanteTouch)
                                        Next
                                        With PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1)
                                            .IdObj = Convert.ToInt32(Tmp.Substring(idTmp + 0, 2), 16) 'Numero Oggetto
                                            'IDKEY = 128 --> KeyPad
                                            TmpConta = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16) 'Tipo Cursore
                                            ' A cursor byte above 128 marks the key with IdKey = 1
                                            ' and is reduced by 128 before the shape lookup;
                                            ' exactly 128 is not reduced and sets IdKey to 0.
                                            If TmpConta > 128 Then
                                                TmpConta -= 128
                                                PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).KeyTouch(0).IdKey = 1
                                            Else
                                                PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).KeyTouch(0).IdKey = 0
                                            End If
                                            ' Shape names are matched without regard to case; an
                                            ' unmatched name selects shape 4.
                                            Select Case CostanteKernelDaValore(TmpConta, "graphic")
                                                Case "ROUNDKEY"
                                                    .FormaCursore = 6 'KeyPad
                                                Case "RECTA"
                                                    .FormaCursore = 2 'Rettangolo
                                                Case "ROUNDRECTA"
                                                    .FormaCursore = 5 'Rettangolo Arrotondato
                                                Case Else
                                                    .FormaCursore = 4 'Ellisse
                                            End Select

                                            ' Position and size are in cells, scaled to pixels
                                            ' with DimX1 and DimY1.
                                            .X = Convert.ToInt32(Tmp.Substring(idTmp + 4, 2), 16) * DimX1
                                            .Y = Convert.ToInt32(Tmp.Substring(idTmp + 6, 2), 16) * DimY1
                                            .Width = Convert.ToInt32(Tmp.Substring(idTmp + 8, 2), 16) * DimX1
                                            .Height = Convert.ToInt32(Tmp.Substring(idTmp + 10, 2), 16) * DimY1
                                            .Tipo = 17
                                            .FontText = 0

                                            .ForeColor = Color.Black
                                            .BackColor = Color.Black
                                            .GraphColor = Color.Black
                                            .BoxColor = Color.Black
                                            .Modo = "DRAW"
                                        End With

                                        With PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).KeyTouch(0)
                                            ' Touch record fields from its start: first action set
                                            ' at +20 (macro), +22 (COM), +24 (PLC), +26
                                            ' (PaginaDATA, 2 bytes), +30 (ValoreBit, 2 bytes);
                                            ' second set at +34, +36, +38, +40 and +44.
                                            .Macro(0) = CostanteKernelDaValore(Tmp.Substring(idTmp + 20, 2), "Macro") '0E 
                                            .PaginaDATA(0) = Convert.ToInt32(Tmp.Substring(idTmp + 26, 4), 16).ToString
                                            '2A 04 0C 01 0B 08 00 00 00 00 00 00 00 00 00 00 00 00 00 00 02 80 00 01 00 
                                            .ValoreBit(0) = Convert.ToInt32(Tmp.Substring(idTmp + 30, 4), 16).ToString
                                            .PortaCOM(0) = "COM_" & (Convert.ToInt32(Tmp.Substring(idTmp + 22, 2), 16) - 1) ' FF 
                                            .IndPLC(0) = Convert.ToInt32(Tmp.Substring(idTmp + 24, 2), 16).ToString ' FF 
                                            .Macro(1) = CostanteKernelDaValore(Tmp.Substring(idTmp + 34, 2), "Macro") '0E 
                                            .PaginaDATA(1) = Convert.ToInt32(Tmp.Substring(idTmp + 40, 4), 16).ToString
                                            .ValoreBit(1) = Convert.ToInt32(Tmp.Substring(idTmp + 44, 4), 16).ToString
                                            .PortaCOM(1) = "COM_" & (Convert.ToInt32(Tmp.Substring(idTmp + 36, 2), 16) - 1) ' FF 
                                            .IndPLC(1) = Convert.ToInt32(Tmp.Substring(idTmp + 38, 2), 16).ToString ' FF 

                                        End With

                                        ' Objects with IdVar 0 carry their own key-face texts and
                                        ' a variable-length tail; any other touch record is taken
                                        ' as a fixed 24 bytes (48 characters).
                                        If PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).IdVar = 0 Then
                                            PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).Testo(0).Testo = String.Empty

                                            'Riposiziona il puntatore
                                            idTmp += 40

                                            For nLng = 1 To nLingue
                                                TextPointer2 = Convert.ToInt32(Tmp.Substring(idTmp + (8 * nLng), 8), 16) 'Posizione Cursore VIDEO
                                            Next
                                            ' After the loop nLng is nLingue + 1, so together with
                                            ' the +40 above this skips 40 + 8 * (nLingue + 1)
                                            ' characters, 56 for one language.
                                            idTmp += 8 * nLng 'Riposiziona il puntatore

                                            For n_Lng As Integer = 1 To nLingue
                                                ' Each language block starts with a text count, and
                                                ' a count of 0 empties TextTouch.
                                                nTesti = Convert.ToInt32(Tmp.Substring(idTmp, 2), 16)
                                                If nTesti = 0 Then PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).KeyTouch(0).TextTouch.Clear()

                                                For xTxt As Integer = 0 To nTesti - 1
                                                    PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).KeyTouch(0).TextTouch.Add(New StrutturaTestoKeyTouch)
                                                    With PaginaGraph(n_Pag).Oggetto(nT + nFTouch - 1).KeyTouch(0)
                                                        ' Key-face text coordinates stay in cells, whereas
                                                        ' page texts are scaled to pixels.
                                                        .TextTouch(xTxt).X = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16)
                                                        .TextTouch(xTxt).Y = Convert.ToInt32(Tmp.Substring(idTmp + 4, 2), 16)
                                                        .TextTouch(xTxt).DimCarattere = CostanteKernelDaValore(Tmp.Substring(idTmp + 6, 2), "DimArea")
                                                        If .TextTouch(xTxt).DimCarattere = "NORM" Then .TextTouch(xTxt).DimCarattere = "D11"
                                                        .TextTouch(xTxt).Modo = CostanteKernelDaValore(Tmp.Substring(idTmp + 8, 2), "Mode")
                                                        Dim TmpTesto As String = String.Empty
                                                        Dim idCarattere As Integer = 0
                                                        tmpByteChar = Convert.ToInt32(Tmp.Substring(idTmp + 10 + (2 * idCarattere), 2), 16)
                                                        While tmpByteChar <> 0
                                                            TmpTesto &= Chr(tmpByteChar)
                                                            idCarattere += 1
                                                            tmpByteChar = Convert.ToInt32(Tmp.Substring(idTmp + 10 + (2 * idCarattere), 2), 16)
                                                        End While
                                                        If .TextTouch(xTxt).DimCarattere = String.Empty Then .TextTouch(xTxt).DimCarattere = "D11"
                                                        ' The height multiplier is read as a hex digit from
                                                        ' position 2 of DimCarattere, after an empty size
                                                        ' has fallen back to D11.
                                                        .TextTouch(xTxt).Height = (Convert.ToInt32(.TextTouch(xTxt).DimCarattere.Substring(2, 1), 16) * DimY1)
                                                        .TextTouch(xTxt).Testo(0).Testo = TmpTesto
                                                        idTmp = idTmp + (10 + (2 * idCarattere))
                                                    End With
                                                Next
                                                ' Steps past the last terminator, or past the count
                                                ' byte when there were no texts, onto the next
                                                ' language's count.
                                                idTmp += 2
                                            Next
                                        Else
                                            '00 0A 00 07 13 02 00 02 30 01 44 03 28 01 00 01 6C 00 
                                            idTmp += 48
                                        End If
                                    Next
                                Next

                                idTmp += 4
                                For n_Pag As Integer = 0 To nPagine - 1
                                    For n As Integer = 0 To PaginaGraph(n_Pag).Oggetto.Count - 1
                                        ' The variable pass runs after every page is parsed and
                                        ' completes each kind 11 object, using its IdObj as the
                                        ' index into ElencoVariabili.
                                        If PaginaGraph(n_Pag).Oggetto(n).Tipo = 11 Then 'Variabile
                                            Save_Var = 0
                                            ' Descriptor fields are read at fixed offsets from the
                                            ' start of Tmp, in the text-page order shifted by one
                                            ' byte: VarAddress 2, DecDig 6, FormWide 8, DimArea
                                            ' 10, PlcAddr 12, Attrib 14, Minimo 18, Massimo 26,
                                            ' scale values 34/42/50, ScaleValRef 58, Pointer 66,
                                            ' IndIndice 74, final count 78.
                                            idTmp = 0
                                            PaginaGraph(n_Pag).Oggetto(n).Testo(0).Testo = String.Empty
                                            TmpMappa = PaginaGraph(n_Pag).Oggetto(n).IdObj
                                            AddPointer = 2 : NByte = 4
                                            idTmp += AddPointer
                                            VarAddress = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16)

                                            AddPointer = NByte + AddPointer : NByte = 2
                                            idTmp += 4
                                            DecDig = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16)
                                            ' Here Decimali keeps the masked value divided by 32,
                                            ' without the recoding applied to text-page variables.
                                            Decimali = CInt((DecDig And VARS_SLIDE) / 32)
                                            Digit = (DecDig And 31)

                                            AddPointer = NByte + AddPointer
                                            idTmp += NByte
                                            FormWide = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16)
                                            myForm = (FormWide And &HF8)
                                            myWide = (FormWide And &H7)
                                            ConSegno = 0
                                            If myForm = VARS_INT Or myForm = VARS_INT_0 Then ConSegno = 1

                                            AddPointer = NByte + AddPointer
                                            idTmp += NByte
                                            DimArea = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16)
                                            VarDim = (DimArea And VARS_TACHI_2)
                                            IndVarInt = (DimArea And &HF)

                                            ' Grows ElencoVariabili with named entries until index
                                            ' TmpMappa exists, so with 3 entries and TmpMappa 5 it
                                            ' adds VAR_003, VAR_004 and VAR_005.
                                            While ElencoVariabili.Count <= TmpMappa
                                                ElencoVariabili.Add(New StrutturaVariabile)
                                                ElencoVariabili(ElencoVariabili.Count - 1).Nome = "VAR_" & (ElencoVariabili.Count - 1).ToString.PadLeft(3, "0")
                                                For Langs As Integer = 0 To Lingue.Count - 1
                                                    ElencoVariabili(ElencoVariabili.Count - 1).LingueStr.Add(New StrutturaVarStr)
                                                Next
                                            End While
                                            With ElencoVariabili(TmpMappa)
                                                .IdVar = VarAddress
                                                ' For VARS_OBJ and VARS_BIT_OBJ the whole DecDig
                                                ' byte is stored as CifreIntere and no decimals are
                                                ' kept.
                                                If myForm = VARS_OBJ Or myForm = VARS_BIT_OBJ Then
                                                    .CifreIntere = DecDig.ToString
                                                    .CifreDecimali = "0"
                                                Else
                                                    .CifreIntere = Digit.ToString
                                                    .CifreDecimali = Decimali.ToString
                                                End If
                                                ' IdVar ends up equal to the list index TmpMappa.
                                                .IdVar = TmpMappa
                                                .TipoVar = CostanteKernelDaValore(myForm.ToString, "Constants").Substring(4)
                                                .Dimensione = CostanteKernelDaValore(myWide.ToString.PadLeft(2, "0"), "Wide")
                                                .AreaVar = CostanteKernelDaValore(IndVarInt.ToString, "AreaVar") 'Indirizzo Area Variabile

                                                AddPointer = NByte + AddPointer : NByte = 2
                                                idTmp += NByte
                                                PlcAddr = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16)
                                                .IndPLC = PlcAddr.ToString

                                                AddPointer = NByte + AddPointer : NByte = 4 'FF | FF
                                                idTmp += 2
                                                Attrib = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16)
                                                ' Port and flag bits are decoded exactly as for
                                                ' text-page variables.
                                                If ((1 And Attrib) = 1 And (2 And Attrib) = 2) Then
                                                    .ComPort = CostanteKernelDaValore("03", "Attributi")
                                                ElseIf ((1 And Attrib) = 1) Then
                                                    .ComPort = CostanteKernelDaValore("01", "Attributi")
                                                ElseIf ((2 And Attrib) = 2) Then
                                                    .ComPort = CostanteKernelDaValore("02", "Attributi")
                                                End If
                                                If ((4 And Attrib)) = 4 Then .ENA = True
                                                If ((8 And Attrib)) = 8 Then .IMM = True
                                                If ((16 And Attrib)) = 16 Then .REMOTE = True
                                                If ((32 And Attrib)) = 32 Then .RFS = True
                                                If ((128 And Attrib)) = 128 Then .INDEX = True
                                                If ((256 And Attrib)) = 256 Then .INIBIT = True
                                                If ((512 And Attrib)) = 512 Then .ENG = True

                                                If ((&H800 And Attrib)) = &H800 Then .RIC = True
                                                If ((&H1000 And Attrib)) = &H1000 Then .SCALE = True
                                                If ((&H2000 And Attrib)) = &H2000 Then .OMR_HEX = True

                                                AddPointer = NByte + AddPointer : NByte = 8
                                                idTmp += 4
                                                .Minimo = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString

                                                AddPointer = NByte + AddPointer
                                                idTmp += NByte
                                                .Massimo = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString

                                                AddPointer = NByte + AddPointer
                                                idTmp += NByte
                                                If .ENG = True Then
                                                    .ValEngX = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString
                                                Else
                                                    .ScaleBitZero = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString
                                                End If

                                                AddPointer = NByte + AddPointer
                                                idTmp += NByte
                                                If .ENG = True Then
                                                    .ValEngY = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString
                                                Else
                                                    .ScaleBitRef = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString
                                                End If

                                                AddPointer = NByte + AddPointer
                                                idTmp += NByte
                                                If .ENG = True Then
                                                    .ValEngZ = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString
                                                Else
                                                    .ScaleValZero = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString
                                                End If

                                                AddPointer = NByte + AddPointer
                                                idTmp += NByte
                                                .ScaleValRef = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString

                                                AddPointer = NByte + AddPointer
                                                idTmp += NByte
                                                Pointer = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16)

                                                AddPointer = NByte + AddPointer : NByte = 4 'Bit Index FF FF
                                                ' Pointer is a 4-byte field, so the cursor moves 8
                                                ' characters to reach IndIndice.
                                                idTmp += 8
                                                Dim ValIndice As Integer = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16)
                                                .IndIndice = ValIndice.ToString

                                                AddPointer = NByte + AddPointer : NByte = 2
                                                idTmp += 4
                                                ' The final byte is Num_Ref for the chart forms and
                                                ' NumElementi for all other forms, with the other
                                                ' field set to "0".
                                                Select Case myForm
                                                    Case VARS_GRAPH, VARS_GRAPH_XY, VARS_GRAPH_GAUSS, VARS_HISTO, VARS_VISTO
                                                        .Num_Ref = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString
                                                        .NumElementi = "0"
                                                    Case Else
                                                        .Num_Ref = "0"
                                                        .NumElementi = Convert.ToInt32(Tmp.Substring(idTmp, NByte), 16).ToString
                                                End Select

                                                Select Case myForm
                                                    Case VARS_BIT_STR, VARS_BIT_OBJ
                                                        .Ref_0 = "0"
                                                        .Ref_1 = "0"
                                                        ' Bit forms store IndIndice - 1, so 4 gives "3";
                                                        ' chart forms divide by 256 with CInt rounding, so
                                                        ' 0A00 (2560) gives "10"; other forms use "0".
                                                        .Bit_Index = (ValIndice - 1).ToString
                                                    Case VARS_GRAPH, VARS_GRAPH_XY, VARS_GRAPH_GAUSS
                                                        ' Chart forms keep ScaleValRef and Pointer as their
                                                        ' two references.
                                                        .Ref_0 = .ScaleValRef
                                                        .Ref_1 = Pointer.ToString
                                                        .Bit_Index = CInt(ValIndice / 256).ToString
                                                    Case VARS_HISTO, VARS_VISTO
                                                        .Ref_0 = "0"
                                                        .Ref_1 = "0"
                                                        .Bit_Index = CInt(ValIndice / 256).ToString
                                                    Case Else
                                                        .Ref_0 = "0"
                                                        .Ref_1 = "0"
                                                        .Bit_Index = "0"
                                                End Select
                                            End With

                                            ' String tables are read as in the text path, but the
                                            ' counts come from the Massimo and Minimo strings
                                            ' stored just above.
                                            If (Save_Var = 0) And (Pointer <> 0) Then
                                                Select Case myForm 'Leggi Tutto stringhe e analogiche
                                                    Case VARS_OBJ
                                                    Case VARS_BIT_OBJ
                                                    Case VARS_STR  'LEGGE VARIABILE STRINGA
                                                        With ElencoVariabili(TmpMappa)
                                                            Dim xStr As Integer = CInt(.Massimo) - CInt(.Minimo) + 1 'NumeroStringhe
                                                            Dim yStr As Integer = DecDig

                                                            For n_Lng As Integer = 1 To nLingue
                                                                Array.Resize(.LingueStr(n_Lng - 1).ElencoStringheV, xStr)
                                                                Array.Resize(.LingueStr(n_Lng - 1).ElencoStringheF, 0)

                                                                For nMaxStr As Integer = 0 To xStr - 1
                                                                    Dim StrTmp As String = String.Empty
                                                                    Dim StrHex As String = Tmp.Substring((Pointer - DeltaDec) * 2 + 0 + (nMaxStr * yStr * 2) + ((n_Lng - 1) * yStr * xStr * 2), (yStr * 2))
                                                                    For i As Integer = 1 To StrHex.Length Step 2
                                                                        StrTmp &= ChrW(Convert.ToInt32(StrHex.Substring(i - 1, 2), 16))
                                                                    Next
                                                                    .LingueStr(n_Lng - 1).ElencoStringheV(nMaxStr) = StrTmp
                                                                Next
                                                            Next
                                                        End With

                                                    Case VARS_BIT_STR  'LEGGE VARIABILE ANALOGICA
                                                        With ElencoVariabili(TmpMappa)
                                                            Dim xBit As Integer = CInt(.Massimo) - CInt(.Minimo) + 1 'NumeroStringhe
                                                            Dim yBit As Integer = DecDig

                                                            For n_Lng As Integer = 1 To nLingue
                                                                Array.Resize(.LingueStr(n_Lng - 1).ElencoStringheV, 16)
                                                                Array.Resize(.LingueStr(n_Lng - 1).ElencoStringheF, 16)

                                                                For n_Read As Integer = 1 To 2 'Quanti bits devo leggere (comprendre ON e OFF)
                                                                    Dim StrBit As String = String.Empty
                                                                    Dim BitHex As String = Tmp.Substring((Pointer - DeltaDec) * 2 + 0 + (((n_Read - 1) * yBit) * 2) + (((n_Lng - 1) * (yBit) * 2) * 2), (yBit * 2))
                                                                    For i As Integer = 1 To BitHex.Length Step 2
                                                                        StrBit &= ChrW(Convert.ToInt32(BitHex.Substring(i - 1, 2), 16))
                                                                    Next
                                                                    Dim DecBit As Integer = 0
                                                                    ' When the table is read for VARS_BIT_STR, this
                                                                    ' search replaces the Bit_Index set above with the
                                                                    ' exponent of IndIndice, so 4 becomes "2".
                                                                    For idxBit As Integer = 0 To 32
                                                                        If ((2 ^ idxBit) = CInt(.IndIndice)) Then
                                                                            DecBit = idxBit
                                                                            Exit For
                                                                        End If
                                                                    Next
                                                                    .Bit_Index = DecBit.ToString
                                                                    If n_Read = 1 Then
                                                                        .LingueStr(n_Lng - 1).ElencoStringheV(DecBit) = StrBit
                                                                    Else
                                                                        .LingueStr(n_Lng - 1).ElencoStringheF(DecBit) = StrBit
                                                                    End If
                                                                Next
                                                            Next
                                                        End With
                                                End Select
                                                Save_Var = 1
                                            End If

                                            ' Size and placeholder text are computed for every
                                            ' form except the two object forms, using the variable
                                            ' at the object's IdVar.
                                            If (myForm <> VARS_BIT_OBJ) And (myForm <> VARS_OBJ) Then
                                                TmpMappa = PaginaGraph(n_Pag).Oggetto(n).IdVar
                                                With PaginaGraph(n_Pag).Oggetto(n)
                                                    TmpConta = CInt(ElencoVariabili(TmpMappa).CifreIntere)
                                                    If ConSegno > 0 Then TmpConta += 1
                                                    ' Cells = digits, +1 for a sign, +1 + decimals when
                                                    ' there are decimals: 4 digits, signed, 2 decimals
                                                    ' give 8 cells, 64 pixels wide with D11 and DimX1 8.
                                                    If CInt(ElencoVariabili(TmpMappa).CifreDecimali) > 0 Then TmpConta = TmpConta + 1 + CInt(ElencoVariabili(TmpMappa).CifreDecimali)
                                                    Select Case myForm
                                                        Case VARS_GRAPH, VARS_GRAPH_XY, VARS_GRAPH_GAUSS, VARS_HISTO, VARS_VISTO
                                                            ' Chart forms take their width in cells from
                                                            ' Bit_Index and their height from IndStrumento.
                                                            .Width = CInt(ElencoVariabili(TmpMappa).Bit_Index) * DimX1
                                                            .Height = CInt(ElencoVariabili(TmpMappa).IndStrumento) * DimY1
                                                        Case Else
                                                            .Width = (CInt(.DimCarattere.Substring(1, 1)) * DimX1) * TmpConta
                                                            .Height = CInt(.DimCarattere.Substring(2, 1)) * DimY1
                                                    End Select
                                                    .Modo = "DRAW"
                                                End With
                                                For n_Lng As Integer = 1 To nLingue
                                                    With PaginaGraph(n_Pag).Oggetto(n)
                                                        Dim TestoVar As String = String.Empty
                                                        If ConSegno > 0 Then TestoVar &= "+"
                                                        ' The placeholder spells out the field layout with V
                                                        ' characters; the example above becomes "+VVVV.VV"
                                                        ' in every language.
                                                        TestoVar &= StrDup(CInt(ElencoVariabili(TmpMappa).CifreIntere), "V")
                                                        If CInt(ElencoVariabili(TmpMappa).CifreDecimali) > 0 Then TestoVar = TestoVar & "." & StrDup(CInt(ElencoVariabili(TmpMappa).CifreDecimali), "V")
                                                        .Testo(n_Lng - 1).Testo = TestoVar
                                                    End With
                                                Next
                                            End If
                                        End If
                                    Next
                                Next

                                ' idCellaVar is reset here and set again from ImgGrafica's upper
                                ' bound before images are numbered.
                                idCellaVar = 0
                                nStep += 1

                            Case &H1F6 'Print Allarmi Graph
                                Dim AddAllarmi(nAllarmi) As Integer

                                For n_Alrm As Integer = 0 To nAllarmi - 1
                                    ' Alarm records are found through the alarm pointer table, as
                                    ' for text alarms.
                                    AddAllarmi(n_Alrm) = Convert.ToInt32(Tmp.Substring(All_List * 2 + ((n_Alrm - 0) * 8) + 0, 8), 16) - DeltaDec ' da 0 a xx
                                    AllarmeGraph(n_Alrm).NomeAllarme = "Alr " & n_Alrm.ToString

                                    '###----------------------------------------###
                                    idTmp = AddAllarmi(n_Alrm) * 2 + (8 + 25) + (8 * nLingue)
                                    ' The alarm's object stream starts 33 characters plus 8 per
                                    ' language after its start and is parsed with the same text,
                                    ' primitive and dynamic-object rules as a page; alarm texts
                                    ' fill only Testo(0).
                                    nTesti = Convert.ToInt32(Tmp.Substring(idTmp, 2), 16) 'Numero Oggetti di Testo

                                    For n_Lng As Integer = 0 To nLingue - 1
                                        If n_Lng > 0 Then idTmp += 2 'Sele la seconda volta
                                        For n_Txt As Integer = 0 To nTesti - 1
                                            AllarmeGraph(n_Alrm).Oggetto.Add(New StrutturaOggetto)
                                            Dim TmpTesto As String = String.Empty
                                            Dim idCarattere As Integer = 0
                                            With AllarmeGraph(n_Alrm).Oggetto(n_Txt)
                                                .X = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16) * DimX1
                                                .Y = Convert.ToInt32(Tmp.Substring(idTmp + 4, 2), 16) * DimY1
                                                .DimCarattere = CostanteKernelDaValore(Tmp.Substring(idTmp + 6, 2), "DimArea")
                                                If .DimCarattere = "NORM" Then .DimCarattere = "D11"
                                                .Modo = CostanteKernelDaValore(Tmp.Substring(idTmp + 8, 2), "Mode")
                                                'Legge la Stringa
                                                tmpByteChar = Convert.ToInt32(Tmp.Substring(idTmp + 10 + (2 * idCarattere), 2), 16)
                                                While tmpByteChar <> 0
                                                    TmpTesto &= Chr(tmpByteChar)
                                                    idCarattere += 1
                                                    tmpByteChar = Convert.ToInt32(Tmp.Substring(idTmp + 10 + (2 * idCarattere), 2), 16)
                                                End While

                                                .Width = (CInt(.DimCarattere.Substring(1, 1)) * DimX1) * TmpTesto.Length
                                                .Height = CInt(.DimCarattere.Substring(2, 1)) * DimY1
                                                .Tipo = 2
                                                .Testo(0).Testo = TmpTesto
                                            End With
                                            idTmp = idTmp + (10 + (2 * idCarattere))
                                        Next
                                    Next

                                    SaveFunz = nTesti

                                    idTmp += 2 'Lunghezza Tasti

                                    ' Primitive records follow the same layout and kind mapping as
                                    ' on pages; here the mode byte is passed to the lookup as its
                                    ' two hex characters.
                                    nFunz = Convert.ToInt32(Tmp.Substring(idTmp, 4), 16)
                                    For n_Txt As Integer = 0 To nFunz - 1
                                        AllarmeGraph(n_Alrm).Oggetto.Add(New StrutturaOggetto)
                                        With AllarmeGraph(n_Alrm).Oggetto(n_Txt + SaveFunz)
                                            Dim tmpTipo As String = Tmp.Substring(idTmp + 4, 2)
                                            If tmpTipo = "00" Then
                                                .Tipo = 0
                                            ElseIf tmpTipo = "01" Then
                                                .Tipo = 3
                                            ElseIf tmpTipo = "02" Then
                                                .Tipo = 6
                                            ElseIf tmpTipo = "03" Then
                                                .Tipo = 4
                                            ElseIf tmpTipo = "04" Then
                                                .Tipo = 10
                                            ElseIf tmpTipo = "05" Then
                                                .Tipo = 8
                                            End If
                                            .Modo = CostanteKernelDaValore(Tmp.Substring(idTmp + 6, 2), "Mode")
                                            Select Case .Tipo
                                                Case 0
                                                    .X = Convert.ToInt32(Tmp.Substring(idTmp + 8, 4), 16)
                                                    .Y = Convert.ToInt32(Tmp.Substring(idTmp + 12, 4), 16)
                                                    idTmp = idTmp + 12
                                                Case 3
                                                    .X = Convert.ToInt32(Tmp.Substring(idTmp + 8, 4), 16)
                                                    .Y = Convert.ToInt32(Tmp.Substring(idTmp + 12, 4), 16)
                                                    .Width = Convert.ToInt32(Tmp.Substring(idTmp + 16, 4), 16)
                                                    .Height = Convert.ToInt32(Tmp.Substring(idTmp + 20, 4), 16)
                                                    idTmp = idTmp + 20
                                                Case 6, 7, 8, 9, 10
                                                    .X = Convert.ToInt32(Tmp.Substring(idTmp + 8, 4), 16)
                                                    .Y = Convert.ToInt32(Tmp.Substring(idTmp + 12, 4), 16)
                                                    .Width = Convert.ToInt32(Tmp.Substring(idTmp + 16, 4), 16) - .X
                                                    .Height = Convert.ToInt32(Tmp.Substring(idTmp + 20, 4), 16) - .Y
                                                    idTmp = idTmp + 20
                                                Case 4, 5
                                                    .Height = Convert.ToInt32(Tmp.Substring(idTmp + 8, 2), 16)
                                                    .Width = (Convert.ToInt32(Tmp.Substring(idTmp + 18, 4), 16) * 2)
                                                    .X = Convert.ToInt32(Tmp.Substring(idTmp + 10, 4), 16) - (.Width / 2)
                                                    .Y = Convert.ToInt32(Tmp.Substring(idTmp + 14, 4), 16) - (.Width / 2)
                                                    idTmp = idTmp + 18
                                            End Select
                                        End With
                                    Next
                                    SaveFunz += nFunz 'Aggiorna il contatore dei Funzionali 

                                    'Legge gli Objects Dinamici e i pulsanti Bmp (colleziono Fkeys)
                                    SaveObj = SaveFunz
                                    ' The dynamic-object count is located by the same two branches
                                    ' as on pages.
                                    If nFunz = 0 Then
                                        idTmp += 4
                                        nObject = Convert.ToInt32(Tmp.Substring(idTmp, 2), 16)
                                    Else
                                        idTmp += 2
                                        nObject = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16)
                                        idTmp += 2
                                    End If

                                    For n_Txt As Integer = 0 To nObject - 1
                                        AllarmeGraph(n_Alrm).Oggetto.Add(New StrutturaOggetto)
                                        With AllarmeGraph(n_Alrm).Oggetto(n_Txt + SaveObj)
                                            .X = Convert.ToInt32(Tmp.Substring(idTmp + 2, 2), 16) * DimX1
                                            .Y = Convert.ToInt32(Tmp.Substring(idTmp + 4, 2), 16) * DimY1
                                            .Tipo = 12
                                            idTmp += 12
                                        End With
                                    Next
                                    ' The cursor left here is not carried over, because the next
                                    ' alarm recomputes idTmp from its own pointer.
                                    idTmp += 12 * (nObject - CInt(nObject / nLingue))
                                    If nObject <> 0 Then idTmp -= 2

                                Next

                                ' Image numbering continues after the images already in
                                ' ImgGrafica, so the first new image gets UBound + 1.
                                idCellaVar = UBound(ImgGrafica)
                                For n_Pag As Integer = 0 To nPagine - 1
                                    For n As Integer = 0 To PaginaGraph(n_Pag).Oggetto.Count - 1
                                        ' Tipo - 12 picks the objects that get images: 0 for
                                        ' dynamic objects (kind 12), 5 for touch keys (kind 17).
                                        Select Case PaginaGraph(n_Pag).Oggetto(n).Tipo - 12
                                            Case 0
                                                With PaginaGraph(n_Pag).Oggetto(n)
                                                    idTmp = 0
                                                    idCellaVar += 1 ' Identificativo delle immagini che compongono le pagine
                                                    AddPointer = 6 : NByte = 2
                                                    .Testo(0).Testo = String.Empty

                                                    .Modo = "DEL"

                                                    ' Width and height bytes are cells scaled by DimX1
                                                    ' and DimY1, so 4 by 3 cells with 8-pixel cells give
                                                    ' 32 by 24.
                                                    .Width = Convert.ToInt32(Tmp.Substring(idTmp + AddPointer, NByte), 16) * DimX1
                                                    AddPointer = 8 : .Height = Convert.ToInt32(Tmp.Substring(idTmp + AddPointer, NByte), 16) * DimY1
                                                    .DimCarattere = idCellaVar.ToString
                                                    ' Image data length is height in pixels × width in
                                                    ' cells × 2 characters, 24 * 4 * 2 = 192 in that
                                                    ' example.
                                                    AddPointer = 10 : NByte = .Height * CInt(.Width / DimX1) * 2
                                                    ' ReDim Preserve grows ImgGrafica so its upper bound
                                                    ' is idCellaVar, keeping the earlier images.
                                                    ReDim Preserve ImgGrafica(idCellaVar)
                                                    ' Each image string is the width and height as five
                                                    ' digits each, 00032 and 00024 here, followed by the
                                                    ' map built by TrovaMappaObj.
                                                    ImgGrafica(idCellaVar) = Format(.Width, "00000") & Format(.Height, "00000") & TrovaMappaObj(Mid(Tmp, idTmp + AddPointer, NByte), .Width, .Height) 'Formattazione della stringa
                                                    ' Dynamic objects store the image string itself in
                                                    ' IdObj and its number in DimCarattere.
                                                    .IdObj = ImgGrafica(idCellaVar)
                                                    idTmp = idTmp + AddPointer + NByte - 6
                                                End With
                                            Case 5
                                                With PaginaGraph(n_Pag).Oggetto(n)
                                                    ' Only touch keys with IdVar 1 get an image, drawn
                                                    ' with mode DRAW instead of DEL.
                                                    If PaginaGraph(n_Pag).Oggetto(n).IdVar = 1 Then
                                                        idTmp = 0
                                                        idCellaVar += 1 ' Identificativo delle immagini che compongono le pagine
                                                        AddPointer = 6 : NByte = 2
                                                        .Testo(0).Testo = String.Empty

                                                        .Modo = "DRAW"
                                                        .Width = Convert.ToInt32(Tmp.Substring(idTmp + AddPointer, NByte), 16) * DimX1
                                                        AddPointer = 8 : .Height = Convert.ToInt32(Tmp.Substring(idTmp + AddPointer, NByte), 16) * DimY1
                                                        AddPointer = 10 : NByte = .Height * CInt(.Width / DimX1) * 2
                                                        Array.Resize(ImgGrafica, idCellaVar + 1)
                                                        ImgGrafica(idCellaVar) = Format(.Width, "00000") & Format(.Height, "00000") & TrovaMappaObj(Mid(Tmp, idTmp + AddPointer, NByte), .Width, .Height) 'Formattazione della stringa
                                                        ' Touch keys store just the image number in IdObj.
                                                        PaginaGraph(n_Pag).Oggetto(n).IdObj = idCellaVar
                                                        idTmp = idTmp + AddPointer + NByte - 6
                                                    End If
                                                End With
                                        End Select
                                    Next
                                Next

                                ' Kind 12 objects of graphic alarms become images the same way,
                                ' continuing the same numbering.
                                For n_Alrm As Integer = 0 To nAllarmi - 1
                                    For n As Integer = 0 To AllarmeGraph(n_Alrm).Oggetto.Count - 1
                                        If AllarmeGraph(n_Alrm).Oggetto(n).Tipo = 12 Then
                                            With AllarmeGraph(n_Alrm).Oggetto(n)
                                                idTmp = 0
                                                idCellaVar += 1 ' Identificativo delle immagini che compongono le pagine
                                                AddPointer = 6 : NByte = 2
                                                .Testo(0).Testo = String.Empty
                                                .Modo = "DEL"
                                                .Width = Convert.ToInt32(Tmp.Substring(idTmp + AddPointer, NByte), 16) * DimX1
                                                AddPointer = 8 : .Height = Convert.ToInt32(Tmp.Substring(idTmp + AddPointer, NByte), 16) * DimY1
                                                .DimCarattere = idCellaVar.ToString
                                                AddPointer = 10 : NByte = .Height * CInt(.Width / DimX1) * 2
                                                ReDim Preserve ImgGrafica(idCellaVar)
                                                ImgGrafica(idCellaVar) = Format(.Width, "00000") & Format(.Height, "00000") & TrovaMappaObj(Mid(Tmp, idTmp + AddPointer, NByte), .Width, .Height) 'Formattazione della stringa
                                                .IdObj = ImgGrafica(idCellaVar)
                                                idTmp = idTmp + AddPointer + NByte - 6
                                            End With
                                        End If
                                    Next
                                Next

                                nStep += 1

                            Case &H1F7
                        End Select
                    Loop While (nStep >= &H190 And nStep < &H193) Or (nStep >= &H1F4 And nStep < &H1F7)

                    ' The success message and both flags are set only after every decode step has
                    ' run without an exception.
                    Messaggio = ResourcesLang(353)
                    Titolo = ResourcesLang(44)
                    FlgOK = True
                    FlgClose = True
                End If

            End If
        Catch ex As System.Exception
            ' Any exception while reading or decoding, such as a Substring past the end of Tmp or
            ' a malformed hex field, ends the import here; its message is reported, FlgClose is
            ' set, and the shared lists keep whatever was filled before the failure.
            Messaggio = ex.Message
            Titolo = ResourcesLang(VARS_OBJ)
            FlgOK = False
            FlgClose = True
        End Try

    End Sub

End Class
