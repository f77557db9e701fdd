' Builds the hexadecimal byte strings that describe items compiled for a terminal (a graphic alarm
' record, a converted image, the pointer lists and variable records), and stores each item's size
' in bytes as half the string's length. It also maps single-bit key masks to key names. All the
' routines read and write shared state (Terminale, Lingue, AllarmeS20, ImgGrafica, ImgCompilate,
' VarS20, ArrayListS20), and the long loops check FlgAnnulla so the user can cancel with an
' ApplicationException. The alarm routine reads the ORG value from ImgCompilate for image objects,
' so those entries must be filled before the alarm is sized. Option Compare Text makes the string
' comparisons here case-insensitive, including the hex-digit cases and the "DEL" test.
Option Compare Text

Imports System.Xml.Serialization
Imports System.Windows.Forms.ListView
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Text

Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Funzione TrovaDimensioneAllarmeGrafico"

    Public Function TrovaDimensioneAllarmeGrafico(ByVal Id As Integer) As String

        Dim StrDim As String
        Dim i, k, n, w As Integer
        Dim AddElem As Integer
        Dim NumObj As Integer


        With Terminale
            ' The header holds four bytes of AreaDisponibile, each written as two hex digits, so
            ' 10 becomes "0A". PadLeft only pads, so a value above 255 would give more than two
            ' digits.
            StrDim = Hex(.AreaDisponibile(0)).PadLeft(2, "0")
            StrDim += Hex(.AreaDisponibile(1)).PadLeft(2, "0")
            StrDim += Hex(.AreaDisponibile(2)).PadLeft(2, "0")
            StrDim += Hex(.AreaDisponibile(3)).PadLeft(2, "0")
        End With

        With AllarmeS20(Id)

            ' The three pointers are appended exactly as stored and are taken to be hex strings
            ' already.
            StrDim += .PtrText
            StrDim += .PtrFun
            StrDim += .PtrObj

            ' Counts the text objects (Tipo 2). The count is written again before each language's
            ' block of texts.
            .NumText = 0
            For j As Integer = 0 To AllarmeS20(Id).Oggetto.Count - 1
                If AllarmeS20(Id).Oggetto(j).Tipo = 2 Then
                    .NumText += 1
                End If
            Next


            For w = 0 To Lingue.Count - 1
                ' A missing per-language text pointer is replaced with eight zeros and stored
                ' back, so it reads as a four-byte null pointer here and in later calls.
                If AllarmeS20(Id).PtrTextGraph(w) Is Nothing Then
                    AllarmeS20(Id).PtrTextGraph(w) = StrDup(8, "0")
                End If
                StrDim += AllarmeS20(Id).PtrTextGraph(w)
            Next

            'Calcolo i testi e le mappe se definite
            For w = 0 To Lingue.Count - 1
                ' For each language the block is the text count, then for every text: column and
                ' row in grid cells, font code, draw mode, the characters, and a 00 terminator.
                ' For example, X=24 with Griglia_X=8 gives cell 3, written "03", and the text "AB"
                ' becomes "4142" followed by "00".
                StrDim += Hex(.NumText).PadLeft(2, "0")
                For i = 0 To .Oggetto.Count - 1
                    If .Oggetto(i).Tipo = 2 Then
                        StrDim += Hex(.Oggetto(i).X \ Terminale.Griglia_X).PadLeft(2, "0")
                        StrDim += Hex(.Oggetto(i).Y \ Terminale.Griglia_Y).PadLeft(2, "0")
                        StrDim += LeggiDatoSettings(.Oggetto(i).DimCarattere).PadLeft(2, "0")
                        ' A Modo of "DEL" selects the REVE code and any other mode selects DRAW.
                        ' Both codes come from LeggiDatoSettings.
                        Dim StrTmp As String = If(.Oggetto(i).Modo = "DEL", "REVE", "DRAW")
                        StrDim += LeggiDatoSettings(StrTmp).PadLeft(2, "0")
                        For k = 0 To .Oggetto(i).Testo(w).Testo.Length - 1
                            ' Each character is written as the hex of its Asc code, one byte per
                            ' character for codes up to 255.
                            StrDim += Hex(Asc(.Oggetto(i).Testo(w).Testo.Substring(k, 1))).PadLeft(2, "0")
                        Next

                        '0 finali
                        StrDim += "00"

                    End If
                Next
            Next


            'Calcolo le funzioni
            .NumFun = 0
            ' Types 3 to 10 count as drawing functions. Each of them gets a record in the loop
            ' below, so the count written matches the number of records that follow.
            For i = 0 To .Oggetto.Count - 1
                Select Case .Oggetto(i).Tipo
                    Case 3 To 10
                        .NumFun += 1
                End Select
            Next

            If FlgAnnulla Then Throw New System.ApplicationException(ResourcesLang(316))

            ' The function count takes four hex digits (two bytes), while the text and image
            ' counts take one byte.
            StrDim += Hex(.NumFun).PadLeft(4, "0")

            If .NumFun > 0 Then
                For i = 0 To .Oggetto.Count - 1
                    Select Case .Oggetto(i).Tipo
                        ' For Tipo 3 the record holds the tool code, the mode code, then X, Y,
                        ' Width and Height as two-byte pixel values.
                        Case 3
                            StrDim += LeggiDatoSettings(NomiTools(.Oggetto(i).Tipo)).PadLeft(2, "0")
                            StrDim += LeggiDatoSettings(.Oggetto(i).Modo).PadLeft(2, "0")
                            StrDim += Hex(.Oggetto(i).X).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Y).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Width).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Height).PadLeft(4, "0")
                        ' Types 6 to 9 (and 10 below) store the opposite corner instead of the
                        ' size. For example, X=10 and Width=20 give an end X of 30, written
                        ' "001E".
                        Case 6, 7, 8, 9
                            StrDim += LeggiDatoSettings(NomiTools(.Oggetto(i).Tipo)).PadLeft(2, "0")
                            StrDim += LeggiDatoSettings(.Oggetto(i).Modo).PadLeft(2, "0")
                            StrDim += Hex(.Oggetto(i).X).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Y).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Width + .Oggetto(i).X).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Height + .Oggetto(i).Y).PadLeft(4, "0")
                        Case 10
                            StrDim += LeggiDatoSettings(NomiTools(.Oggetto(i).Tipo)).PadLeft(2, "0")
                            StrDim += LeggiDatoSettings(.Oggetto(i).Modo).PadLeft(2, "0")
                            StrDim += Hex(.Oggetto(i).X).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Y).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Width + .Oggetto(i).X).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Height + .Oggetto(i).Y).PadLeft(4, "0")
                        Case 4, 5
                            StrDim += LeggiDatoSettings(NomiTools(.Oggetto(i).Tipo)).PadLeft(2, "0")
                            StrDim += LeggiDatoSettings(.Oggetto(i).Modo).PadLeft(2, "0")
                            ' For the circular types, the sector code comes from
                            ' AnalizzaSpicchiCerchio and the radius is Width\2. Because \ binds
                            ' tighter than +, each centre coordinate is the position plus that
                            ' radius. For example, X=100 and Width=40 give centre X 120 ("0078")
                            ' and radius 20 ("0014").
                            StrDim += Hex(AnalizzaSpicchiCerchio(.Oggetto(i))).PadLeft(2, "0")
                            StrDim += Hex(.Oggetto(i).X + .Oggetto(i).Width \ 2).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Y + .Oggetto(i).Width \ 2).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Width \ 2).PadLeft(4, "0")
                    End Select
                Next
            End If

            'Calcolo gli oggetti GRAFICI
            .NumObj = 0
            ' Only Tipo 12 objects count as images.
            For i = 0 To .Oggetto.Count - 1
                If .Oggetto(i).Tipo = 12 Then
                    .NumObj += 1
                End If
            Next

            StrDim += Hex(.NumObj).PadLeft(2, "0")

            If .NumObj > 0 Then
                For i = 0 To .Oggetto.Count - 1
                    If FlgAnnulla Then Throw New System.ApplicationException(ResourcesLang(316))
                    If .Oggetto(i).Tipo = 12 Then
                        ' On a colour display the image position is written as two-byte pixel
                        ' values. Otherwise it is a one-byte grid cell, found by integer division
                        ' by the grid size. After the position comes the image's eight-digit ORG
                        ' address, or eight zeros if ImgCompilate is Nothing or has no entry at
                        ' IdVar.
                        If Terminale.DisplayColori Then
                            StrDim += Hex(.Oggetto(i).X).PadLeft(4, "0")
                            StrDim += Hex(.Oggetto(i).Y).PadLeft(4, "0")
                        Else
                            StrDim += Hex(.Oggetto(i).X \ Terminale.Griglia_X).PadLeft(2, "0")
                            StrDim += Hex(.Oggetto(i).Y \ Terminale.Griglia_Y).PadLeft(2, "0")
                        End If
                        '  Trovo l'immagine
                        StrDim += If(ImgCompilate IsNot Nothing AndAlso ImgCompilate.Count > .Oggetto(i).IdVar, ImgCompilate(.Oggetto(i).IdVar).ORG.PadLeft(8, "0"), "00000000")
                    End If
                Next
            End If

            ' The size is in bytes, because every byte takes two hex characters. A 40-character
            ' string gives 20.
            AllarmeS20(Id).Dimensione = StrDim.Length \ 2

        End With

        Return StrDim

    End Function

#End Region

#Region "Funzione TrovaDimensioneObjGrafico"

    ''' <summary>
    ''' ImgGrafica(Id) holds five decimal digits of width, five of height, then the pixel map in
    ''' hex. Colour displays get one converted colour value per 24-bit pixel. Monochrome images are
    ''' expanded to bits and packed into bytes according to the grid and density options. The result
    ''' goes into ImgCompilate(Id) as column count, row count, map and size.
    ''' </summary>
    Public Sub TrovaDimensioneObjGrafico(ByVal Id As Integer)

        Dim TmpStr, Mappa, MappaCompress, StrLong As String
        Dim b, i, k, w, m As Integer
        Dim c As Integer
        Dim NumColonne, NumRighe As Integer
        Dim DimColobj As Integer
        Dim Colonne, Riga As String
        Dim DimGraph As Integer
        Dim Punti As New StringBuilder(String.Empty)
        Dim NumBit As Integer
        Dim RigorgnObj() As String = {""}
        Dim LarTmp As Integer

        Mappa = ImgGrafica(Id).Substring(10)

        NumColonne = CType(ImgGrafica(Id).Substring(0, 5), Integer)
        NumRighe = CType(ImgGrafica(Id).Substring(5, 5), Integer)

        StrLong = String.Empty

        If Terminale.DisplayColori Then
            For k = 0 To Mappa.Length \ 6 - 1
                ' Each pixel takes six hex digits of 24-bit colour. It is reduced to 16-bit colour
                ' when NumColors is 65536, and to 8-bit colour for any other value.
                TmpStr = Convert.ToInt32(Mappa.Substring(k * 6, 6), 16)
                'CONVERTO LA STRINGA IN 24 BIT
                StrLong = TmpStr.ToString
                Select Case NumColors
                    Case 65536
                        StrLong = ConvertiColore16Bit(From_24Bit_To_Color(StrLong), False)
                    Case Else
                        StrLong = ConvertiColore8Bit(From_24Bit_To_Color(StrLong), False)
                End Select

                Punti.Append(StrLong)
                If FlgAnnulla Then Throw New System.ApplicationException(ResourcesLang(316))
            Next

            Mappa = Punti.ToString
            ' Hex is applied to the five-digit decimal text, so "00320" becomes 320 and is written
            ' as "0140". Colour images therefore carry two-byte dimensions.
            ImgCompilate(Id).NCol = Hex(ImgGrafica(Id).Substring(0, 5)).PadLeft(4, "0")
            ImgCompilate(Id).NRow = Hex(ImgGrafica(Id).Substring(5, 5)).PadLeft(4, "0")

        Else

            ' Each hex digit becomes four bits, most significant first. A character outside 0-9
            ' and A-F adds nothing, and lowercase letters match because of Option Compare Text.
            For k = 0 To Mappa.Length - 1
                If FlgAnnulla Then Throw New System.ApplicationException(ResourcesLang(316))
                TmpStr = Mappa.Substring(k, 1)
                Select Case TmpStr
                    Case "0"
                        Punti.Append("0000")
                    Case "1"
                        Punti.Append("0001")
                    Case "2"
                        Punti.Append("0010")
                    Case "3"
                        Punti.Append("0011")
                    Case "4"
                        Punti.Append("0100")
                    Case "5"
                        Punti.Append("0101")
                    Case "6"
                        Punti.Append("0110")
                    Case "7"
                        Punti.Append("0111")
                    Case "8"
                        Punti.Append("1000")
                    Case "9"
                        Punti.Append("1001")
                    Case "A"
                        Punti.Append("1010")
                    Case "B"
                        Punti.Append("1011")
                    Case "C"
                        Punti.Append("1100")
                    Case "D"
                        Punti.Append("1101")
                    Case "E"
                        Punti.Append("1110")
                    Case "F"
                        Punti.Append("1111")
                End Select
            Next

            Mappa = Punti.ToString
            'GESTIONE DENSITA
            If Terminale.Opzioni(3) = True Or Terminale.Opzioni(14) = False Then
                NumBit = Terminale.Griglia_X
            Else
                NumBit = If(Terminale.Griglia_X = 8, 6, 8)
            End If

            ' The width becomes whole column units and the height becomes grid rows. Partial rows
            ' are dropped by the integer division.
            DimColobj = NumColonne \ NumBit
            NumRighe = NumRighe \ Terminale.Griglia_Y

            ' c is the number of padding bits that fill the last column unit. For example, 20
            ' columns with NumBit 8 give c = 8 - 4 = 4, so each row grows to 24 bits and DimColobj
            ' goes from 2 to 3. An exact multiple gives c = NumBit, and no padding is added.
            c = NumColonne \ NumBit
            If NumColonne >= (NumBit * c) Then
                c = NumBit - (NumColonne Mod NumBit)
            End If

            TmpStr = String.Empty

            If c > 0 And c <> NumBit Then
                'aggiungo c bit alla stringa
                DimColobj += 1
                ' Every source row of NumColonne bits gets c zero bits appended. A short final row
                ' is padded the same way.
                For k = 0 To Mappa.Length - 1 Step NumColonne
                    If (k + NumColonne) > Mappa.Length Then
                        TmpStr += Mappa.Substring(k) & StrDup(c, "0")
                    Else
                        TmpStr += Mappa.Substring(k, NumColonne) & StrDup(c, "0")
                    End If
                Next
            Else
                TmpStr = Mappa
            End If
            Mappa = TmpStr
            TmpStr = String.Empty

            'densita elevata
            Dim SpicchiX As Integer
            Dim Valore As Integer
            ' In high density, the map is cut into blocks of Griglia_X*Griglia_Y*NumBit bits. Each
            ' block is split into Griglia_Y rows, and each bit column becomes one byte in which
            ' row w supplies bit w. For example, with 8 rows and only rows 0 and 2 set, the value
            ' is 1+4=5, written "05".
            If Terminale.Opzioni(3) Then
                'devo tagliare la stringa come se normale
                SpicchiX = Terminale.Griglia_X * Terminale.Griglia_Y * NumBit
                For i = 0 To Mappa.Length - 1 Step SpicchiX
                    If FlgAnnulla Then Throw New System.ApplicationException(ResourcesLang(316))
                    'PRENDO LA STRINGA DA SPICCHIX A SPICCHIX
                    If Mappa.Length < (i + SpicchiX) Then
                        StrLong = Mappa.Substring(i)
                    Else
                        StrLong = Mappa.Substring(i, SpicchiX)
                    End If

                    ' A short final block is padded with zero bits so the row split below always
                    ' has enough characters.
                    If StrLong.Length < SpicchiX Then
                        StrLong += StrDup(SpicchiX - StrLong.Length, "0")
                    End If

                    'la converto
                    Array.Resize(RigorgnObj, Terminale.Griglia_Y)
                    'Creo le stringhe corrispondenti
                    For k = 0 To Terminale.Griglia_Y - 1
                        RigorgnObj(k) = StrLong.Substring(k * Terminale.Griglia_X * NumBit, Terminale.Griglia_X * NumBit)
                    Next
                    For k = 0 To (Terminale.Griglia_X * NumBit) - 1
                        Valore = 0
                        For w = Terminale.Griglia_Y - 1 To 0 Step -1
                            ' The one-character string is compared with 0 as a number, so "1" adds
                            ' the bit and "0" does not.
                            If RigorgnObj(w).Substring(k, 1) > 0 Then
                                Valore = Valore + (2 ^ w)
                            End If
                        Next
                        TmpStr += Hex(Valore).PadLeft(2, "0")
                    Next
                Next
            Else
                'normale

                LarTmp = Terminale.Griglia_X
                ' In normal density, every run of Griglia_X bits becomes one byte, with the first
                ' bit as the most significant. For example, "10000001" with Griglia_X=8 gives
                ' 128+1=129, written "81".
                For i = 0 To Mappa.Length - 1 Step LarTmp
                    If FlgAnnulla Then Throw New System.ApplicationException(ResourcesLang(316))
                    If (i + LarTmp) > Mappa.Length Then
                        StrLong = Mappa.Substring(i)
                    Else
                        StrLong = Mappa.Substring(i, LarTmp)
                    End If
                    ' A short final run is padded on the right with zeros, so its bits keep their
                    ' high-order positions.
                    If StrLong.Length < LarTmp Then
                        StrLong += StrDup(LarTmp - StrLong.Length, "0")
                    End If

                    'la converto
                    Valore = 0
                    'CREO IL BIT

                    For k = Terminale.Griglia_X - 1 To 0 Step -1
                        b = Terminale.Griglia_X - 1 - k
                        If StrLong.Substring(k, 1) > 0 Then
                            Valore = Valore + (2 ^ b)
                        End If
                    Next
                    TmpStr += Hex(Valore).PadLeft(2, "0")
                Next
            End If

            Mappa = TmpStr
            ' Monochrome images carry one-byte column and row counts, unlike the two-byte counts
            ' in the colour branch.
            ImgCompilate(Id).NCol = Hex(DimColobj).PadLeft(2, "0")
            ImgCompilate(Id).NRow = Hex(NumRighe).PadLeft(2, "0")
            If Terminale.Opzioni(3) Then
                ' DimGraph is the expected map length in bytes, built from the row count, a grid
                ' dimension and the column count. A shorter map is padded with zero characters up
                ' to twice that length. A longer map is left unchanged.
                DimGraph = (Convert.ToInt32(ImgCompilate(Id).NRow, 16) * Terminale.Griglia_X * Convert.ToInt32(ImgCompilate(Id).NCol, 16))
            Else
                DimGraph = (Convert.ToInt32(ImgCompilate(Id).NRow, 16) * Terminale.Griglia_Y * Convert.ToInt32(ImgCompilate(Id).NCol, 16))
            End If

            If Mappa.Length < (DimGraph * 2) Then
                Mappa += StrDup((DimGraph * 2) - Mappa.Length, "0")
            End If

        End If

        ImgCompilate(Id).Mappa = Mappa


        'CALCOLO LA DIMENSIONE FINALE
        TmpStr = ImgCompilate(Id).NCol
        TmpStr += ImgCompilate(Id).NRow
        TmpStr += ImgCompilate(Id).Mappa

        ' The image size counts the column count, the row count and the map together, in bytes.
        ImgCompilate(Id).Dimensione = TmpStr.Length \ 2

    End Sub

#End Region

#Region "Funzione TrovaDimensioneArrayList"

    ''' <summary>
    ''' Measures the pointer-list block: the three list pointers, one pointer per page (NumPag), one
    ''' per alarm (NumAlr) and one per language. Any missing pointer counts as eight zero digits,
    ''' four bytes. Only the size is kept, and the string itself is discarded.
    ''' </summary>
    Public Sub TrovaDimensioneArrayList()

        Dim StrDim As String
        Dim i, j, w As Integer

        With ArrayListS20

            StrDim = .PtrLang_List
            StrDim += .PtrPage_List
            StrDim += .PtrAlrm_List

            For i = 0 To NumPag - 1
                StrDim += If(.PtrPage(i) Is Nothing, "00000000", .PtrPage(i))
            Next
            For j = 0 To NumAlr - 1
                StrDim += If(.PtrAlrm(j) Is Nothing, "00000000", .PtrAlrm(j))
            Next

            For w = 0 To Lingue.Count - 1
                StrDim += If(.PtrLang(w) Is Nothing, "00000000", .PtrLang(w))
            Next

            .Dimensione = StrDim.Length \ 2

        End With

    End Sub

#End Region

#Region "Funzione TrovaDimensioneVariabile"

    ''' <summary>
    ''' Concatenates the variable's fields in a fixed order and stores half the length as its size.
    ''' When Tipo is below 1 (the default 0), the object pointers are appended too. Passing 1 or
    ''' more leaves them out of both the string and the size.
    ''' </summary>
    Public Function TrovaDimensioneVariabile(ByVal Id As Integer, Optional ByVal Tipo As Integer = 0) As String

        Dim Str As String
        Dim x As Integer

        With VarS20(Id)

            Str = .Address & .DecDig & .FormWide & .DimArea & .PlcAddr & .Attribute & .MinVar & .MaxVar & .s_Min & .s_Max & .t_Min & .t_Max & .Pointer
            Str += .Ind_Address & .Array_Dim
            If Tipo < 1 Then

                For x = 1 To .ptrVarObj.Count
                    ' A Nothing pointer adds nothing at all. A pointer of any length other than
                    ' eight characters is replaced by eight zeros, so each present entry adds
                    ' exactly four bytes.
                    If .ptrVarObj(x - 1) Is Nothing Then
                    Else
                        If .ptrVarObj(x - 1).Length <> 8 Then
                            Str += "00000000"
                        Else
                            Str += .ptrVarObj(x - 1)
                        End If
                    End If
                Next
            End If

            ' This uses / rather than \, so the division is floating point. For the even lengths
            ' produced by whole bytes, the result is the same.
            .Dimensione = Str.Length / 2

            Return Str

        End With

    End Function

#End Region

#Region "Funzione TrovaDimensioneStrVariabile"

    ''' <summary>
    ''' The stored text is already the encoded form. Its size is half its length and the text is
    ''' returned unchanged.
    ''' </summary>
    Public Function TrovaDimensioneStrVariabile(ByVal Id As Integer) As String

        'ATTENZIONE CHE QUESTA DIMENSIONE E' SEMPRE A DOPPIO BYTE
        ArrayStrS20(Id).Dimensione = ArrayStrS20(Id).Testo.Length / 2
        Return ArrayStrS20(Id).Testo

    End Function

#End Region

#Region "Funzione TrovaDimensioneBitStrVariabile"

    ''' <summary>
    ''' Works like TrovaDimensioneStrVariabile, using the bit-string table.
    ''' </summary>
    Public Function TrovaDimensioneBitStrVariabile(ByVal Id As Integer) As String

        'ATTENZIONE CHE QUESTA DIMENSIONE E' SEMPRE A DOPPIO BYTE
        ArrayBitStrS20(Id).Dimensione = ArrayBitStrS20(Id).Testo.Length / 2
        Return ArrayBitStrS20(Id).Testo

    End Function

#End Region

#Region "Funzione TrovaIdPulsanteKey"

    ''' <summary>
    ''' Maps a mask with exactly one bit set to a key name, from bit 0 ("E") up to bit 14 ("STOP").
    ''' For example, 64 gives "ALR". Any other value, including a combination of bits, returns an
    ''' empty string.
    ''' </summary>
    Public Function TrovaIdPulsanteKey(ByVal Index As Double) As String
        Dim Testo As String = String.Empty
        Select Case Index
            Case 2 ^ 14
                Testo = "STOP"
            Case 2 ^ 13
                Testo = "FRD"
            Case 2 ^ 12
                Testo = "FLU"
            Case 2 ^ 11
                Testo = "."
            Case 2 ^ 10
                Testo = "+-"
            Case 2 ^ 9
                Testo = "K"
            Case 2 ^ 8
                Testo = "PRG"
            Case 2 ^ 7
                Testo = "INF"
            Case 2 ^ 6
                Testo = "ALR"
            Case 2 ^ 5
                Testo = "R"
            Case 2 ^ 4
                Testo = "L"
            Case 2 ^ 3
                Testo = "D"
            Case 2 ^ 2
                Testo = "U"
            Case 2 ^ 1
                Testo = "C"
            Case 2 ^ 0
                Testo = "E"

        End Select

        Return Testo

    End Function

#End Region

#Region "Funzione TrovaIdPulsanteKeyF"

    ''' <summary>
    ''' Maps a mask with exactly one bit set to a function key name, where bit n gives "F_" followed
    ''' by n+1. For example, 512 (bit 9) gives "F_10". Bits 0 to 27 are covered, and any other value
    ''' returns an empty string.
    ''' </summary>
    Public Function TrovaIdPulsanteKeyF(ByVal Index As Double) As String
        Dim Testo As String = String.Empty
        Select Case Index
            Case 2 ^ 0
                Testo = "F_1"
            Case 2 ^ 1
                Testo = "F_2"
            Case 2 ^ 2
                Testo = "F_3"
            Case 2 ^ 3
                Testo = "F_4"
            Case 2 ^ 4
                Testo = "F_5"
            Case 2 ^ 5
                Testo = "F_6"
            Case 2 ^ 6
                Testo = "F_7"
            Case 2 ^ 7
                Testo = "F_8"
            Case 2 ^ 8
                Testo = "F_9"
            Case 2 ^ 9
                Testo = "F_10"
            Case 2 ^ 10
                Testo = "F_11"
            Case 2 ^ 11
                Testo = "F_12"
            Case 2 ^ 12
                Testo = "F_13"
            Case 2 ^ 13
                Testo = "F_14"
            Case 2 ^ 14
                Testo = "F_15"
            Case 2 ^ 15
                Testo = "F_16"
            Case 2 ^ 16
                Testo = "F_17"
            Case 2 ^ 17
                Testo = "F_18"
            Case 2 ^ 18
                Testo = "F_19"
            Case 2 ^ 19
                Testo = "F_20"
            Case 2 ^ 20
                Testo = "F_21"
            Case 2 ^ 21
                Testo = "F_22"
            Case 2 ^ 22
                Testo = "F_23"
            Case 2 ^ 23
                Testo = "F_24"
            Case 2 ^ 24
                Testo = "F_25"
            Case 2 ^ 25
                Testo = "F_26"
            Case 2 ^ 26
                Testo = "F_27"
            Case 2 ^ 27
                Testo = "F_28"
        End Select
        Return Testo

    End Function

#End Region

End Class
