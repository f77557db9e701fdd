' Works out where each section of every compiled page and alarm will sit in memory, and builds a
' page's header as a hex string. Each section's start is found by reading the previous pointer
' back with Convert.ToInt32(...,16), adding that section's byte size, and storing the result as
' 8-digit hex. ResolvePtrVarPaginaGrafico needs page ORG values and VarS20 origins already set.
' TrovaDimensionePagina reads PtrText, PtrVars, PtrKeyP, PtrKeyR and ptrVarPagina, so it must run
' after the resolve. Option Compare Text makes the string equality tests below case-insensitive.
Option Compare Text
Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    ''' <summary>
    ''' Walks each page's sections in order: text, per-language graphics, functions, objects,
    ''' variables and key tables, then graphic objects. For example, ORG 00001000 with 2 languages
    ''' gives PtrText 00001022 and PtrTextGraph(0) 0000102A. If that page has one TIMAGE whose
    ''' language-0 text is 10 long, PtrTextGraph(1) is 0x102A+15+1 = 0000103A.
    ''' </summary>
    Public Sub ResolvePtrVarPaginaGrafico()
        'Pagine
        Dim nLingue As Integer = Lingue.Count
        ' Risolvo tutti i puntatori alle variabili di pagina
        For k As Integer = 0 To PaginaS20.Count - 1
            ' Alloco lo spazio per i  puntatori del testo fisso
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' Compilazione stoppata
            ' The text pointer table starts 34 bytes past the page origin.
            PaginaS20(k).PtrText = Hex(Convert.ToInt32(PaginaS20(k).ORG, 16) + 34).PadLeft(8, "0")
            ' Ricavo il puntatore dell'ultima variabile di pagina
            Dim PtrTemp As Integer = Convert.ToInt32(PaginaS20(k).PtrText, 16) + (4 * nLingue)
            ' The graphics area starts after the pointer table, which holds 4 bytes per language.
            PaginaS20(k).PtrTextGraph(0) = Hex(PtrTemp).PadLeft(8, "0")
            For ll As Integer = 0 To nLingue - 1
                ' Controllo quante grafiche ho per ogni lingua
                Dim lunGraph As Integer = 0
                ' Language 0 was already set above, so only later languages take the running
                ' pointer here.
                If ll > 0 Then PaginaS20(k).PtrTextGraph(ll) = Hex(PtrTemp).PadLeft(8, "0")
                For c As Integer = 0 To PaginaS20(k).Oggetto.Count - 1
                    ' Scorro tutti gli oggetti alla ricerca delle grafiche importate
                    If PaginaS20(k).Oggetto(c).Tipo = eOggetti.TIMAGE Then
                        ' Only TIMAGE objects add to a language block; the text for language ll is
                        ' indexed per language.
                        lunGraph += PaginaS20(k).Oggetto(c).Testo(ll).Testo.Length + 5 ' 5 = n byte intestazione grafiche #0
                    End If

                Next
                ' Each language block takes one byte beyond its image data, so even a page without
                ' images advances by 1 per language.
                PtrTemp += lunGraph + 1
            Next
            ' The function section begins right after the last language block.
            PaginaS20(k).PtrFun = Hex(PtrTemp).PadLeft(8, "0")
            ' Aggiorno il puntatore degli oggetti
            Dim nBytesFun As Integer = 0
            ' Point and line cost 9 bytes and the other six listed types cost 10. Any other type
            ' adds nothing, so one line plus one rect gives 19 and PtrObj = PtrFun + 21.
            For c As Integer = 0 To PaginaS20(k).Oggetto.Count - 1
                Select Case PaginaS20(k).Oggetto(c).Tipo
                    Case eOggetti.TPOINT
                        nBytesFun += 9
                    Case eOggetti.TLINE
                        nBytesFun += 9
                    Case eOggetti.TRECT
                        nBytesFun += 10
                    Case eOggetti.TCIRCLE
                        nBytesFun += 10
                    Case eOggetti.TBUTTON
                        nBytesFun += 10
                    Case eOggetti.TLEDOR
                        nBytesFun += 10
                    Case eOggetti.TLEDAND
                        nBytesFun += 10
                    Case eOggetti.TTOUCH
                        nBytesFun += 10
                End Select
            Next
            PaginaS20(k).PtrObj = Hex(Convert.ToInt32(PaginaS20(k).PtrFun, 16) + nBytesFun + 2).PadLeft(8, "0") ' 1 byte chisura tag funzione + 1 nuovo funzione disegno

            ' Risolvo puntatori delle variabili
            Dim varCont As Integer = 0
            ' Trovo il numero di variabili degli oggetti grafici
            For oo As Integer = 0 To PaginaS20(k).Oggetto.Count - 1
                ' Only TNUM objects count as object variables.
                If PaginaS20(k).Oggetto(oo).Tipo = eOggetti.TNUM Then varCont += 1
            Next

            ' For example, 3 TNUM objects on a monochrome display give PtrVars = PtrObj + 1 + 18.
            PaginaS20(k).PtrVars = Hex(Convert.ToInt32(PaginaS20(k).PtrObj, 16) + 1 + (If(Terminale.DisplayColori, 8, 6) * varCont)).PadLeft(8, "0") ' 1 FLAG + n*6BYTE VAR TYPE, 8 on colour displays

            ' Risolvo puntatori alle chiavi delle variabili di pagina
            Dim nVar As Integer = PaginaS20(k).VarPagina.Count
            ' This table is sized by the page's own variable list, not by TNUM objects.
            PaginaS20(k).PtrKeyP = Hex(Convert.ToInt32(PaginaS20(k).PtrVars, 16) + 1 + (If(Terminale.DisplayColori, 8, 6) * nVar)).PadLeft(8, "0") ' 1 FLAG + n*6BYTE VAR TYPE, 8 on colour displays

            ' Risolvo puntatore delle variabili touch radio e select
            Dim nbytesEventi As Integer = 0
            ' Counts set bits in the low 8 bits of KeyMask(0) and the low 4 bits of KeyMaskKey(0).
            ' With KeyMask 3 and KeyMaskKey 1 there are 3 entries, so PtrKeyR = PtrKeyP + 6 + 21.
            For i2 As Integer = 0 To 7
                If (Convert.ToInt32(PaginaS20(k).KeyMask(0), 16) And Math.Pow(2, i2)) > 0 Then nbytesEventi += 1
                If (i2 <= 3 AndAlso ((Convert.ToInt32(PaginaS20(k).KeyMaskKey(0), 16) And Math.Pow(2, i2)) > 0)) Then nbytesEventi += 1
            Next
            PaginaS20(k).PtrKeyR = Hex(Convert.ToInt32(PaginaS20(k).PtrKeyP, 16) + 6 + (7 * nbytesEventi)).PadLeft(8, "0") '1 marker pagina + (3 type + 1/2 n.var + 2 variabili + 1 marker) X RADIO
            nbytesEventi = 0
            ' Same count for the second table, using index 1 of both masks.
            For i2 As Integer = 0 To 7
                If (Convert.ToInt32(PaginaS20(k).KeyMask(1), 16) And Math.Pow(2, i2)) > 0 Then nbytesEventi += 1
                If (i2 <= 3 AndAlso ((Convert.ToInt32(PaginaS20(k).KeyMaskKey(1), 16) And Math.Pow(2, i2)) > 0)) Then nbytesEventi += 1
            Next
            PaginaS20(k).PtrKeyS = Hex(Convert.ToInt32(PaginaS20(k).PtrKeyR, 16) + 6 + (7 * nbytesEventi)).PadLeft(8, "0") '1 marker pagina + (3 type + n.var + 2 variabili + 1 marker) X RADIO
            nbytesEventi = 0
            ' Each TGRAFICA object takes a 4-byte slot in the pointer table that follows PtrKeyS.
            For i2 As Integer = 0 To PaginaS20(k).Oggetto.Count - 1
                If (PaginaS20(k).Oggetto(i2).Tipo = eOggetti.TGRAFICA) Then
                    nbytesEventi += 1
                End If
            Next
            ' Puts PtrTemp at the start of the first graphic's data, after one byte and the 4-byte
            ' pointer slots.
            PtrTemp = Convert.ToInt32(PaginaS20(k).PtrKeyS, 16) + 1 + nbytesEventi * 4 ' 4 byte di puntatore
            Dim ii As Integer = 0
            ' Holds the index of the previous TGRAFICA object on this page, or -1 until one has
            ' been handled.
            Dim ptrPagConGraf As Integer = -1
            For i3 As Integer = 0 To PaginaS20(k).Oggetto.Count - 1
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' Compilazione stoppata
                If PaginaS20(k).Oggetto(i3).Tipo = eOggetti.TGRAFICA Then
                    ' allineo il puntatore alla pagina precedente
                    If ptrPagConGraf >= 0 Then
                        ' Restarts from the previous graphic's first language pointer, then steps
                        ' past each of its language blocks to reach this graphic's start.
                        If (PaginaS20(k).Oggetto(ptrPagConGraf).KeyTouch(0).PtrKeyText.Count > 0) Then
                            PtrTemp = Convert.ToInt32(PaginaS20(k).Oggetto(ptrPagConGraf).KeyTouch(0).PtrKeyText(0), 16)
                        End If
                        For jj As Integer = 0 To PaginaS20(k).Oggetto(ptrPagConGraf).KeyTouch(0).PtrKeyText.Count - 1
                            PtrTemp += 1
                            'Aggiungo la conta di lingue dell'immagine
                            For tooo As Integer = 0 To PaginaS20(k).Oggetto(ptrPagConGraf).KeyTouch(0).TextTouch.Count - 1
                                ' Each TextTouch entry adds a header (5 bytes, 7 on colour
                                ' displays) plus its text length for language jj.
                                PtrTemp += If(Terminale.DisplayColori, 7, 5) + PaginaS20(k).Oggetto(ptrPagConGraf).KeyTouch(0).TextTouch(tooo).Testo(jj).Testo.Length  '5 byte intestazione immagine, 7 on colour displays
                            Next
                            If (PaginaS20(k).Oggetto(i3).KeyTouch(0).PtrKeyText.Count > 0) Then
                                Dim resEv As String = Hex(Convert.ToInt32(PaginaS20(k).Oggetto(i3).KeyTouch(0).ImagePointer(0), 16) + 4) '4 byte signIImg,'Lingue',NF,XF,YF
                                PaginaS20(k).Oggetto(i3).KeyTouch(0).PtrKeyText(jj) = resEv.PadLeft(8, "0")
                            End If
                        Next
                    End If

                    ' Slots in PtrKeysGraph follow the order of TGRAFICA objects, and ii counts
                    ' only those.
                    PaginaS20(k).PtrKeysGraph(ii) = Hex(PtrTemp).PadLeft(8, "0")
                    If PaginaS20(k).Oggetto(i3).IdVar = 0 Then ' Grafica importata
                        ' An imported graphic's image pointer is placed 24 bytes past its start (28 on
                        ' colour displays), and its language pointers follow a table of 4 bytes per language.
                        PaginaS20(k).Oggetto(i3).KeyTouch(0).ImagePointer(0) = Hex(PtrTemp + If(Terminale.DisplayColori, 28, 24)).PadLeft(8, "0")
                        ' For language 0 the pointer is taken from the image pointer. Later
                        ' languages start one byte after the previous language's data, measured
                        ' over all TextTouch entries.
                        For j As Integer = 0 To PaginaS20(k).Oggetto(i3).KeyTouch(0).PtrKeyText.Count - 1
                            If j > 0 Then
                                PtrTemp += 1
                                'Aggiungo la conta di lingue dell'immagine
                                For tooo As Integer = 0 To PaginaS20(k).Oggetto(i3).KeyTouch(0).TextTouch.Count - 1
                                    PtrTemp += If(Terminale.DisplayColori, 7, 5) + PaginaS20(k).Oggetto(i3).KeyTouch(0).TextTouch(tooo).Testo(j - 1).Testo.Length  '5 byte intestazione immagine, 7 on colour displays
                                Next
                                PaginaS20(k).Oggetto(i3).KeyTouch(0).PtrKeyText(j) = Hex(PtrTemp).PadLeft(8, "0")
                            Else
                                ' Non devo allineare il primo puntatore delle lingue
                                If (PaginaS20(k).Oggetto(i3).KeyTouch(0).PtrKeyText.Count > 0) Then
                                    ' Skips the per-language table: with ImagePointer 00002018 and
                                    ' 2 languages, PtrKeyText(0) becomes 00002020, and PtrTemp
                                    ' restarts from there.
                                    Dim resEv As String = Hex(Convert.ToInt32(PaginaS20(k).Oggetto(i3).KeyTouch(0).ImagePointer(0), 16) + (Lingue.Count * 4))
                                    PaginaS20(k).Oggetto(i3).KeyTouch(0).PtrKeyText(j) = resEv.PadLeft(8, "0")
                                    PtrTemp = Convert.ToInt32(PaginaS20(k).Oggetto(i3).KeyTouch(0).PtrKeyText(j), 16)
                                End If

                            End If

                        Next
                    Else
                        ' Recupero i dati dell'immagine dalla struttura dell'oggetto
                        Dim idImg As Integer = PaginaS20(k).Oggetto(i3).KeyTouch(0).Immagini(0)

                        ' A linked graphic points at an already compiled image through its ORG, so
                        ' no image data is counted in this page.
                        PaginaS20(k).Oggetto(i3).KeyTouch(0).ImagePointer(0) = ImgCompilate(idImg).ORG.PadLeft(8, "0")

                        ' Only the fixed descriptor is reserved in the page for a linked graphic.
                        PtrTemp += If(Terminale.DisplayColori, 28, 24) ' 24 byte NOME IMG + 16 byte righe e colonne, 28 on colour displays
                        ' Colour displays carry a second image reference, taken from Immagini(1).
                        If Terminale.DisplayColori Then
                            idImg = PaginaS20(k).Oggetto(i3).KeyTouch(0).Immagini(1)
                            PaginaS20(k).Oggetto(i3).KeyTouch(0).ImagePointer(1) = ImgCompilate(idImg).ORG.PadLeft(8, "0")
                        End If
                    End If

                    ii += 1
                    ' Remembered so that the next graphic can realign PtrTemp from this one's
                    ' language pointers.
                    ptrPagConGraf = i3
                End If
            Next

        Next

        ' Scorro tutte le pagine per allineare i puntatori delle variabili
        For k As Integer = 0 To PaginaS20.Count - 1
            ' Runs after all pages are laid out. It copies the origin of each linked global
            ' variable, so VarS20 origins must already be set. The loop bound comes from the hex
            ' nVars field, not from VarPagina.Count.
            For j As Integer = 0 To Convert.ToInt32(PaginaS20(k).nVars, 16) - 1
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' Compilazione stoppata
                Dim idVarLinkata As Integer = PaginaS20(k).VarPagina(j).IdVar
                PaginaS20(k).VarPagina(j).ptrVarPagina = VarS20(idVarLinkata).ORG.PadLeft(8, "0")
            Next
        Next

    End Sub
    ''' <summary>
    ''' Lays alarms out back to back from PtrAlrm(0). Each alarm's start is written to PtrAlrm(i),
    ''' and ptrTemp moves on by that alarm's total size. PtrAlrm therefore needs an entry for every
    ''' alarm.
    ''' </summary>
    Public Sub ResolvePtrAllarmiGrafici()
        Dim allsize As Integer = 0
        Dim size As Integer = 0
        Dim ptrTemp As String = If((ArrayListS20.PtrAlrm.Count > 0), ArrayListS20.PtrAlrm(0), String.Empty)
        For i As Integer = 0 To AllarmeS20.Count - 1
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' Compilazione stoppata
            ' Stores the start of the current alarm before its size is known.
            ArrayListS20.PtrAlrm(i) = ptrTemp.PadLeft(8, "0")
            size = 16

            ' A pointer made only of null characters is turned into zeros of the same length, so
            ' the hex parse below succeeds.
            If (ptrTemp = StrDup(ptrTemp.Length, ControlChars.NullChar)) Then ptrTemp = StrDup(ptrTemp.Length, "0")
            ' Alarm text begins 16 bytes past the alarm start.
            AllarmeS20(i).PtrText = Hex(Convert.ToInt32(ptrTemp, 16) + size).PadLeft(8, "0")
            allsize = 0
            ' allsize is reset and then forced to 1, so alarms always get a single language slot
            ' whatever the number of languages.
            If (allsize = 0) Then allsize += 1
            ' The graphics area follows the text, 16 + 4 = 20 bytes in.
            size = 16 + 4 * allsize '4 byte per lingua
            AllarmeS20(i).PtrTextGraph(0) = Hex(Convert.ToInt32(ptrTemp, 16) + size).PadLeft(8, "0")
            For l As Integer = 0 To allsize - 1
                If l > 0 Then AllarmeS20(i).PtrTextGraph(l) = Hex(Convert.ToInt32(ptrTemp, 16) + size).PadLeft(8, "0")
                ' Here the language counter byte comes before the image data, which differs from
                ' the page layout, where the extra byte comes after it.
                size += 1 ' 1 byte contatore lingue: 0,1,2,3,....
                For c As Integer = 0 To AllarmeS20(i).Oggetto.Count - 1
                    If AllarmeS20(i).Oggetto(c).Tipo = eOggetti.TIMAGE Then
                        size += (AllarmeS20(i).Oggetto(c).Testo(l).Testo.Length + 5)
                    End If
                Next
            Next
            ' Functions follow the graphics; the 2 bytes added next mirror the page layout's
            ' closing and opening bytes.
            AllarmeS20(i).PtrFun = Hex(Convert.ToInt32(ptrTemp, 16) + size).PadLeft(8, "0")
            size += 2
            Dim num_var As Integer = 0
            For c As Integer = 0 To AllarmeS20(i).Oggetto.Count - 1
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' Compilazione stoppata
                ' Uses the same per-type function sizes as the page computation.
                Select Case AllarmeS20(i).Oggetto(c).Tipo
                    Case eOggetti.TPOINT
                        size += 9
                    Case eOggetti.TLINE
                        size += 9
                    Case eOggetti.TRECT
                        size += 10

                    Case eOggetti.TCIRCLE
                        size += 10

                    Case eOggetti.TBUTTON
                        size += 10

                    Case eOggetti.TLEDOR
                        size += 10

                    Case eOggetti.TLEDAND
                        size += 10

                    Case eOggetti.TTOUCH
                        size += 10

                End Select
            Next
            ' Objects follow the function section; the next byte is a flag.
            AllarmeS20(i).PtrObj = Hex(Convert.ToInt32(ptrTemp, 16) + size).PadLeft(8, "0")

            size += 1
            For c As Integer = 0 To AllarmeS20(i).Oggetto.Count - 1
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316)) ' Compilazione stoppata
                If (AllarmeS20(i).Oggetto(c).Tipo = eOggetti.TNUM) Then ' VT_NUM nella grafica
                    ' TNUM variables take 6 bytes, or 8 on colour displays.
                    size += If(Terminale.DisplayColori, 8, 6)
                End If
            Next
            ' The next alarm starts here. An alarm with no objects spans 20+1+2+1 = 24 bytes, so
            ' the next one begins 0x18 later.
            ptrTemp = Hex(Convert.ToInt32(ptrTemp, 16) + size).PadLeft(8, "0")

        Next
    End Sub

    ''' <summary>
    ''' Builds the page header as a hex string: attributes, pointers, variable list and both key
    ''' tables. It stores the byte count in Dimensione. The pointers must have been resolved first.
    ''' </summary>
    Public Function TrovaDimensionePagina(Id As Integer) As String
        '-----------------------------------------------------
        'Attributi pagina
        '-----------------------------------------------------
        Dim Dimens As String = PaginaS20(Id).Attribute
        Dimens &= PaginaS20(Id).LedIniziali
        Dimens &= PaginaS20(Id).PtrText ' Puntatore a "CELLA"
        Dimens &= PaginaS20(Id).PtrVars ' Puntatore a "Lista variabili"
        Dimens &= PaginaS20(Id).PtrKeyP ' Puntatore a "Tabella dei pulsanti UIC#0"
        Dimens &= PaginaS20(Id).PtrKeyR ' Puntatore a "Tabella dei pulsanti UIC#1"
        Dimens &= PaginaS20(Id).Testo ' Puntatore al "Testo fisso"
        Dimens &= PaginaS20(Id).nVars
        '-----------------------------------------------------
        'Lista delle variabili
        '-----------------------------------------------------
        For i As Integer = 0 To Convert.ToInt32(PaginaS20(Id).nVars, 16) - 1
            ' On TEXT displays the coordinates are written as 2-digit hex; on other displays xPos
            ' and yPos are appended as they are.
            If Terminale.Display = "TEXT" Then
                Dimens &= Hex(PaginaS20(Id).VarPagina(i).xPos).PadLeft(2, "0").ToUpper  ' X
                Dimens &= Hex(PaginaS20(Id).VarPagina(i).yPos).PadLeft(2, "0").ToUpper  ' Y
            Else
                Dimens &= PaginaS20(Id).VarPagina(i).xPos
                Dimens &= PaginaS20(Id).VarPagina(i).yPos
            End If
            Dimens &= PaginaS20(Id).VarPagina(i).ptrVarPagina ' SPECIFICO PER INTEGER (0D) FLOAT (11H)
        Next
        'NORMALE-RADIO-SELECT
        For tUIC As Integer = 0 To 1
            ' Pads both masks in place, so the page object itself is changed, not only the output.
            PaginaS20(Id).KeyMaskKey(tUIC) = PaginaS20(Id).KeyMaskKey(tUIC).PadLeft(4, "0")
            PaginaS20(Id).KeyMask(tUIC) = PaginaS20(Id).KeyMask(tUIC).PadLeft(8, "0")
            Dimens &= PaginaS20(Id).KeyMaskKey(tUIC)
            Dimens &= PaginaS20(Id).KeyMask(tUIC)
            ' For each set bit among the 16 bits of KeyMaskKey, looks up a key name and appends
            ' the first matching key's five fields for this table. A bit with no matching key
            ' appends nothing.
            For i As Integer = 0 To 15
                If (Convert.ToInt32(PaginaS20(Id).KeyMaskKey(tUIC), 16) And Math.Pow(2, i)) > 0 Then
                    Dim IdPuls As String = TrovaIdPulsanteKey(Math.Pow(2, i))
                    For j As Integer = 0 To PaginaS20(Id).Key.Count - 1
                        If PaginaS20(Id).Key(j).Nome = IdPuls Then
                            Dimens &= PaginaS20(Id).Key(j).Macro(tUIC)
                            Dimens &= PaginaS20(Id).Key(j).PortaCOM(tUIC)
                            Dimens &= PaginaS20(Id).Key(j).IndPLC(tUIC)
                            Dimens &= PaginaS20(Id).Key(j).PaginaDATA(tUIC)
                            Dimens &= PaginaS20(Id).Key(j).ValoreBit(tUIC)
                            Exit For
                        End If
                    Next
                End If
            Next
            ' Same as above, over bits 0 to 30 of KeyMask, using TrovaIdPulsanteKeyF for the name.
            For i As Integer = 0 To 30
                If (Convert.ToInt32(PaginaS20(Id).KeyMask(tUIC), 16) And Math.Pow(2, i)) > 0 Then
                    Dim IdPuls As String = TrovaIdPulsanteKeyF(Math.Pow(2, i))
                    For j As Integer = 0 To PaginaS20(Id).Key.Count - 1
                        If PaginaS20(Id).Key(j).Nome = IdPuls Then
                            Dimens &= PaginaS20(Id).Key(j).Macro(tUIC)
                            Dimens &= PaginaS20(Id).Key(j).PortaCOM(tUIC)
                            Dimens &= PaginaS20(Id).Key(j).IndPLC(tUIC)
                            Dimens &= PaginaS20(Id).Key(j).PaginaDATA(tUIC)
                            Dimens &= PaginaS20(Id).Key(j).ValoreBit(tUIC)
                            Exit For
                        End If
                    Next
                End If
            Next
        Next


        ' Two hex characters make one byte, so a 40-character header gives a Dimensione of 20.
        PaginaS20(Id).Dimensione = Dimens.Length / 2
        Return Dimens
    End Function


End Class
