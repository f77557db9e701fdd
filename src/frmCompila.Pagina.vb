' Converts the compiled terminal project into Motorola S-record text and into the header, page,
' variable and key structures laid out in the terminal's memory. s20ArrayList must run first: it
' places the header at Page_Addr + 0x100 and computes the pointer-table addresses. s20Pagina then
' lays the pages out back to back after the header, fills TmpVarS20, ArrayStrS20 and
' ArrayBitStrS20, and calls s20Macro for each page's keys. ScriviRigaS20 splits an
' address-prefixed hex string into 16-byte S1/S2 records, with checksums from CalcolaCheckS20, and
' writes them to FileWriter. FlgAnnulla is polled throughout and aborts with an
' ApplicationException; Option Compare Text makes tests such as TipoVar = "STR" or Display =
' "TEXT" case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Math
Imports ComponentFactory.Krypton.Toolkit
Imports LogicPaint.Gestione_Grafica

Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Tmp must start with a hex load address of MaxIndice characters followed by hex data bytes;
    ''' the loop cuts it into records whose length, address included, is at most MaxByteX16
    ''' characters, and a second pass turns each record into a finished line.
    ''' </summary>
    Sub ScriviRigaS20(Tmp As String)
        ' Data bytes per record: 32 hex characters after the address, so 4 + 32 = 36 for S1 and 6
        ' + 32 = 38 for S2.
        Const LenFR As Integer = 16
        Dim MaxByteX16 As Integer   ' lunghezza max 36 byte
        Dim MaxIndice As Integer ' lunghezza max in caratteri dell'indice del PLC 4
        ' Interpreted ladder uses 16-bit addresses (4 hex chars, S1 records); otherwise 24-bit
        ' addresses (6 hex chars, S2 records).
        If (Terminale.LadderInterpretato = True) Then
            MaxIndice = 4
            MaxByteX16 = 36
        Else
            MaxIndice = 6
            MaxByteX16 = 38
        End If
        Dim Index As Integer = 0
        Dim TmpIndex As String
        Dim Indice As String = String.Empty ' indice hex del PLC 16 bit (2Bytes/4 caratteri)
        Dim L As String 'numero byte tot hex
        Dim x As Integer

        Do
            Index += 1
            LabelInfo = ResourcesLang(63) & " : " & Index

            ' Resizing to Index on every pass keeps nRighe exactly as long as the records produced
            ' by this call, so rows from an earlier call do not get written again.
            Array.Resize(nRighe, Index)
            If (Tmp.Length < MaxByteX16) Then
                nRighe(Index - 1) = Tmp.Substring(0)
            Else
                nRighe(Index - 1) = Tmp.Substring(0, MaxByteX16)
            End If

            ' The current record's address is read from the front of the remaining string, which
            ' after the first pass is the address rebuilt below.
            TmpIndex = FITC(Tmp.Substring(0, MaxIndice))

            If (Tmp.Length > MaxByteX16) Then
                ' Next record's address is the current one plus 16; for example, a parsed address
                ' 0x0100 gives "110", padded to "0110", and the next 32 data characters follow it.
                Indice = Hex(Convert.ToInt32(TmpIndex, 16) + LenFR)
                ' An address that no longer fits in MaxIndice digits is clamped to all F's rather
                ' than allowed to wrap.
                If (Indice.Length > MaxIndice) Then
                    Indice = StrDup(MaxIndice, "F"c)
                End If
                Indice = FITC(Indice.PadLeft(MaxIndice, "0"c))
                ' Drops the data just emitted and prefixes the new address, so every pass sees the
                ' same address-then-data layout.
                Tmp = (Indice + Tmp.Substring(MaxByteX16, Tmp.Length - MaxByteX16))
            Else
                Tmp = String.Empty
            End If

            If (Indice = String.Empty) Then
                Indice = "0"
            End If
            ' Checked once per record so a long image can be cancelled mid-split.
            If FlgAnnulla Then
                Throw New System.ApplicationException(ResourcesLang(316))
            End If
        Loop While (Tmp.Length > 0)

        For x = 0 To nRighe.Count - 1
            ' Byte count field: data and address bytes plus one for the checksum; a full
            ' 36-character S1 record gives 18 + 1 = 19 = "13".
            L = Hex(nRighe(x).Length / 2 + 1) '+1 = checksum
            L = L.PadLeft(2, "0"c)
            ' Record type follows the address width chosen at the top: S1 for 4-digit addresses,
            ' S2 for 6-digit ones.
            Tmp = If(Terminale.LadderInterpretato = True, "S1", "S2") + L + nRighe(x)
            ' Checksum covers the count byte plus every address and data byte, matching the count
            ' written in L for even-length rows.
            Tmp = Tmp + CalcolaCheckS20(nRighe(x), (nRighe(x).Length \ 2 + 1))
            nRighe(x) = Tmp
            FileWriter.WriteLine(nRighe(x))

            If FlgAnnulla Then
                Throw New System.ApplicationException(ResourcesLang(316))
            End If
        Next
    End Sub
    ' calcola il checksum di una riga del file S20
    Public Function CalcolaCheckS20(LineCheck As String, LenByte As Double) As String
        ' Sums LenByte and each two-character hex byte modulo 256, then takes 255 minus the sum,
        ' which is the S-record one's-complement checksum; e.g. count 3 and "0000" give 255 - 3 =
        ' 252 = "FC".
        Dim CalcCheck As Integer
        Dim R As String
        Dim Tmp As String
        Dim index As Integer
        CalcCheck = LenByte
        If LineCheck.Length > 1 Then
            For index = 0 To LineCheck.Length - 1 Step 2
                ' A trailing single character is padded to a byte with a leading 0, so an
                ' odd-length string still parses.
                If LineCheck.Substring(index).Length < 2 Then
                    Tmp = LineCheck.Substring(index).PadLeft(2, "0"c)
                Else
                    Tmp = LineCheck.Substring(index, 2)
                End If

                CalcCheck += Convert.ToInt32(Tmp, 16)

                ' Reducing after every byte keeps only the low byte of the running sum.
                CalcCheck = CalcCheck Mod (256)
            Next

            CalcCheck = 255 - CalcCheck

            R = Convert.ToString(CalcCheck, 16)
            R = R.PadLeft(2, "0"c)
            R = R.ToUpper()
            Return R.ToUpper()
        Else
            ' Strings of fewer than two characters contain no byte, and "00" is returned without
            ' folding in LenByte.
            Return "00"
        End If

    End Function


    ''' <summary>
    ''' Builds the header record: its origin, each language name as a fixed 10-byte field, and the
    ''' addresses of the page, alarm and language pointer tables that follow a 12-byte block at ORG.
    ''' </summary>
    Sub s20ArrayList()
        Dim i As Integer
        Dim x As Integer, k As Integer
        Dim Lang As String
        Dim TmpPtr As Integer

        ArrayListS20 = New StrutturaArrayListS20
        ' With a PLC the header sits 0x100 above the hex Page_Addr, otherwise at 0x100; e.g.
        ' Page_Addr "8000" gives ORG "008100".
        TmpPtr = Convert.ToInt32(If(Terminale.Plc = True, Terminale.Page_Addr, "0"), 16) + &H100

        ArrayListS20.ORG = Convert.ToString(TmpPtr, 16).PadLeft(6, "0"c)
        ' One pointer slot per language, page and alarm; the same counts set the table spacing
        ' computed below.
        Array.Resize(ArrayListS20.PtrLang, Lingue.Count)
        Array.Resize(ArrayListS20.PtrPage, NumPag)
        Array.Resize(ArrayListS20.PtrAlrm, NumAlr)

        'pointers lang
        For i = 0 To Lingue.Count - 1
            Lang = String.Empty
            For x = 0 To Lingue(i).Length - 1
                ' Asc returns the character code in the current code page, written as two
                ' uppercase hex digits per character.
                TmpByte = Asc(Lingue(i).Substring(x, 1))
                Lang += Convert.ToString(TmpByte, 16).PadLeft(2, "0"c).ToUpper()
            Next

            ' Pads with 0x20 spaces up to 20 hex characters (10 bytes), e.g. "ITA" becomes 495441
            ' followed by seven "20"; a name longer than 10 characters gets no padding and is not
            ' shortened.
            For k = 1 To (20 - Lang.Length) / 2
                Lang += "20"
            Next

            ArrayListS20.PtrLang(i) = Lang
        Next

        ' Page table starts 0xC bytes after ORG; with ORG 0x8100 that is 0000810C.
        ArrayListS20.PtrPage_List = (Convert.ToString(Convert.ToInt32(If(Terminale.Plc = True, Terminale.Page_Addr, "0"), 16) + &H100 + &HC, 16).PadLeft(8, "0"c).ToUpper())
        ' Alarm table follows 4 bytes per page: with 3 pages, 0x810C + 12 = 00008118.
        ArrayListS20.PtrAlrm_List = (Convert.ToString(Convert.ToInt32(If(Terminale.Plc = True, Terminale.Page_Addr, "0"), 16) + &H100 + &HC + (4 * NumPag), 16).PadLeft(8, "0"c).ToUpper())
        ' Language table follows 4 bytes per alarm: with 2 alarms, 0x8118 + 8 = 00008120.
        ArrayListS20.PtrLang_List = (Convert.ToString(Convert.ToInt32(If(Terminale.Plc = True, Terminale.Page_Addr, "0"), 16) + &H100 + &HC + (4 * NumPag) + (4 * NumAlr), 16).PadLeft(8, "0"c).ToUpper())
        ' s20Pagina places the first page at ArrayListS20.ORG + ArrayListS20.Dimensione, so this
        ' sizing has to be done before pages are built.
        TrovaDimensioneArrayList()

    End Sub

    ''' <summary>
    ''' Rebuilds every page descriptor from scratch: origin, attributes, variable descriptors, texts
    ''' and keys, and collects the variables and string variables used by all pages into the shared
    ''' lists.
    ''' </summary>
    Sub s20Pagina()
        Dim LenByte As Integer
        Dim i As Integer
        Dim x As Integer
        Dim k As Integer
        Dim nVarPage As Integer

        '-----------------------------------------  descrittori degli oggetti ----------------------------------------

        PaginaS20 = New List(Of StrutturaPaginaS20)
        ' All four lists are recreated on each run, so results from a previous compilation never
        ' leak into this one.
        PaginaS20.Clear()

        ArrayStrS20 = New List(Of StrutturaVarStringS20)
        ArrayStrS20.Clear()

        ArrayBitStrS20 = New List(Of StrutturaVarStringS20)
        ArrayBitStrS20.Clear()

        TmpVarS20 = New List(Of StrutturaVariabileCompila)
        TmpVarS20.Clear()

        '--------------------------------------------------------------------------------------------------------------------------
        For i = 0 To NumPag - 1
            LabelInfo = ResourcesLang(15) + " : " + i.ToString

            If FlgAnnulla Then
                Throw New System.ApplicationException(ResourcesLang(316))
            End If
            PaginaS20.Add(New StrutturaPaginaS20)

            nVarPage = 0
            ' Pages are contiguous: each starts where the previous one ends, and page 0 starts
            ' right after the header; this relies on the previous page's Dimensione having been
            ' set at the end of its pass.
            If (i > 0) Then ' se non è la prima pagina
                Dim TmpIndex As Integer = i - 1
                LenByte = Convert.ToInt32(PaginaS20(TmpIndex).ORG, 16) + PaginaS20(TmpIndex).Dimensione 'Valore esadecimale dove inizia questa pagina
            Else
                LenByte = Convert.ToInt32(ArrayListS20.ORG, 16) + ArrayListS20.Dimensione 'Valore esadecimale dove inizia questa pagina
            End If
            PaginaS20(i).ORG = Convert.ToString(LenByte, 16).PadLeft(6, "0"c).ToUpper()

            '---------------------------------------------------------Attributi della pagina
            'il campo attributo determina le caratteristiche che NON possiamo controllare
            PaginaS20(i).Attribute = Hex(If(Terminale.Display = "TEXT", PaginaText(i).Attributi, PaginaGraph(i).Attributi)).PadLeft(4, "0"c).ToUpper() 'attributo della pagina

            '---------------------------------------------------------------------------------------------------------------------------------------
            If (Terminale.Display = "TEXT") Then
                'Attributi, numero di variabili e puntatore alla tabella delle variabili
                PaginaS20(i).nVars = Convert.ToString(PaginaText(i).Variabili.Count, 16).PadLeft(2, "0"c).ToUpper()

                ' In text mode each page variable gets a copy in TmpVarS20 and a descriptor whose
                ' IdVar is the index into ElencoVariabili.
                For Each VariabiliPagine As StrutturaVariabilePagina In PaginaText(i).Variabili
                    TmpVarS20.Add(New StrutturaVariabileCompila)
                    CopiaVariabileCompilazione(TmpVarS20(TmpVarS20.Count - 1), ElencoVariabili(VariabiliPagine.IdVar))

                    ReDim Preserve PaginaS20(i).VarPagina(nVarPage) : PaginaS20(i).VarPagina(nVarPage) = New StrutturaVarPaginaS20
                    ' Column and row are written as decimal digits padded to two characters,
                    ' unlike the hex positions used for graphic pages.
                    PaginaS20(i).VarPagina(nVarPage).xPos = VariabiliPagine.Colonna.ToString.PadLeft(2, "0"c).ToUpper()
                    PaginaS20(i).VarPagina(nVarPage).yPos = VariabiliPagine.Riga.ToString.PadLeft(2, "0"c).ToUpper()
                    PaginaS20(i).VarPagina(nVarPage).IdVar = VariabiliPagine.IdVar
                    ' Pointer placeholder of eight zeros, filled in once the variable's address is
                    ' known.
                    PaginaS20(i).VarPagina(nVarPage).ptrVarPagina = "00000000"

                    Dim TipoVar As String = ElencoVariabili(VariabiliPagine.IdVar).TipoVar

                    If (TipoVar = "STR") Then
                        ArrayStrS20.Add(New StrutturaVarStringS20)
                        ArrayStrS20(ArrayStrS20.Count - 1).IdVar = VariabiliPagine.IdVar

                    ElseIf (TipoVar = "BIT_STR") Then
                        ArrayBitStrS20.Add(New StrutturaVarStringS20)
                        ' BIT_STR entries also store a one-bit mask, 2 raised to Bit_Index; e.g.
                        ' Bit_Index 3 gives IdBit 8.
                        ArrayBitStrS20(ArrayBitStrS20.Count - 1).IdVar = VariabiliPagine.IdVar

                        ''riferimenti al bit delle variabili di tipo BIT_STR
                        ArrayBitStrS20(ArrayBitStrS20.Count - 1).IdBit = 2 ^ CInt(ElencoVariabili(VariabiliPagine.IdVar).Bit_Index)

                    End If

                    nVarPage += 1
                Next

                '-------------------------------------puntatore alla tabella di testo della pagina 
                Dim testo As String = String.Empty

                ' Texts for all languages are concatenated in language order with no separator,
                ' two hex digits per character.
                For x = 0 To Lingue.Count - 1
                    For y = 0 To PaginaText(i).Testo(x).Length - 1
                        Dim ch As Integer = Asc(PaginaText(i).Testo(x).Substring(y, 1))

                        ' With a PLC each character goes through CorrezioneCaratteri before taking
                        ' its code; otherwise the raw code is used.
                        If Terminale.Plc = True Then
                            TmpByte = Asc(CorrezioneCaratteri(PaginaText(i).Testo(x).Substring(y, 1)))
                        Else
                            TmpByte = Asc(PaginaText(i).Testo(x).Substring(y, 1))
                        End If

                        testo += (Convert.ToString(TmpByte, 16).PadLeft(2, "0"c).ToUpper())
                    Next
                Next
                PaginaS20(i).Testo = (testo)

            Else

                ' Graphic pages count key-touch objects here; they add no entry to VarPagina or to
                ' nVars.
                PaginaS20(i).NumKeyTouch = 0 ' numero di key touch da usare in modalita TEXT

                For j = 0 To PaginaGraph(i).Oggetto.Count - 1
                    PaginaS20(i).Oggetto.Add(New StrutturaOggetto)
                    PaginaS20(i).Oggetto(j) = PaginaGraph(i).Oggetto(j)

                    Select Case PaginaS20(i).Oggetto(j).Tipo
                        Case TipiOggetto.KeyTouch
                            PaginaS20(i).NumKeyTouch += 1 'conto le key touch
                            ReDim Preserve PaginaS20(i).PtrKeysGraph(PaginaS20(i).NumKeyTouch - 1)
                            PaginaS20(i).PtrKeysGraph(PaginaS20(i).NumKeyTouch - 1) = "00000000" 'default puntatore zero va rilevato
                            ' A key touch with IdVar 0 gets one zero pointer per language for its
                            ' texts; one bound to a variable gets a zero-length PtrKeyText array.
                            If (PaginaS20(i).Oggetto(j).IdVar = 0) Then
                                ReDim Preserve PaginaS20(i).Oggetto(j).KeyTouch(0).PtrKeyText(Lingue.Count - 1)
                                For k = 0 To Lingue.Count - 1
                                    PaginaS20(i).Oggetto(j).KeyTouch(0).PtrKeyText(k) = "00000000"
                                Next
                            Else
                                ReDim Preserve PaginaS20(i).Oggetto(j).KeyTouch(0).PtrKeyText(-1)

                            End If

                        Case TipiOggetto.Tachimetro, TipiOggetto.Radio_Ind, TipiOggetto.Barra_Ind, TipiOggetto.Interruttore_ON_OFF,
                             TipiOggetto.MultiStato, TipiOggetto.HiddenKey, TipiOggetto.Histogram, TipiOggetto.Quadrant, TipiOggetto.Hide_Over_Key

                            '----------------------------------------------------------Creiamo la lista delle variabili utilizzate su ogni pagina per i tachimetri, quadrant, touchkey
                            TmpVarS20.Add(New StrutturaVariabileCompila)
                            ' Variable-driven objects get their own TmpVarS20 entry, carrying page
                            ' index, object index and geometry; CopiaVariabileCompilazione zeroes
                            ' the geometry, so these assignments must come after it.
                            CopiaVariabileCompilazione(TmpVarS20(TmpVarS20.Count - 1), ElencoVariabili(PaginaS20(i).Oggetto(j).IdVar))
                            TmpVarS20(TmpVarS20.Count - 1).IdPag = i
                            TmpVarS20(TmpVarS20.Count - 1).IdObj = j
                            TmpVarS20(TmpVarS20.Count - 1).X = PaginaS20(i).Oggetto(j).X
                            TmpVarS20(TmpVarS20.Count - 1).Y = PaginaS20(i).Oggetto(j).Y
                            TmpVarS20(TmpVarS20.Count - 1).W = PaginaS20(i).Oggetto(j).Width
                            TmpVarS20(TmpVarS20.Count - 1).H = PaginaS20(i).Oggetto(j).Height

                            'descrittore definizione della posizione della variabile sulla pagina + puntatore alla variabile sulla E2
                            ReDim Preserve PaginaS20(i).VarPagina(nVarPage)
                            PaginaS20(i).VarPagina(nVarPage) = New StrutturaVarPaginaS20
                            With PaginaS20(i).VarPagina(nVarPage)

                                ' TACHI variables are anchored at the object centre; e.g. X=40,
                                ' W=20 gives 50, written "0032" on colour displays or, with grid
                                ' 8, 50\8 = 6 as "06".
                                If (ElencoVariabili(PaginaS20(i).Oggetto(j).IdVar).TipoVar = "TACHI") Then

                                    If (Terminale.DisplayColori = True) Then
                                        .xPos = Hex(((PaginaS20(i).Oggetto(j).X) + (PaginaS20(i).Oggetto(j).Width \ 2))).PadLeft(4, "0"c).ToUpper
                                        .yPos = Hex(((PaginaS20(i).Oggetto(j).Y) + (PaginaS20(i).Oggetto(j).Height \ 2))).PadLeft(4, "0"c).ToUpper
                                    Else
                                        .xPos = Hex((((PaginaS20(i).Oggetto(j).X) + (PaginaS20(i).Oggetto(j).Width \ 2)) \ Terminale.Griglia_X)).PadLeft(2, "0"c).ToUpper
                                        .yPos = Hex((((PaginaS20(i).Oggetto(j).Y) + (PaginaS20(i).Oggetto(j).Height \ 2)) \ Terminale.Griglia_Y)).PadLeft(2, "0"c).ToUpper
                                    End If

                                ElseIf (ElencoVariabili(PaginaS20(i).Oggetto(j).IdVar).TipoVar = "QUADRANT") Then
                                    If (Terminale.DisplayColori = True) Then
                                        ' QUADRANT variables are anchored at the bottom-right
                                        ' corner, X+Width and Y+Height, in pixels or grid cells as
                                        ' above.
                                        .xPos = Hex((PaginaS20(i).Oggetto(j).X + PaginaS20(i).Oggetto(j).Width)).PadLeft(4, "0"c).ToUpper
                                        .yPos = Hex((PaginaS20(i).Oggetto(j).Y + PaginaS20(i).Oggetto(j).Height)).PadLeft(4, "0"c).ToUpper
                                    Else
                                        .xPos = Hex(((PaginaS20(i).Oggetto(j).X + PaginaS20(i).Oggetto(j).Width) \ Terminale.Griglia_X)).PadLeft(2, "0"c).ToUpper
                                        .yPos = Hex(((PaginaS20(i).Oggetto(j).Y + PaginaS20(i).Oggetto(j).Height) \ Terminale.Griglia_Y)).PadLeft(2, "0"c).ToUpper
                                    End If
                                Else
                                    ' All other objects use the top-left corner: four hex digits
                                    ' in pixels on colour displays, two hex digits in grid cells
                                    ' otherwise.
                                    If (Terminale.DisplayColori = True) Then
                                        .xPos = Hex(PaginaS20(i).Oggetto(j).X.ToString).PadLeft(4, "0"c).ToUpper
                                        .yPos = Hex(PaginaS20(i).Oggetto(j).Y.ToString).PadLeft(4, "0"c).ToUpper

                                    Else
                                        .xPos = Hex((PaginaS20(i).Oggetto(j).X \ Terminale.Griglia_X)).PadLeft(2, "0"c).ToUpper
                                        .yPos = Hex((PaginaS20(i).Oggetto(j).Y) \ Terminale.Griglia_Y).PadLeft(2, "0"c).ToUpper
                                    End If

                                End If

                                ' Graphic descriptors hold the TmpVarS20 index of the entry just
                                ' added, not the ElencoVariabili index stored in text mode.
                                .IdVar = TmpVarS20.Count - 1
                                .ptrVarPagina = "00000000"

                            End With

                            Dim TipoVar As String = ElencoVariabili(PaginaS20(i).Oggetto(j).IdVar).TipoVar

                            ' Tachometers are queued with the string variables in ArrayStrS20
                            ' alongside STR variables.
                            If (TipoVar = "STR" OrElse TipoVar = "TACHI") Then
                                ArrayStrS20.Add(New StrutturaVarStringS20)
                                ArrayStrS20(ArrayStrS20.Count - 1).IdVar = PaginaS20(i).Oggetto(j).IdVar
                            ElseIf (TipoVar = "BIT_STR") Then
                                ArrayBitStrS20.Add(New StrutturaVarStringS20)
                                ArrayBitStrS20(ArrayBitStrS20.Count - 1).IdVar = PaginaS20(i).Oggetto(j).IdVar

                                ''riferimenti al bit delle variabili di tipo BIT_STR
                                ArrayBitStrS20(ArrayBitStrS20.Count - 1).IdBit = 2 ^ CInt(ElencoVariabili(PaginaS20(i).Oggetto(j).IdVar).Bit_Index)

                            End If
                            nVarPage += 1

                    End Select

                Next

                ' nVars counts only the descriptors added above, as two hex digits.
                PaginaS20(i).nVars = (Hex(nVarPage).PadLeft(2, "0"c).ToUpper())

            End If
            ' ' memoria per il parser
            s20Macro(i)

            ' The sizing call stays last in the pass, after s20Macro has filled the keys, because
            ' the next page's origin reads this page's Dimensione.
            If Terminale.Display = "TEXT" Then
                TrovaDimensionePagina(i)
            Else
                'puntatori al testo lunghezza
                ReDim Preserve PaginaS20(i).PtrTextGraph(Lingue.Count - 1)
                TrovaDimensionePaginaGrafica(i) ' dimensione in byte della pagina in ambiente grafico 
            End If

        Next
    End Sub

    ''' <summary>
    ''' Copies every field of a project variable into its compile-time record and zeroes the
    ''' position and size, which only graphic objects set afterwards.
    ''' </summary>
    Sub CopiaVariabileCompilazione(ByRef TmpV As StrutturaVariabileCompila, ByRef ElencoV As StrutturaVariabile)

        With TmpV
            .AreaVar = ElencoV.AreaVar
            .Bit_Index = ElencoV.Bit_Index
            .CifreDecimali = ElencoV.CifreDecimali
            .CifreIntere = ElencoV.CifreIntere
            .ComPort = ElencoV.ComPort
            .Descrizione = ElencoV.Descrizione
            .Dimensione = ElencoV.Dimensione
            .DivAsseX = ElencoV.DivAsseX
            .DivAsseY = ElencoV.DivAsseY
            .ElencoImmaginiF = ElencoV.ElencoImmaginiF
            .ElencoImmaginiV = ElencoV.ElencoImmaginiV
            .ENA = ElencoV.ENA
            .ENG = ElencoV.ENG
            .IdVar = ElencoV.IdVar
            .IMM = ElencoV.IMM
            .INDEX = ElencoV.INDEX
            .IndIndice = ElencoV.IndIndice
            .IndirizzoVar = ElencoV.IndirizzoVar
            .IndPLC = ElencoV.IndPLC
            .IndStrumento = ElencoV.IndStrumento
            .INIBIT = ElencoV.INIBIT
            .LingueStr = ElencoV.LingueStr
            .Massimo = ElencoV.Massimo
            .Minimo = ElencoV.Minimo
            .Nome = ElencoV.Nome
            .NormInv = ElencoV.NormInv
            .DecHex = ElencoV.DecHex
            .Obj2D3D = ElencoV.Obj2D3D
            .Num_Curve = ElencoV.Num_Curve
            .Num_Ref = ElencoV.Num_Ref
            .NumElementi = ElencoV.NumElementi
            .SWAP = ElencoV.SWAP
            .OMR_HEX = ElencoV.OMR_HEX
            .HIDDEN = ElencoV.HIDDEN
            .PWD = ElencoV.PWD
            .Ref_0 = ElencoV.Ref_0
            .Ref_1 = ElencoV.Ref_1
            .REMOTE = ElencoV.REMOTE
            .RFS = ElencoV.RFS
            .RIC = ElencoV.RIC
            .SCALE = ElencoV.SCALE
            .ScaleBitRef = ElencoV.ScaleBitRef
            .ScaleBitZero = ElencoV.ScaleBitZero
            .ScaleValRef = ElencoV.ScaleValRef
            .ScaleValZero = ElencoV.ScaleValZero
            .TipoVar = ElencoV.TipoVar
            .UpdateTime = ElencoV.UpdateTime
            .ValEngX = ElencoV.ValEngX
            .ValEngY = ElencoV.ValEngY
            .ValEngZ = ElencoV.ValEngZ

            .X = 0
            .Y = 0
            .W = 0
            .H = 0

        End With

    End Sub

    ''' <summary>
    ''' Turns the page's buttons into PaginaS20(IdP).Key entries for each used macro slot and builds
    ''' the initial LED bit mask.
    ''' </summary>
    Sub s20Macro(IdP As Integer)
        Dim idKey As Integer
        Dim trovato As Boolean
        Dim LedIni As Integer
        Dim MacroStr As String
        Dim TmpPulsanti As List(Of StrutturaPulsante)

        ' With no display, nothing is built and LedIniziali is left unset for this page.
        If Terminale.Display = "NONE" Then
            Exit Sub
        End If
        LedIni = 0
        idKey = 0
        ' Buttons come from the text or graphic page according to the display type, matching the
        ' branch taken in s20Pagina.
        TmpPulsanti = If(Terminale.Display.ToUpper = "TEXT", PaginaText(IdP).Pulsanti, PaginaGraph(IdP).Pulsanti)

        For i = 0 To TmpPulsanti.Count - 1

            If FlgAnnulla Then
                Throw New System.ApplicationException(ResourcesLang(316))
            End If

            trovato = False

            ' Each button has two macro slots; "MAC_NULL" or an empty string means the slot is
            ' unused.
            For j = 0 To 1
                MacroStr = TmpPulsanti(i).Macro(j)
                If (MacroStr = "MAC_NULL") Then
                    Continue For
                ElseIf (MacroStr = String.Empty) Then
                    Continue For
                Else
                    If j = 0 Then
                        trovato = True
                    End If
                    ' Slot 0 always opens a new Key entry, and slot 1 opens one only if slot 0 was
                    ' unused, so a button with both macros fills one entry with both slots.
                    If (j = 0) Or (j = 1 And trovato = False) Then
                        idKey += 1
                        ReDim Preserve PaginaS20(IdP).Key(idKey - 1)
                        PaginaS20(IdP).Key(idKey - 1) = New StrutturaPulsante
                    End If
                    PaginaS20(IdP).Key(idKey - 1).Nome = TmpPulsanti(i).Nome
                    PaginaS20(IdP).Key(idKey - 1).IdKey = TmpPulsanti(i).IdKey

                    PaginaS20(IdP).Key(idKey - 1).StatoLed = TmpPulsanti(i).StatoLed
                    PaginaS20(IdP).Key(idKey - 1).Trasparente = TmpPulsanti(i).Trasparente

                    ' Macro and COM port names are looked up through LeggiDatoSettings; page and
                    ' bit values become four hex digits.
                    PaginaS20(IdP).Key(idKey - 1).Macro(j) = LeggiDatoSettings(TmpPulsanti(i).Macro(j))
                    PaginaS20(IdP).Key(idKey - 1).PaginaDATA(j) = Hex(TmpPulsanti(i).PaginaDATA(j)).PadLeft(4, "0"c)
                    PaginaS20(IdP).Key(idKey - 1).ValoreBit(j) = Hex(TmpPulsanti(i).ValoreBit(j)).PadLeft(4, "0"c)
                    PaginaS20(IdP).Key(idKey - 1).PortaCOM(j) = LeggiDatoSettings(TmpPulsanti(i).PortaCOM(j))

                    ' A PadLeft of an empty index already yields "00", so the default is taken
                    ' from SerialiSet's "00" entry: "01" if its PlcAddr is empty, otherwise
                    ' PlcAddr converted to hex, e.g. "10" gives "0A".
                    Dim TmpPlcIndex As String = TmpPulsanti(i).IndPLC(j).PadLeft(2, "0"c)
                    ''non è specificato cosa fare x l'indice standard
                    If TmpPlcIndex = "00" Or TmpPlcIndex = String.Empty Then
                        'Indice seriale della parte controllo
                        TmpPlcIndex = If(Terminale.SerialiSet(TmpPlcIndex).PlcAddr = String.Empty, "01", Hex(Terminale.SerialiSet(TmpPlcIndex).PlcAddr).PadLeft(2, "0"c))
                    End If
                    PaginaS20(IdP).Key(idKey - 1).IndPLC(j) = TmpPlcIndex

                    ' Runs once per used slot, after that slot's fields are stored in the Key
                    ' entry.
                    s20MascheraTasto(TmpPulsanti(i).Nome.ToString, IdP, j) 'calcolo della maschera per individuare il tasto premuto

                End If
            Next

            ''led iniziali
            If (TmpPulsanti(i).StatoLed) Then
                ' Bit position is the button's index among all buttons, shifted up one on ARM;
                ' e.g. lit buttons 0 and 2 give 5 normally and 10 ("0000000A") on ARM.
                If (Terminale.Microprocessore.Contains("ARM")) Then
                    LedIni = LedIni Or Convert.ToInt32(2 ^ (i + 1))
                Else
                    LedIni = LedIni Or Convert.ToInt32(2 ^ (i))
                End If
            End If
        Next

        ' Stored as eight uppercase hex digits.
        PaginaS20(IdP).LedIniziali = Convert.ToString(LedIni, 16).ToUpper.PadLeft(8, "0"c)
    End Sub

End Class
