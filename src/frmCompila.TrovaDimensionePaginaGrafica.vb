' Builds the compiled form of one graphic page as a string of hexadecimal digits and records its
' size in bytes on the page. The page record from PaginaS20 is written section by section in a
' fixed order: header pointers, per-language texts, drawing functions, image objects, page
' variables, the two macro key tables and the touch keys. Each count field must match the entries
' that follow it. NumText, NumFun and NumObj are recounted from the Oggetto list on every call,
' and some defaults are written back into the page. Text comparison mode makes the string
' comparisons below case-insensitive, such as Modo against "DEL" and key names against button ids,
' and a set FlgAnnulla aborts the build with an exception at several checkpoints.
Option Compare Text

Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    '----------------------------------------------------
    'Procedura di trasformazione delle pagine Grafiche
    '----------------------------------------------------

    Public Function TrovaDimensionePaginaGrafica(ByVal Id As Integer) As String

        ' A negative id yields an empty string and leaves every page untouched.
        If Id < 0 Then
            Return String.Empty
        End If
        Dim Stringa As String
        Dim nBit As Double
        Dim Uscita As String
        Dim a0, a1 As Integer

        Dim i, ii, jj As Integer
        Dim k, kk, ll As Integer
        Dim Temp As String

        Dim pg As StrutturaPaginaS20 = PaginaS20.Item(Id)

        ' The header fields are appended as stored, so they must already be hex text with an even
        ' number of digits, since Dimensione halves the total length.
        Stringa = pg.Attribute
        Stringa &= pg.LedIniziali
        Stringa &= pg.PtrText
        Stringa &= pg.PtrFun
        Stringa &= pg.PtrObj
        Stringa &= pg.PtrVars
        Stringa &= pg.PtrKeyP
        Stringa &= pg.PtrKeyR
        Stringa &= pg.PtrKeyS

        '----------------------------------------------------
        'Compilazione Pagine Testo (stringhe)
        '----------------------------------------------------
        pg.NumText = 0
        ' NumText is rebuilt from the objects of type 2 rather than trusted, and is then written
        ' once per language below.
        For ii = 0 To pg.Oggetto.Count - 1
            If pg.Oggetto(ii).Tipo = 2 Then
                pg.NumText += 1
            End If
        Next
        ' There is one eight-digit text pointer per language. A missing one defaults to eight
        ' zeros and is stored back into the page, so later calls find it set.
        For ii = 0 To Variabili_Costanti.Lingue.Count - 1
            If pg.PtrTextGraph(ii) Is Nothing Then
                pg.PtrTextGraph(ii) = StrDup(8, "0")
            End If
            Stringa &= pg.PtrTextGraph(ii)
        Next
        ' For each language the block holds the text count followed by every type-2 object in list
        ' order, each using that language's entry of Testo. The same count is repeated for every
        ' language.
        For ii = 0 To Variabili_Costanti.Lingue.Count - 1
            '----------------------------
            'Variabili di Idioma
            '----------------------------
            Stringa &= Hex(pg.NumText).PadLeft(2, "0")
            '----------------------------
            'Stringhe di Testo Generiche e delle Variabili Numeriche
            '----------------------------
            For jj = 0 To pg.Oggetto.Count - 1
                If pg.Oggetto(jj).Tipo = 2 Then
                    ' Text positions are grid cells, not pixels, and integer division drops the
                    ' remainder. For example, X = 50 with Griglia_X = 8 gives cell 6, written
                    ' "06".
                    Stringa &= Hex(pg.Oggetto(jj).X \ Variabili_Costanti.Terminale.Griglia_X).PadLeft(2, "0")
                    Stringa &= Hex(pg.Oggetto(jj).Y \ Variabili_Costanti.Terminale.Griglia_Y).PadLeft(2, "0")
                    Stringa &= LeggiDatoSettings(pg.Oggetto(jj).DimCarattere).PadLeft(2, "0")
                    ' Any Modo equal to DEL, in any letter case, uses the REVE setting, and every
                    ' other value maps to DRAW.
                    Uscita = If(pg.Oggetto(jj).Modo = "DEL", "REVE", "DRAW")
                    Stringa &= LeggiDatoSettings(Uscita).PadLeft(2, "0")
                    ' Each character becomes its Asc code in two hex digits and "00" ends the
                    ' string, so "OK" is written as 4F4B00. An empty text writes only the
                    ' terminator.
                    For ll = 0 To pg.Oggetto(jj).Testo(ii).Testo.Length - 1
                        Stringa &= Hex(Asc(pg.Oggetto(jj).Testo(ii).Testo.Substring(ll, 1))).PadLeft(2, "0")
                    Next
                    Stringa &= "00"
                End If
            Next
        Next
        '----------------------------------------------------
        'Compilazione Pagine Funzione
        '----------------------------------------------------
        pg.NumFun = 0
        ' Only types 3 to 10 count as functions, the same set the Select below writes, so NumFun
        ' matches the entries that follow.
        For ii = 0 To pg.Oggetto.Count - 1
            Select Case pg.Oggetto(ii).Tipo
                Case 3, 4, 5, 6, 7, 8, 9, 10
                    pg.NumFun += 1
            End Select
        Next
        ' The function count takes four digits, unlike the two-digit text and object counts.
        ' PadLeft only pads, so a value too large for its field writes extra digits and shifts
        ' every later field.
        Stringa &= Hex(pg.NumFun).PadLeft(4, "0")
        ' This is a cancellation checkpoint. The exception leaves the function before Dimensione
        ' is updated, and the partial string is discarded.
        If FlgAnnulla Then
            Throw New System.ApplicationException(ResourcesLang(316))
        End If
        If pg.NumFun > 0 Then
            For ii = 0 To pg.Oggetto.Count - 1
                Select Case pg.Oggetto(ii).Tipo
                    Case 3
                        ' Each function starts with the tool code for its type and the Modo code,
                        ' both looked up through LeggiDatoSettings. Type 3 then writes position
                        ' and size as given, in pixels.
                        Stringa &= LeggiDatoSettings(NomiTools(pg.Oggetto(ii).Tipo)).PadLeft(2, "0")
                        Stringa &= LeggiDatoSettings(pg.Oggetto(ii).Modo).PadLeft(2, "0")
                        Stringa &= Hex(pg.Oggetto(ii).X).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Y).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Width).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Height).PadLeft(4, "0")

                    Case 6, 7, 8, 9 ' Poly , Arc, Rectangle, OvalReal
                        Stringa &= LeggiDatoSettings(NomiTools(pg.Oggetto(ii).Tipo)).PadLeft(2, "0")
                        Stringa &= LeggiDatoSettings(pg.Oggetto(ii).Modo).PadLeft(2, "0")
                        Stringa &= Hex(pg.Oggetto(ii).X).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Y).PadLeft(4, "0")
                        ' Poly, arc, rectangle and oval store the opposite corner instead of the
                        ' size. For example, X = 10 with Width = 20 writes 30, "001E".
                        Stringa &= Hex(pg.Oggetto(ii).Width + pg.Oggetto(ii).X).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Height + pg.Oggetto(ii).Y).PadLeft(4, "0")
                    Case 10 ' Text
                        Stringa &= LeggiDatoSettings(NomiTools(pg.Oggetto(ii).Tipo)).PadLeft(2, "0")
                        Stringa &= LeggiDatoSettings(pg.Oggetto(ii).Modo).PadLeft(2, "0")
                        Stringa &= Hex(pg.Oggetto(ii).X).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Y).PadLeft(4, "0")
                        ' Text functions use the same corner form as the shapes above.
                        Stringa &= Hex(pg.Oggetto(ii).Width + pg.Oggetto(ii).X).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Height + pg.Oggetto(ii).Y).PadLeft(4, "0")
                    Case 4, 5 'Circle e Ellipse
                        Stringa &= LeggiDatoSettings(NomiTools(pg.Oggetto(ii).Tipo)).PadLeft(2, "0")
                        Stringa &= LeggiDatoSettings(pg.Oggetto(ii).Modo).PadLeft(2, "0")
                        ' Circles and ellipses add one byte from AnalizzaSpicchiCerchio after the
                        ' mode code.
                        Stringa &= Hex(AnalizzaSpicchiCerchio(pg.Oggetto(ii))).PadLeft(2, "0")
                        ' The radius is Width \ 2, and the centre is X and Y each shifted by that
                        ' radius. Because \ binds tighter than +, X = 100 with Width = 40 gives
                        ' centre X 120 ("0078") and radius 20 ("0014").
                        Stringa &= Hex(pg.Oggetto(ii).X + pg.Oggetto(ii).Width \ 2).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Y + pg.Oggetto(ii).Width \ 2).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Width \ 2).PadLeft(4, "0")
                End Select
            Next
        End If
        '----------------------------------------------------
        'Compilazione variabili Oggetto
        '----------------------------------------------------
        pg.NumObj = 0
        ' Objects of type 12 each refer to an entry of ImgCompilate through IdVar, and NumObj is
        ' recounted from them.
        For ii = 0 To pg.Oggetto.Count - 1
            If pg.Oggetto(ii).Tipo = 12 Then
                pg.NumObj += 1
            End If
        Next
        Stringa &= Hex(pg.NumObj).PadLeft(2, "0")
        If pg.NumObj > 0 Then
            For ii = 0 To pg.Oggetto.Count - 1
                If pg.Oggetto(ii).Tipo = 12 Then
                    ' Colour displays take pixel coordinates in four digits, while other displays
                    ' take grid cells in two digits. Touch keys use the same split.
                    If Terminale.DisplayColori Then
                        Stringa &= Hex(pg.Oggetto(ii).X).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Y).PadLeft(4, "0")
                    Else
                        Stringa &= Hex(pg.Oggetto(ii).X \ Terminale.Griglia_X).PadLeft(2, "0")
                        Stringa &= Hex(pg.Oggetto(ii).Y \ Terminale.Griglia_Y).PadLeft(2, "0")
                    End If
                    ' When ImgCompilate is absent or IdVar lies past its end, a zero address is
                    ' written so the entry keeps its eight digits.
                    If ImgCompilate Is Nothing OrElse ImgCompilate.Count <= pg.Oggetto(ii).IdVar Then
                        'Immagine non Compilata
                        Stringa &= "00000000"
                    Else
                        Stringa &= ImgCompilate.Item(pg.Oggetto(ii).IdVar).ORG.PadLeft(8, "0")
                    End If
                End If
            Next
        End If
        '----------------------------------------------------
        'Compilazione variabili Pagina
        '----------------------------------------------------
        Stringa &= pg.nVars
        ' nVars is hex text: it is written as is and also parsed base 16 for the loop, so "0A"
        ' writes ten entries, each made of the stored xPos, yPos and ptrVarPagina strings.
        For ii = 0 To Convert.ToInt32(pg.nVars, 16) - 1
            If FlgAnnulla Then
                Throw New System.ApplicationException(ResourcesLang(316))
            End If
            Stringa &= pg.VarPagina(ii).xPos
            Stringa &= pg.VarPagina(ii).yPos
            Stringa &= pg.VarPagina(ii).ptrVarPagina
        Next
        '----------------------------------------------------
        'Compilazione pulsanti di tastiera Macro
        '----------------------------------------------------
        For ii = 0 To 1
            'Compilazione della KeyMask
            pg.KeyMaskKey(ii) = pg.KeyMaskKey(ii).PadLeft(4, "0")
            ' Both masks are padded and stored back into the page, KeyMaskKey as 16 bits and
            ' KeyMask as 32. The outer loop runs twice, and ii selects the matching entry of each
            ' key's Macro, PortaCOM, IndPLC, PaginaDATA and ValoreBit.
            pg.KeyMask(ii) = pg.KeyMask(ii).PadLeft(8, "0")
            Stringa &= pg.KeyMaskKey(ii)
            Stringa &= pg.KeyMask(ii)
            ' For each set bit of KeyMaskKey, the key whose Nome equals TrovaIdPulsanteKey of that
            ' bit value is written in fourteen digits. Only the first match is used, and a bit
            ' with no matching key writes nothing. For example, "0005" sets bits 0 and 2, so
            ' values 1 and 4 are looked up.
            For jj = 0 To 15
                a0 = Convert.ToInt32(pg.KeyMaskKey(ii), 16)
                a1 = 2 ^ jj
                nBit = a0 And a1
                If nBit > 0 Then
                    For i = 0 To pg.Key.Count - 1
                        If pg.Key(i).Nome = TrovaIdPulsanteKey(2 ^ jj) Then
                            Stringa &= pg.Key(i).Macro(ii).PadLeft(2, "0")
                            Stringa &= pg.Key(i).PortaCOM(ii).PadLeft(2, "0")
                            Stringa &= pg.Key(i).IndPLC(ii).PadLeft(2, "0")
                            Stringa &= pg.Key(i).PaginaDATA(ii).PadLeft(4, "0")
                            Stringa &= pg.Key(i).ValoreBit(ii).PadLeft(4, "0")
                            Exit For
                        End If
                    Next
                End If
            Next
            ' This is the same scan over KeyMask through TrovaIdPulsanteKeyF, but only bits 0 to
            ' 30 are checked, because 2 ^ 31 would not fit in an Integer. Bit 31 of the
            ' eight-digit mask is therefore never examined.
            For jj = 0 To 30
                a0 = Convert.ToInt32(pg.KeyMask(ii), 16)
                a1 = 2 ^ jj
                nBit = a0 And a1
                If nBit > 0 Then
                    For i = 0 To pg.Key.Count - 1
                        If pg.Key(i).Nome = TrovaIdPulsanteKeyF(2 ^ jj) Then
                            Stringa &= pg.Key(i).Macro(ii).PadLeft(2, "0")
                            Stringa &= pg.Key(i).PortaCOM(ii).PadLeft(2, "0")
                            Stringa &= pg.Key(i).IndPLC(ii).PadLeft(2, "0")
                            Stringa &= pg.Key(i).PaginaDATA(ii).PadLeft(4, "0")
                            Stringa &= pg.Key(i).ValoreBit(ii).PadLeft(4, "0")
                            Exit For
                        End If
                    Next
                End If
            Next
        Next
        If FlgAnnulla Then
            Throw New System.ApplicationException(ResourcesLang(316))
        End If
        '----------------------------------------------------
        'Compilazione pagine Key Touch
        '----------------------------------------------------
        Stringa &= Hex(pg.NumKeyTouch).PadLeft(2, "0") 'Numero di Key Touch
        ' NumKeyTouch is used as stored, not recounted, and must equal the number of type-17
        ' objects. One PtrKeysGraph entry is written for each.
        For i = 0 To pg.NumKeyTouch - 1
            Stringa &= pg.PtrKeysGraph(i)
        Next
        If pg.NumKeyTouch > 0 Then
            ' k numbers the touch keys from 1 in list order and becomes each button's id.
            k = 1
            For i = 0 To pg.Oggetto.Count - 1
                If FlgAnnulla Then
                    Throw New System.ApplicationException(ResourcesLang(316))
                End If
                If pg.Oggetto(i).Tipo = 17 Then
                    Stringa &= Hex(k).PadLeft(2, "0") 'Id Pulsante Touch
                    If pg.Oggetto(i).IdVar = 0 Then
                        Stringa &= Hex(pg.Oggetto(i).FormaCursore).PadLeft(2, "0") 'Forma Pulsante Touch
                    Else
                        ' Buttons with an image offset their shape by the IMAGE setting read as
                        ' hex. For example, a setting of 20 hex plus FormaCursore 3 writes "23".
                        Stringa &= Hex((Convert.ToInt32(LeggiDatoSettings("IMAGE"), 16) + pg.Oggetto(i).FormaCursore)).PadLeft(2, "0") 'Forma Pulsante Touch
                    End If
                    If Terminale.DisplayColori Then
                        Stringa &= Hex(pg.Oggetto(i).X).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(i).Y).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(i).Width).PadLeft(4, "0")
                        Stringa &= Hex(pg.Oggetto(i).Height).PadLeft(4, "0")
                    Else
                        Stringa &= Hex(pg.Oggetto(i).X \ Terminale.Griglia_X).PadLeft(2, "0")
                        Stringa &= Hex(pg.Oggetto(i).Y \ Terminale.Griglia_Y).PadLeft(2, "0")
                        Stringa &= Hex(pg.Oggetto(i).Width \ Terminale.Griglia_X).PadLeft(2, "0")
                        Stringa &= Hex(pg.Oggetto(i).Height \ Terminale.Griglia_Y).PadLeft(2, "0")
                    End If
                    ' The image pointer is appended as stored. Then come the pressed action (index
                    ' 0) and the released action (index 1), each written as Macro and PortaCOM
                    ' codes from LeggiDatoSettings followed by IndPLC, PaginaDATA and ValoreBit
                    ' converted through Hex.
                    Stringa &= pg.Oggetto(i).KeyTouch(0).ImagePointer(0) 'Immagine del Pulsante
                    'Pulsante Premuto..................
                    Stringa &= LeggiDatoSettings(pg.Oggetto(i).KeyTouch(0).Macro(0)).PadLeft(2, "0") 'Macro: PortaCOM o notifica al PLC
                    Stringa &= LeggiDatoSettings(pg.Oggetto(i).KeyTouch(0).PortaCOM(0)).PadLeft(2, "0") 'Numero della Porta COM
                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).IndPLC(0)).PadLeft(2, "0")
                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).PaginaDATA(0)).PadLeft(4, "0")
                    ' An empty ValoreBit is stored back as "0" before Hex converts it to a number,
                    ' and the change stays on the key.
                    If pg.Oggetto(i).KeyTouch(0).ValoreBit(0) = String.Empty Then
                        pg.Oggetto(i).KeyTouch(0).ValoreBit(0) = "0"
                    End If
                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).ValoreBit(0)).PadLeft(4, "0")
                    'Pulsante Rilasciato.................
                    Stringa &= LeggiDatoSettings(pg.Oggetto(i).KeyTouch(0).Macro(1)).PadLeft(2, "0") 'Macro: PortaCOM o notifica al PLC
                    Stringa &= LeggiDatoSettings(pg.Oggetto(i).KeyTouch(0).PortaCOM(1)).PadLeft(2, "0") 'Numero della Porta COM
                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).IndPLC(1)).PadLeft(2, "0")
                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).PaginaDATA(1)).PadLeft(4, "0")
                    If pg.Oggetto(i).KeyTouch(0).ValoreBit(1) = String.Empty Then
                        pg.Oggetto(i).KeyTouch(0).ValoreBit(1) = "0"
                    End If
                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).ValoreBit(1)).PadLeft(4, "0")
                    ' Only buttons without an image (IdVar = 0) carry text, and image buttons
                    ' write nothing further here.
                    If pg.Oggetto(i).IdVar = 0 Then
                        'Testo del Pulsante Premuto e Rilasciato
                        For ii = 0 To Variabili_Costanti.Lingue.Count - 1
                            Stringa &= pg.Oggetto(i).KeyTouch(0).PtrKeyText(ii)  'Puntatore della Stringa di Testo
                        Next
                        For jj = 0 To Variabili_Costanti.Lingue.Count - 1
                            ' For each language, this writes the number of TextTouch entries, then
                            ' each entry's position, size and mode codes and its text in that
                            ' language, closed by "00" as in the page texts.
                            Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).TextTouch.Count).PadLeft(2, "0")
                            'Stringhe di Testo
                            For kk = 0 To pg.Oggetto(i).KeyTouch(0).TextTouch.Count - 1
                                If Terminale.DisplayColori Then
                                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).TextTouch(kk).X).PadLeft(4, "0")
                                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).TextTouch(kk).Y).PadLeft(4, "0")
                                Else
                                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).TextTouch(kk).X \ Terminale.Griglia_X).PadLeft(2, "0")
                                    Stringa &= Hex(pg.Oggetto(i).KeyTouch(0).TextTouch(kk).Y \ Terminale.Griglia_Y).PadLeft(2, "0")
                                End If
                                Stringa &= LeggiDatoSettings(pg.Oggetto(i).KeyTouch(0).TextTouch(kk).DimCarattere).PadLeft(2, "0")
                                Stringa &= LeggiDatoSettings(pg.Oggetto(i).KeyTouch(0).TextTouch(kk).Modo).PadLeft(2, "0")
                                For ll = 0 To pg.Oggetto(i).KeyTouch(0).TextTouch(kk).Testo(jj).Testo.Length - 1
                                    Temp = pg.Oggetto(i).KeyTouch(0).TextTouch(kk).Testo(jj).Testo.Substring(ll, 1)
                                    Stringa &= Hex(Asc(Temp)).PadLeft(2, "0")
                                Next
                                Stringa &= "00"
                            Next
                        Next
                    Else
                        'Imposta gli Object di Key Touch
                    End If
                    k += 1
                End If
            Next
        End If

        '----------------------------------------------------
        'Calcolo della Dimensione della Pagina
        '----------------------------------------------------
        pg.Dimensione = Stringa.Length \ 2
        ' Dimensione, set just above, is half the string length because every byte is written as
        ' two hex digits, so a 300-character result gives 150.
        pg = Nothing
        Return Stringa
    End Function
End Class
