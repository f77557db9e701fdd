' Emits pieces of an assembler source through the shared FileWriter: a default block for a serial
' port, one configuration record per external variable, and long pointers to compiled images.
' Helpers escape message text, remap symbol codes, format hex, read a key from Settings.cfg and
' scan pages.map for images that straddle a 16MB boundary. Each writer appends in place, so the
' order of the WriteLine calls is the record layout, and callers must invoke them in the order the
' assembler tables expect. Option Compare Text makes every = and Select Case on strings here
' case-insensitive, so "can_0" still selects the CAN_0 case.
Option Compare Text

Imports System.IO

Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm



    'scrive i dati di defult per le comunicazioni seriali premiate 
    Public Sub RiempiDatiSerialiDefault(Letter As String, FlgEth As Boolean)
        ' Lays out the _COM_<Letter>_SET record field by field. The directive order (a long baud,
        ' then bytes and words) is the structure layout, so adding or reordering a line shifts
        ' every later field. Only baud rate and protocol carry non-zero values; with Letter "A"
        ' the label becomes _COM_A_SET and the counters N_EXT_VARS_A and KEY_ADDR_A.
        With FileWriter
            .WriteLine("       .GLOBAL _COM_" & Letter & "_SET")
            .WriteLine("_COM_" & Letter & "_SET:")
            .WriteLine("       .long   " & "115200" & "             ; Baud Rate")
            ' The Ethernet protocol symbol is used only when FlgEth and Terminale.Opzioni(18) are
            ' both true; in every other case the port gets the kernel slave protocol.
            If (FlgEth AndAlso Terminale.Opzioni(18)) = True Then
                .WriteLine("       .byte   PROTO_" & Terminale.ProtoETH & "    ; Protocol")
            Else
                .WriteLine("       .byte   PROTO_KER_SLAVE    ; Protocol")
            End If
            .WriteLine("       .byte   0x08               ; Bits")
            .WriteLine("       .byte   NO_PARITY          ; Parity")
            .WriteLine("       .byte   0x01               ; Stop Bit")
            .WriteLine("       .word   0x00               ; Offset Read Address")
            .WriteLine("       .byte   0x00               ; Master Delay (msec)")
            .WriteLine("       .byte   0x00               ; Slave  Delay (msec)")
            .WriteLine("       .byte   0x00               ; COM_T_RECOVER (1/10 sec) recovery from com failure")
            .WriteLine("       .byte   0x00               ; EXT_VAR Timer COM_" & Letter & " (1/10 sec)")
            .WriteLine("       .word   0x0000             ; N_EXT_VARS_" & Letter)
            .WriteLine("       .word   0x00               ; KEY_ADDR_" & Letter)
            .WriteLine("       .byte   0x00               ; KEY_PLC_NODE_" & Letter)
        End With

    End Sub




    'Calcola il valore del Timer in base ai settaggi inseriti dall'utente 
    Private Function CalcValTimer(IniValue As Integer, i As Integer) As Integer
        ' Builds a base-4 number from two consecutive SetTimer cells starting at i + IniValue. The
        ' first cell is the units digit and the second is the fours digit, with 0 mapped to 1, 1
        ' to 0, 2 to 2 and any other value to 3. For example, cells 2 and 3 give 2*1 + 3*4 = 14,
        ' and cells 1 and 1 give 0.
        Dim ValTime As Integer = 0
        'IniValue ed 'i' servono per navigare tra le celle dell'array di configurazione  
        'iniziando dall'ultimo. Per la prima cella il valore e' 0 (sempre presente)
        Dim max As Integer = IniValue + 1   'inizializzato al numero di settaggi del ciaco
        ' The loop always runs exactly twice, for IniValue and IniValue+1, so idx - IniValue is 0
        ' and then 1.
        For idx As Integer = IniValue To max
            Select Case Terminale.SetTimer(i + idx)
                Case 0 'Non Controllato
                    ValTime += CInt(Math.Pow(4, idx - IniValue) * 1)
                ' Vero adds nothing, which leaves that digit at 0.
                Case 1 'Vero
                Case 2 'Falso
                    ValTime += CInt(Math.Pow(4, idx - IniValue) * 2)
                Case Else 'Indifferente
                    ValTime += CInt(Math.Pow(4, idx - IniValue) * 3)
            End Select
        Next

        Return ValTime
    End Function

    'Scrive la riga di configurazione delle variabili esterne sul file asm 
    Private Sub ScriviVarExt(i As Integer)
        ' Writes one external-variable record for VariabiliEsterne(i). It emits, in order, the
        ' node and count bytes (whose layout depends on whether the processor is ARM), the
        ' destination word, the origin address word, a sub-index or command byte, and the mode
        ' byte.
        Dim Com As String, NumCom As Integer
        Dim TypeBaute As String
        Dim VarExt As StrutturaVariabileEsterna
        VarExt = VariabiliEsterne(i)
        ' Microprocessor names containing "ARM" get a separate node byte and data-count byte;
        ' other processors may pack the count and the port into one byte.
        If Terminale.Microprocessore.Contains("ARM") Then
            'Controlli per i microsedici 
            If VarExt.RD_WR_Continua = 3 OrElse VarExt.RD_WR_Continua = 4 Then
                ' Modes 3 and 4 (indexed) write 0 in place of the node address.
                FileWriter.WriteLine("       .byte   0x00" & vbTab & vbTab & "   ; Indexed")
            Else

                ' StrDup pads the value to 12 columns so the assembler comment lines up.
                ' NodeAddr's text must be at most 12 characters, because a negative count makes
                ' StrDup throw.
                FileWriter.WriteLine("       .byte   " & VarExt.NodeAddr.ToString & StrDup(12 - VarExt.NodeAddr.ToString.Length, " "c) & "; Node Addr")
            End If

            ' Counts of 0, 1 or 2, and any count under 128 for sizes other than WORD_WIDE, are
            ' written as 0, and the local copy is set to "1". Because Or evaluates every operand,
            ' NumDataRead must parse as a number even when an earlier test has already matched.
            ' Example: "40" with BYTE_WIDE writes 0, while "200" writes 200.
            If VarExt.NumDataRead = "0" Or VarExt.NumDataRead = "1" Or VarExt.NumDataRead = "2" Or (VarExt.DimVar <> "WORD_WIDE" AndAlso CInt(VarExt.NumDataRead) < 128) Then
                VarExt.NumDataRead = "1"
                FileWriter.WriteLine("       .byte   0" & "           ; Num Data to Read : (0 or 3..255)")
            Else
                FileWriter.WriteLine("       .byte   " & VarExt.NumDataRead & StrDup(12 - VarExt.NumDataRead.Length, " "c) & "; Num Data to Read : (0 or 3..255)")
            End If
        Else
            'Gestione dei microsedici standard 
            If Terminale.Opzioni(11) = True Then
                'Il numero della porta viene inserito nei tre bit inferiori del Byte del numero dati + Porta COM
                Com = VarExt.Com
                ' Port codes are 1 and 2 for CAN_0 and CAN_1, and 3 to 8 for COM_0 to COM_5; any
                ' other name maps to 0.
                Select Case Com
                    Case "CAN_0"
                        NumCom = 1
                    Case "CAN_1"
                        NumCom = 2
                    Case "COM_0"
                        NumCom = 3
                    Case "COM_1"
                        NumCom = 4
                    Case "COM_2"
                        NumCom = 5
                    Case "COM_3"
                        NumCom = 6
                    Case "COM_4"
                        NumCom = 7
                    Case "COM_5"
                        NumCom = 8
                    Case Else
                        NumCom = 0
                End Select
                ' Packs half the data count above the port code, shifted left three bits. For
                ' example, NumDataRead "10" on COM_1 gives (10\2)*8 + 4 = 44.
                FileWriter.WriteLine("       .byte   " & ((CInt(VarExt.NumDataRead) \ 2) * 8 + NumCom).ToString & "       ; NumDataRead (5 bit) + Com Port (3 bit)")
            Else
                ' Without option 11 the port name text itself is written, so it must be a symbol
                ' the assembler knows.
                FileWriter.WriteLine("       .byte   " & VarExt.Com.ToString & "       ; Com Port")
            End If
            FileWriter.WriteLine("       .byte   " & VarExt.NodeAddr.ToString & "           ; Node Addr")
        End If
        ' In indexed modes 3 and 4, DataDest is the base of a small table (node count, current
        ' variable, then the data); otherwise it is the plain destination or initial value. Either
        ' way it must parse as an integer.
        If VarExt.RD_WR_Continua = 3 OrElse VarExt.RD_WR_Continua = 4 Then
            FileWriter.WriteLine("       .word   " & CInt(VarExt.DataDest).ToString & "        ; +0 = number of nodes / +1 = current var / +2 = + current var -> DATA destination address")
        Else
            FileWriter.WriteLine("       .word   " & CInt(VarExt.DataDest).ToString & "         ; DATA Destination / Initial Value")
        End If
        ' Negative modes are clamped to 0 so they fall through to the plain size byte below.
        If VarExt.RD_WR_Continua < 0 Then VarExt.RD_WR_Continua = 0
        ' PROTO_CHLORIDE uses its own layout in the Else branch; every other ProtoCan value shares
        ' the index and sub-index layout.
        If Terminale.ProtoCan <> "PROTO_CHLORIDE" Then
            ' Hex gives no leading zeros, so the address is padded to four digits; for example,
            ' 0x1A becomes 0x001A.
            FileWriter.WriteLine("       .word   0x" & Hex(VarExt.OriginAddr).PadLeft(4, "0"c) & "      ; CAN = Index , COM = Ext Addr.")
            If VarExt.Com.Contains("CAN") = True Then
                If VarExt.Attributo = True Then
                    ' PosData and NumPDO are concatenated as hex, one digit each filling the byte:
                    ' 2 and 1 give 0x21. Values above 15 add extra digits.
                    FileWriter.WriteLine("       .byte   0x" & Hex(VarExt.PosData) & Hex(VarExt.NumPDO) & "        ; Data Position | PDO Number")
                Else
                    FileWriter.WriteLine("       .byte   0x" & Hex(VarExt.SubIndice).PadLeft(2, "0"c) & "        ; Sub Index")
                End If
                ' The mode byte is a sum of assembler symbols: 1 is continuous read, 2 continuous
                ' write, 3 page read, 4 initial read and 5 init, while anything else carries only
                ' transport and size. With Attributo True, DimVar WORD_WIDE and mode 1, it reads
                ' CNT_RD+PDO+WORD_WIDE.
                Select Case VarExt.RD_WR_Continua
                    Case 1
                        FileWriter.WriteLine("       .byte   CNT_RD+" & If(VarExt.Attributo = True, "PDO", "SDO") & "+" & VarExt.DimVar & "       ; Read  Continue  + Attribute + Dim Var")
                    Case 2
                        FileWriter.WriteLine("       .byte   CNT_WR+" & If(VarExt.Attributo = True, "PDO", "SDO") & "+" & VarExt.DimVar & "       ; Write Continue  + Attribute + Dim Var")
                    Case 3
                        FileWriter.WriteLine("       .byte   PAGE_RD+" & If(VarExt.Attributo = True, "PDO", "SDO") & "+" & VarExt.DimVar & "      ; Read Page       + Attribute + Dim Var")
                    Case 4
                        FileWriter.WriteLine("       .byte   INI_RD+" & If(VarExt.Attributo = True, "PDO", "SDO") & "+" & VarExt.DimVar & "       ; Initial Reading + Attribute + Dim Var")
                    Case 5
                        FileWriter.WriteLine("       .byte   INIT+" & If(VarExt.Attributo = True, "PDO", "SDO") & "+" & VarExt.DimVar & "         ; Init Var Ext    + Attribute + Dim Var")
                    Case Else
                        FileWriter.WriteLine("       .byte   " & If(VarExt.Attributo = True, "PDO", "SDO") & "+" & VarExt.DimVar & "       ; Attribute + Dim Var")
                End Select
            Else
                'gestione rilevamento protocollo nella riga seriale di comunicazione
                For idx As Integer = 1 To Terminale.SerialiSet.Count
                    ' Finds the serial port whose COM_n name occurs in Com and writes one command
                    ' byte based on that port's protocol. When no SerialiSet entry matches, no
                    ' byte is written here.
                    If VarExt.Com.Contains("COM_" & (idx - 1).ToString) = True Then
                        If Terminale.SerialiSet(idx - 1).Protocollo = "RTU_MASTER_CMD" Then
                            ' RTU_MASTER_CMD puts the write command in the high digit (PosData)
                            ' and the read command in the low digit (NumPDO).
                            FileWriter.WriteLine("       .byte   0x" & Hex(VarExt.PosData) & Hex(VarExt.NumPDO) & "        ; WR CMD | RD CMD")
                        Else
                            If Terminale.Microprocessore.Contains("ARM") = True AndAlso Terminale.SerialiSet(idx - 1).Protocollo = "RTU_MASTER" Then
                                ' On ARM with RTU_MASTER, Attributo True writes 0x00 and False
                                ' writes 0x04 as the read command.
                                FileWriter.WriteLine("       .byte   0x" & If(VarExt.Attributo = True, "00", "04") & "        ; Read CMD")
                            Else
                                FileWriter.WriteLine("       .byte   0x00        ; Not Used")
                            End If
                        End If
                        ' Stops at the first matching port so only one command byte is emitted.
                        Exit For
                    End If
                Next idx
                TypeBaute = VarExt.DimVar
                ' On ARM only, long values flagged with Long_Reve get +SWAP, giving for example
                ' LONG_WIDE+SWAP.
                If Terminale.Microprocessore.Contains("ARM") = True AndAlso VarExt.DimVar = "LONG_WIDE" AndAlso VarExt.Long_Reve = True Then
                    TypeBaute = TypeBaute & "+SWAP"
                End If
                ' Serial ports have no page or initial-read symbols, so modes 3 and 4 reuse CNT_RD
                ' and CNT_WR; on ARM the node byte written earlier already marked them as indexed.
                Select Case VarExt.RD_WR_Continua
                    Case 1
                        FileWriter.WriteLine("       .byte   CNT_RD+" & TypeBaute & "   ; Read  Continue + Dim Var")
                    Case 2
                        FileWriter.WriteLine("       .byte   CNT_WR+" & TypeBaute & "   ; Write Continue + Dim Var")
                    Case 3
                        FileWriter.WriteLine("       .byte   CNT_RD+" & TypeBaute & "   ; Read  INDEX    + Dim Var")
                    Case 4
                        FileWriter.WriteLine("       .byte   CNT_WR+" & TypeBaute & "   ; Write INDEX    + Dim Var")
                    Case 5
                        FileWriter.WriteLine("       .byte   INIT+" & TypeBaute & "     ; Init. Var Ext  + Dim Var")
                    Case Else
                        FileWriter.WriteLine("       .byte   " & TypeBaute & "          ; Dim Var")
                End Select

            End If
        Else

            ' The PROTO_CHLORIDE layout is an address word, then PosData padded to two hex digits,
            ' then a mode byte without the PDO/SDO term.
            FileWriter.WriteLine("       .word   0x" & Hex(VarExt.OriginAddr).PadLeft(4, "0"c) & "      ; Indirizzo da Leggere/Scrivere")
            FileWriter.WriteLine("       .byte   0x" & Hex(VarExt.PosData).PadLeft(2, "0"c) & "        ; Not Used")
            Select Case VarExt.RD_WR_Continua
                Case 1
                    FileWriter.WriteLine("       .byte   CNT_RD+" & VarExt.DimVar & "       ; Read  Continue  + Dim Var")
                Case 2
                    FileWriter.WriteLine("       .byte   CNT_WR+" & VarExt.DimVar & "       ; Write Continue  + Dim Var")
                Case 3
                    FileWriter.WriteLine("       .byte   PAGE_RD+" & VarExt.DimVar & "      ; Read Page       + Dim Var")
                Case 4
                    FileWriter.WriteLine("       .byte   INI_RD+" & VarExt.DimVar & "       ; Initial Reading + Dim Var")
                Case 5
                    FileWriter.WriteLine("       .byte   INIT+" & VarExt.DimVar & "         ; Init. Var Ext   + Dim Var")
                Case Else
                    FileWriter.WriteLine("       .byte   " & VarExt.DimVar & "              ; Dim Var")
            End Select
        End If
        VarExt = Nothing
    End Sub

    'Converte caratteri che non possono essere inseriti nelle stringhe dei messaggi
    Private Function RicercaVirgolette(StrCheck As String) As String
        ' Builds an escaped copy of StrCheck one character at a time so it can sit inside a quoted
        ' assembler string; an empty input yields an empty result.
        Dim Cnt As Integer, Ret As String
        Dim AscNum As Integer
        Ret = String.Empty
        For Cnt = 0 To StrCheck.Length - 1
            ' With an interpreted ladder and a TEXT display, low control codes are also remapped.
            ' The test does not depend on the character, so one mode applies to the whole string.
            If Terminale.LadderInterpretato = True And Terminale.Display.ToUpper = "TEXT" Then
                'portare utf8 nel formato cixo per tabella 
                AscNum = Asc(StrCheck.Substring(Cnt, 1))
                ' Code 0 becomes a backslash plus Chr(255), 1 becomes Chr(4), and 2 to 8 shift
                ' down by one, so Chr(5) becomes Chr(4).
                If AscNum = 0 Then 'BLACK
                    Ret &= "\" & Chr(255)
                ElseIf AscNum = 1 Then ' ROSSO NON UTILIZZATO
                    Ret &= Chr(4)
                ElseIf AscNum >= 2 AndAlso AscNum <= 8 Then
                    Ret &= Chr(Asc(StrCheck.Substring(Cnt, 1)) - 1)
                ElseIf AscNum = 34 Then '"
                    ' Quotes and backslashes are escaped in both modes, so a"b becomes a\"b.
                    Ret &= "\" & Chr(34)
                ElseIf AscNum = 92 Then '\
                    Ret &= "\\"
                Else
                    Ret &= StrCheck.Substring(Cnt, 1)
                End If
            Else
                ' Outside that mode only quote, backslash and code 176 are changed, with 176
                ' replaced by 0x7F.
                If Asc(StrCheck.Substring(Cnt, 1)) = 34 Then '"
                    Ret &= "\" & Chr(34)
                ElseIf Asc(StrCheck.Substring(Cnt, 1)) = 92 Then '\
                    Ret &= "\\"
                ElseIf Asc(StrCheck.Substring(Cnt, 1)) = 176 Then
                    'carattere non presente nel set ASCI
                    Ret &= Chr(&H7F)
                Else
                    Ret &= StrCheck.Substring(Cnt, 1)
                End If
            End If
        Next
        Return Ret
    End Function

#Region "Ricerca immagini e relazioni 16 MB"

    ''' <summary>
    ''' Ricerca di un immagine nella relativa lista di conversione identificativa  
    ''' </summary>
    ''' <param name="ptrObjPagina"></param>
    ''' <param name="FlgEmptyLine"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FindImagePointer(ptrObjPagina As String, FlgEmptyLine As Boolean) As Boolean
        ' Looks up the image whose ORG matches ptrObjPagina and writes a .long to its objS_ label.
        ' The label number is the image's position in ImgCompilate, so index 6 gives objS_006. On
        ' a match the entry is marked Used. With no match, objS_000 is written instead and False
        ' is returned, so the caller still gets a pointer line.
        Dim FlgImageFound As Boolean
        Dim num As Integer = 0
        FlgImageFound = False

        Dim idx1 As String, idx2 As String
        For Cnt As Integer = 0 To ImgCompilate.Count - 1
            ' Both sides are left-padded to eight digits so 1A00 and 00001A00 compare equal;
            ' Option Compare Text also makes hex letter case irrelevant.
            idx1 = ptrObjPagina.PadLeft(8, "0"c)
            idx2 = ImgCompilate(Cnt).ORG.PadLeft(8, "0"c)
            If idx1 = idx2 Then
                FileWriter.WriteLine("       .long   objS_" & Format(num, "000") & "     ; (" & "0x" & ImgCompilate(Cnt).ORG & ")")
                idx1 = "0"
                idx2 = "0"
                ImgCompilate(Cnt).Used = True
                FlgImageFound = True
                Exit For
            End If
            num += 1
        Next

        If FlgImageFound = False Then
            FileWriter.WriteLine("       .long   objS_000     ; Image Pointer NOT FOUND")
        End If
        ' The optional blank line only separates blocks in the output.
        If FlgEmptyLine = True Then
            FileWriter.WriteLine(String.Empty)
        End If

        Return FlgImageFound
    End Function

    'Ricerca Immagine 4 Parti 
    Private Function FindImagePointer4Parts(ptrObjPagina As String, FlgEmptyLine As Boolean, Part As Integer) As Boolean
        ' Same lookup as FindImagePointer, but the label is cut_NNN_Part and the entry is flagged
        ' Cut; index 3 with Part 2 writes cut_003_2. The fallback label is always cut_000_4,
        ' whatever Part is.
        Dim FlgImageFound As Boolean
        Dim num As Integer = 0
        FlgImageFound = False

        Dim idx1 As String, idx2 As String
        For Cnt As Integer = 0 To ImgCompilate.Count - 1
            idx1 = ptrObjPagina.PadLeft(8, "0"c)
            idx2 = ImgCompilate(Cnt).ORG.PadLeft(8, "0"c)
            If idx1 = idx2 Then
                FileWriter.WriteLine("       .long   cut_" & Format(num, "000") & "_" & Part.ToString & "     ; (" & "0x" & ImgCompilate(Cnt).ORG & ")")
                idx1 = "0"
                idx2 = "0"
                ImgCompilate(Cnt).Cut = True
                FlgImageFound = True
                Exit For
            End If
            num += 1
        Next

        If FlgImageFound = False Then
            FileWriter.WriteLine("       .long   cut_000_4     ; Image Pointer NOT FOUND")
        End If
        If FlgEmptyLine = True Then
            FileWriter.WriteLine(String.Empty)
        End If

        Return FlgImageFound
    End Function

#End Region

    ''' <summary>
    ''' Ricerca della corretta posizione di relazione della variabile inviata
    ''' </summary>
    ''' <param name="ValDataAddr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SearchIndexVarExt(ValDataAddr As String) As String
        ' Returns the 1-based position of the first external variable whose DataDest equals
        ' ValDataAddr, or "0" when none does; a match at index 2 returns "3".
        Dim NumList As Integer = 0 'non esiste nessuna relazione indicizzare 
        For Cnt As Integer = 0 To VariabiliEsterne.Count - 1
            If VariabiliEsterne.Item(Cnt).DataDest = ValDataAddr Then
                NumList = Cnt + 1
                Exit For
            End If
        Next
        Return NumList.ToString
    End Function


    'Ricerca delle variabili esterne in lista tamippo es.
    Private Function FindIdExtVarNum(IdVarARM As Integer) As String
        ' Gives the 1-based rank of TmpVarS20(IdVarARM) among entries that share its ComPort,
        ' counting in list order. With ports A, B, A, A and IdVarARM 3, the count reaches 3 at
        ' index 3. IdVarARM must be a valid index because it is read on every pass; the final
        ' return is reached only if the loop ends before meeting it.
        Dim Cont As Integer = 0
        For CntF As Integer = 0 To TmpVarS20.Count - 1
            If TmpVarS20.Item(CntF).ComPort = TmpVarS20.Item(IdVarARM).ComPort Then
                Cont += 1
                If CntF = IdVarARM Then
                    Return Cont.ToString
                End If
            End If
        Next
        Return Cont.ToString
    End Function

    'Esegue il controllo per verificare che la compilazione sia possibile con i 16MB 
    Private Function Controllo_16MB() As Boolean

        ' Walks the image labels objS_001, objS_002 and so on in pages.map, two at a time. It
        ' returns False as soon as a consecutive pair has its addresses on opposite sides of
        ' MB_16, 2*MB_16 or 3*MB_16, leaving the first image number in IdObjMap_16MB and the
        ' distance from its address to the boundary in Diff_IdObjMap_16MB. It returns True when no
        ' pair straddles a boundary, and also after an exception has been shown to the user.
        Dim TestoLetto As String = String.Empty
        Dim sr As StreamReader = Nothing

        Try
            Dim NumImgSearch As Integer = 1
            Dim NumImgFind As Integer = 1
            Dim NumImgMax As Integer = 1
            Dim FlgImgPrim As Boolean = True
            Dim Img1 As Long = 0
            Dim Img2 As Long = 0
            Dim PathMap As String

            ' The map is read from SysDlcDirectory\<terminal name in upper case>\pages.map.
            PathMap = SysDlcDirectory & "\" & Terminale.Nome.ToUpper() & "\" & "pages.map"

            Do
                ' The file is reopened on every pass of the outer loop, and each pass looks for
                ' one label number.
                sr = New StreamReader(PathMap, System.Text.Encoding.UTF8)

                While sr.EndOfStream = False
                    TestoLetto = sr.ReadLine()
                    ' Any line mentioning objS_ raises NumImgMax to its last three characters read
                    ' as a number, so those characters must be digits.
                    If TestoLetto.TrimEnd.Contains("objS_") = True Then
                        Dim StrTest As Integer = CInt(TestoLetto.TrimEnd.Substring((TestoLetto.TrimEnd.Length - 3), 3))
                        If StrTest > NumImgMax Then
                            NumImgMax = StrTest
                        End If
                    End If
                    'ricerca de valore partenza  
                    If TestoLetto.TrimEnd.EndsWith("objS_" & NumImgSearch.ToString.PadLeft(3, "0"c)) = True Then
                        ' A line ending in the searched label sets NumImgMax to that label's
                        ' number.
                        NumImgMax = CInt(TestoLetto.TrimEnd.Substring((TestoLetto.TrimEnd.Length - 3), 3))
                        If FlgImgPrim = True Then
                            ' The address is the eight hex digits starting at the third non-blank
                            ' character.
                            Img1 = Convert.ToInt64(TestoLetto.TrimStart.Substring(2, 8), 16)
                            FlgImgPrim = False
                            NumImgFind = NumImgSearch
                            ' After the first image only the search number advances; the second
                            ' image of the pair is looked up in a fresh pass.
                            NumImgSearch += 1
                        Else
                            Img2 = Convert.ToInt64(TestoLetto.TrimStart.Substring(2, 8), 16)
                            ' With no crossing, FlgImgPrim resets and NumImgSearch stays the same,
                            ' so the second image becomes the first of the next pair and each
                            ' adjacent pair is tested.
                            FlgImgPrim = True
                            ' A boundary k*MB_16 (k = 1 to 3) lying strictly between the two
                            ' addresses stops the check. If Img1 is MB_16 - 100 and Img2 is MB_16
                            ' + 50, the stored difference is 100.
                            For Cont As Integer = 1 To 3
                                If Img1 < (MB_16 * Cont) AndAlso Img2 > (MB_16 * Cont) Then
                                    IdObjMap_16MB = NumImgFind
                                    Diff_IdObjMap_16MB = (MB_16 * Cont) - Img1
                                    Return False
                                End If
                            Next
                        End If
                        sr.Close()
                        ' Continue Do restarts the outer loop, which reopens the file from the
                        ' top.
                        Continue Do
                    End If
                End While

                If sr IsNot Nothing Then
                    sr.Close()
                End If

                ' A label missing from the file is skipped while the search number is below
                ' NumImgMax; otherwise the scan ends and True is returned.
                If NumImgSearch < NumImgMax Then
                    NumImgSearch += 1
                Else
                    Exit Do
                End If
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If sr IsNot Nothing Then
                sr.Close()
            End If
        End Try

        Return True
    End Function

    Public Function ConvertiHexLungo(DecNum As Long) As String
        Dim Resto As Long, Result As String
        ' Converts a non-negative Long to upper-case hex by repeated division by 16, prepending
        ' each remainder digit: 300 gives remainders 12, 2, 1 and so "12C", and 0 gives "0".
        ' Negative numbers go to Hex, which returns the 16-digit two's complement form.
        If DecNum < 0 Then
            'per numeri negativi
            Return Hex(DecNum)
        End If

        'Funzione che trasforma un numero decimale molto grande in equivalente Hex
        Result = String.Empty
        Do While DecNum <> 0
            Resto = DecNum - (Int(DecNum / 16) * 16)
            If Resto < 10 Then
                ' For remainders 0 to 9 the digit is taken from the remainder's own text; 10 to 15
                ' map to A to F.
                Result = Chr(Asc(Resto.ToString)) & Result
            Else
                Result = Chr(65 + (Resto - 10)) & Result
            End If
            DecNum = DecNum \ 16
        Loop
        If Result = String.Empty Then Result = "0"
        Return Result
    End Function


    ''' <summary>
    ''' Questo codice esegue dei controlli sugli oggetti non codificati allo stesso modo nei due mondi ladder interpretato e classico 
    ''' </summary>
    ''' <param name="Simb"></param>
    ''' <returns></returns>
    Public Function CorrezioneCaratteri(Simb As String) As String
        Dim TmpValSimb As Integer
        ' Only the first character of Simb is used, so Simb must not be empty. Codes 0 to 7 are
        ' remapped by one of two fixed tables depending on the ladder mode; all other codes pass
        ' through unchanged.
        TmpValSimb = Asc(Simb)

        If Terminale.LadderInterpretato = False Then
            ' Classic ladder: 2 to 5 move up by two, 6 and 7 become 2 and 3, and 0 and 1 are
            ' unchanged.
            Select Case TmpValSimb
                Case 2
                    TmpValSimb = 4
                Case 3
                    TmpValSimb = 5
                Case 4
                    TmpValSimb = 6
                Case 5
                    TmpValSimb = 7
                Case 6
                    TmpValSimb = 2
                Case 7
                    TmpValSimb = 3
            End Select
        Else
            ' Interpreted ladder: 0 becomes 3, 1 becomes 2, 2 to 5 move up by three, 6 becomes 3
            ' and 7 becomes 6, so 0 and 6 both give 3, and 3 and 7 both give 6.
            Select Case TmpValSimb
                Case 0
                    TmpValSimb = 3
                Case 1
                    TmpValSimb = 2
                Case 2
                    TmpValSimb = 5
                Case 3
                    TmpValSimb = 6
                Case 4
                    TmpValSimb = 7
                Case 5
                    TmpValSimb = 8
                Case 6
                    TmpValSimb = 3
                Case 7
                    TmpValSimb = 6
            End Select
        End If
        Return (Chr(TmpValSimb))
    End Function


    Public Function LeggiDatoSettings(FindDato As String) As String
        Dim TestoLetto As String
        Dim Ritorno As String
        Dim sr As StreamReader
        Dim PosX As Integer

        ' Returns the value of the first key=value line in Resources\Settings.cfg whose key equals
        ' FindDato, upper-cased, so modality=0a gives "0A". A missing file, a missing key or a
        ' read error all return "00". Only the missing-file and error cases also fill MsgCompila
        ' and TitCompila and set FlgOK False and FlgCloseComp True for the caller to report.
        If File.Exists(Variabili_Costanti.WorkDirectory & "\Resources\Settings.cfg") = False Then
            'NOTA: MsgCompila e TitCompila 0 errore
            Variabili_Costanti.MsgCompila = ResourcesLang(109) & WorkDirectory & "\Resources\Settings.cfg " & ResourcesLang(110)
            Variabili_Costanti.TitCompila = ResourcesLang(111)
            Variabili_Costanti.FlgOK = False
            Variabili_Costanti.FlgCloseComp = True
            Return "00"
        End If

        'Legge la modalita' dal file Settings.cfg il setaccio finale deve ritornare modality=0A  
        Ritorno = "00"
        sr = New StreamReader(Variabili_Costanti.WorkDirectory & "\Resources\Settings.cfg", System.Text.Encoding.UTF8)
        Try
            Do While sr.EndOfStream = False
                TestoLetto = sr.ReadLine()
                If TestoLetto.Length > 0 Then
                    PosX = TestoLetto.IndexOf("=")
                    ' The key is the text before the first '='. Nothing is trimmed, so spaces
                    ' around the key prevent a match, while letter case does not because of Option
                    ' Compare Text.
                    If PosX >= 0 AndAlso TestoLetto.Substring(0, PosX) = FindDato Then
                        Ritorno = TestoLetto.Substring(PosX + 1)
                        Exit Do
                    End If
                End If
            Loop
            sr.Close()
            Return Ritorno.ToUpper
        Catch ex As Exception
            Variabili_Costanti.MsgCompila = ex.Message
            Variabili_Costanti.TitCompila = ResourcesLang(112)
            Variabili_Costanti.FlgOK = False
            Variabili_Costanti.FlgCloseComp = True
            sr.Close()
            Return "00"
        End Try
    End Function

    Public Function AnalizzaSpicchiCerchio(ObjCerchio As StrutturaOggetto) As Integer
        Dim TmpVal As Integer
        ' Turns the sector flags into a byte with element 0 as bit 7, so flags True, False, True
        ' with the rest False give 128 + 32 = 160. Elements past the eighth add nothing, since 2 ^
        ' -1 and smaller round to 0 in CInt.
        For idx1 As Integer = 0 To ObjCerchio.Spicchi.Count - 1
            If ObjCerchio.Spicchi(idx1) = True Then
                TmpVal += CInt(2 ^ (7 - idx1))
            End If
        Next
        Return TmpVal
    End Function


End Class
