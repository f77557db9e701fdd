' Checks whether the integer and decimal digits chosen in the form's two combo boxes still fit
' every placement of the selected variable, and on graphic displays also resizes those placements.
' The new digits are written into ElencoVariabili first, because CalcolaLunghezzaVariabile and the
' graphic checks read the size from there. The saved digits are put back on every rejection. A
' text terminal checks each page placement against the column count and against other variables on
' the same row. Otherwise ControllaSpazioNecessarioVarGraph must pass for every placement before
' any Width or Height is recomputed. Option Compare Text makes the = string tests below
' case-insensitive.
Option Compare Text

Partial Public Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Function ControllaSpazioVarPagine() As Boolean
        ' The old digits are kept here so that every False path can restore them; on True the
        ' combo values stay in the variable.
        Dim CifreIntere As String = ElencoVariabili(SelectVar).CifreIntere
        Dim CifreDecimali As String = ElencoVariabili(SelectVar).CifreDecimali
        Dim LarghezzaVar As Integer
        ElencoVariabili(SelectVar).CifreIntere = cmbCifreIntere.Text
        ElencoVariabili(SelectVar).CifreDecimali = cmbCifreDecimali.Text
        If Terminale.Display = "TEXT" Then
            ' The width is computed once from the new digits and reused for every placement of the
            ' selected variable on every text page.
            LarghezzaVar = CalcolaLunghezzaVariabile(SelectVar)
            For Each Pagina In PaginaText
                For Each Variabili In Pagina.Variabili
                    If Variabili.IdVar = SelectVar Then
                        ' Example: with Colonna 70, a width of 12 and NumCols 80, 70 + 12 = 82 >
                        ' 80, so the change is rejected.
                        If Variabili.Colonna + LarghezzaVar > Terminale.NumCols Then
                            ElencoVariabili(SelectVar).CifreIntere = CifreIntere
                            ElencoVariabili(SelectVar).CifreDecimali = CifreDecimali
                            ' The message names the page id, page name, row and column of the
                            ' first placement that does not fit, and the function stops there.
                            MessageBox.Show(ResourcesLang(572) & vbCrLf & vbCrLf & ResourcesLang(15) & " " & Pagina.IdPagina & " : " & Pagina.NomePagina & vbCrLf & ResourcesLang(63) & " : " & Variabili.Riga & " - " & ResourcesLang(64) & " : " & Variabili.Colonna, ResourcesLang(264), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        Else
                            ' controllo se nello spazio le variabili sono libere
                            For Each VarPagina In Pagina.Variabili
                                ' This is the width of the other variable under its current
                                ' digits, so its right edge can be tested against the selected
                                ' placement's column.
                                Dim CifreIntere1 As Integer = CalcolaLunghezzaVariabile(VarPagina.IdVar)
                                ' A different column excludes the placement itself from the
                                ' comparison, and only entries on the same row can collide.
                                If VarPagina.Riga = Variabili.Riga And VarPagina.Colonna <> Variabili.Colonna Then
                                    ' Example: the selected variable is at column 10 with width 6.
                                    ' An entry at column 14 overlaps, because 14 > 10 and 14 < 16.
                                    ' An entry at column 5 with width 7 also overlaps, because 5 <
                                    ' 10 and 12 > 10.
                                    If (VarPagina.Colonna < Variabili.Colonna And VarPagina.Colonna + CifreIntere1 > Variabili.Colonna) Or _
                                       (VarPagina.Colonna > Variabili.Colonna And VarPagina.Colonna < Variabili.Colonna + LarghezzaVar) Then
                                        ' Same restore as in the column-limit case, so a rejected
                                        ' change leaves the variable exactly as it was.
                                        ElencoVariabili(SelectVar).CifreIntere = CifreIntere
                                        ElencoVariabili(SelectVar).CifreDecimali = CifreDecimali
                                        MessageBox.Show(ResourcesLang(572) & vbCrLf & vbCrLf & ResourcesLang(15) & " " & Pagina.IdPagina & " : " & Pagina.NomePagina & vbCrLf & ResourcesLang(63) & " : " & Variabili.Riga & " - " & ResourcesLang(64) & " : " & Variabili.Colonna, ResourcesLang(264), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        Return False
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            Next
        Else
            Dim TipoVar As String
            ' First pass, done by index because ControllaSpazioNecessarioVarGraph takes the page
            ' number rather than the page object.
            For Pagina As Integer = 0 To PaginaGraph.Count - 1
                ' controllo se nello spazio le variabili sono libere
                For Each VarPagina In PaginaGraph(Pagina).Oggetto
                    If (VarPagina.Tipo = TipoOgg.Variabili Or VarPagina.Tipo = TipoOgg.Checkbox) And VarPagina.IdVar = SelectVar Then
                        ' The placement's object id, font and X/Y position are passed in. No
                        ' message is shown here before returning False.
                        If Not ControllaSpazioNecessarioVarGraph(Pagina, VarPagina.IdObj, VarPagina.IdVar, VarPagina.FontText, VarPagina.X, VarPagina.Y) Then
                            ElencoVariabili(SelectVar).CifreIntere = CifreIntere
                            ElencoVariabili(SelectVar).CifreDecimali = CifreDecimali
                            Return False
                        End If
                    End If
                Next
            Next
            ' Second pass, reached only when every placement passed the check, so no object is
            ' resized for a change that gets rejected.
            For Each Pagina In PaginaGraph
                For Each Ogg In Pagina.Oggetto
                    If (Ogg.Tipo = TipoOgg.Variabili Or Ogg.Tipo = TipoOgg.Checkbox) And Ogg.IdVar = SelectVar Then
                        TipoVar = ElencoVariabili(SelectVar).TipoVar
                        ' Object-type variables take their size directly from Ref_0 and Ref_1.
                        ' Graph, histogram, gauge and slide types keep their current size. All
                        ' other types fall into the text sizing below.
                        If TipoVar = "OBJ" OrElse TipoVar = "BIT_OBJ" OrElse TipoVar = "ANI_OBJ" OrElse TipoVar = "MOVING_OBJ" OrElse TipoVar = "ROTATING_OBJ" Then
                            Ogg.Width = ElencoVariabili(SelectVar).Ref_0
                            Ogg.Height = ElencoVariabili(SelectVar).Ref_1
                        ElseIf TipoVar = "GRAPH" OrElse TipoVar = "GRAPH_XY" OrElse TipoVar = "GRAPH_GAUSS" OrElse TipoVar = "H_ISTO" OrElse TipoVar = "V_ISTO" OrElse TipoVar = "TACHI" OrElse TipoVar = "QUADRANT" OrElse TipoVar = "SLIDE" Then
                        Else

                            ' NumCar is the printable length. It is used both to cut or pad string
                            ' texts and to repeat the sample character whose width is measured.
                            Dim NumCar As Integer = CalcolaLunghezzaVariabile(SelectVar)
                            Dim LarghezzaMax As Integer = 0
                            Dim TestoMax As String = String.Empty
                            ' TipoFont stays 11 unless a string or ASCII branch sets it to 2.
                            ' It is passed to the height and width calls at Stringa_2_Bytes.
                            Dim TipoFont As Integer = 11
                            Dim ValoreTst As String = String.Empty

                            ' String variables with a font are sized from their actual texts in
                            ' every language rather than from a sample character.
                            If Ogg.FontText > 0 AndAlso (ElencoVariabili(SelectVar).TipoVar = "STR" OrElse ElencoVariabili(SelectVar).TipoVar = "BIT_STR") Then
                                TipoFont = 2

                                ' calcolo altezza della font
                                If NumColors = 65536 AndAlso Ogg.FontText > 0 Then
                                    ' Schermo a 16 Milioni di colori
                                    Ogg.Height = CalcolaAltezzaTesto(Ogg.FontText, Ogg.Grandezza, 2)
                                    ' AltezzaFont is kept equal to the height just stored on the
                                    ' object, in every branch that sets Ogg.Height.
                                    AltezzaFont = Ogg.Height

                                    ' ricerco il testo più lungo delle varie lingue
                                    For CodLingua As Integer = 0 To Lingue.Count - 1
                                        If ElencoVariabili(SelectVar).TipoVar = "BIT_STR" Then
                                            ' A bit string has two texts per language, taken from
                                            ' ElencoStringheV and ElencoStringheF at Bit_Index,
                                            ' and both are measured.
                                            For Stato = 0 To 1
                                                Dim TestoStato As String = String.Empty
                                                If Stato = 0 Then
                                                    TestoStato = ElencoVariabili(SelectVar).LingueStr(CodLingua).ElencoStringheV(ElencoVariabili(SelectVar).Bit_Index)
                                                Else
                                                    TestoStato = ElencoVariabili(SelectVar).LingueStr(CodLingua).ElencoStringheF(ElencoVariabili(SelectVar).Bit_Index)
                                                End If
                                                ' uso la lunghezza minore tra la lunghezza della variabile stampabile e la lunghezza delle stinghe definite
                                                If TestoStato.Length > NumCar Then
                                                    ' Example with NumCar 5: "ACCESO" becomes "ACCES"
                                                    ' and "ON" becomes "ON   ", so each candidate has
                                                    ' exactly the printable length.
                                                    ValoreTst = TestoStato.Substring(0, NumCar)
                                                Else
                                                    ValoreTst = TestoStato.PadRight(NumCar, " ")
                                                End If

                                                ' Calcolo la lunghezza del Testo
                                                CalcolaLarghezzaTesto(ValoreTst, Ogg.FontText, CInt(Ogg.Grandezza.Substring(1, 1)), 2)
                                                ' memorizzo il testo più lungo tra tutte le lingue
                                                If LarghezzaFont > LarghezzaMax Then
                                                    LarghezzaMax = LarghezzaFont
                                                    TestoMax = ValoreTst
                                                End If
                                            Next
                                        Else
                                            ' ricerco la stringa più lunga tra le varie lingue
                                            For IdStr As Integer = 0 To ElencoVariabili(SelectVar).LingueStr(CodLingua).ElencoStringheV.Count - 1
                                                ' uso la lunghezza minore tra la lunghezza della variabile stampabile e la lunghezza delle stinghe definite
                                                If ElencoVariabili(SelectVar).LingueStr(CodLingua).ElencoStringheV(IdStr).Length > NumCar Then
                                                    ValoreTst = ElencoVariabili(SelectVar).LingueStr(CodLingua).ElencoStringheV(IdStr).Substring(0, NumCar)
                                                Else
                                                    ValoreTst = ElencoVariabili(SelectVar).LingueStr(CodLingua).ElencoStringheV(IdStr).PadRight(NumCar, " ")
                                                End If

                                                ' Calcolo la lunghezza del Testo
                                                CalcolaLarghezzaTesto(ValoreTst, Ogg.FontText, CInt(Ogg.Grandezza.Substring(1, 1)), 2)
                                                ' memorizzo il testo più lungo tra tutte le lingue
                                                If LarghezzaFont > LarghezzaMax Then
                                                    LarghezzaMax = LarghezzaFont
                                                    TestoMax = ValoreTst
                                                End If
                                            Next
                                        End If
                                    Next
                                    ' If no language gave a width, the numeric sizing below is
                                    ' used with TipoFont 2.
                                    If LarghezzaMax > 0 Then
                                        ' LarghezzaFont is overwritten with the maximum, since the
                                        ' last text measured need not be the widest one.
                                        LarghezzaFont = LarghezzaMax
                                    Else
                                        GoTo Stringa_2_Bytes
                                    End If
                                Else
                                    ' On displays other than the 65536 case, strings are sized
                                    ' like numbers at Stringa_2_Bytes, but with TipoFont 2.
                                    GoTo Stringa_2_Bytes
                                End If
                                ' This skips the numeric sizing, which would otherwise overwrite
                                ' the width found from the texts.
                                GoTo LarghezzaOk
                            ElseIf Ogg.FontText > 0 AndAlso ElencoVariabili(SelectVar).TipoVar = "ASCII" Then

                                TipoFont = 2

                                ' calcolo altezza della font
                                If NumColors = 65536 AndAlso Ogg.FontText > 0 Then
                                    ' Schermo a 16 Milioni di colori
                                    Ogg.Height = CalcolaAltezzaTesto(Ogg.FontText, Ogg.Grandezza, 2)
                                    AltezzaFont = Ogg.Height
                                    ' Calcolo la Larghezza usando la lettera
                                    CalcolaLarghezzaTesto(String.Empty, Ogg.FontText, CInt(Ogg.Grandezza.Substring(1, 1)), 2)
                                    ' prendo la lettera con larghezza maggiore
                                    For IndexChar As Integer = 0 To W_Char.Count - 1
                                        ' The widest entry is kept, and its index is taken as the
                                        ' character code, so TestoMax becomes that character.
                                        If W_Char(IndexChar) > LarghezzaMax Then
                                            LarghezzaMax = W_Char(IndexChar)
                                            TestoMax = Chr(IndexChar)
                                        End If
                                    Next
                                Else
                                    ' Calcolo l'altezza del testo usando tra tutte la lettera minuscola che ha altezza maggiore
                                    Ogg.Height = (CalcolaAltezzaTesto(If(Terminale.DisplayColori = True, Ogg.FontText, 0), Ogg.Grandezza, 2) * CInt(Ogg.Grandezza.Substring(2, 1))) \ 2
                                    AltezzaFont = Ogg.Height
                                    ' Calcolo la Larghezza delle lettere
                                    CalcolaLarghezzaTesto(String.Empty, Ogg.FontText, CInt(Ogg.Grandezza.Substring(1, 1)), 2)
                                    ' prendo la lettera con larghezza maggiore
                                    ' prendo le larghezze delle lettere correlate al tipo di font
                                    For IndexChar As Integer = 0 To Width_Char(Ogg.FontText).Count - 1
                                        If Width_Char(Ogg.FontText)(IndexChar) > LarghezzaMax Then
                                            LarghezzaMax = Width_Char(Ogg.FontText)(IndexChar)
                                            TestoMax = Chr(IndexChar)
                                        End If
                                    Next
                                End If
                                ' On 65536 displays, fonts 1 and 2 with a Grandezza starting with
                                ' "D" pass 32 as the size instead of the digit at index 1, in the
                                ' same way as at Stringa_2_Bytes.
                                If NumColors = 65536 AndAlso (Ogg.FontText = 1 OrElse Ogg.FontText = 2) AndAlso Ogg.Grandezza.StartsWith("D") Then
                                    ' The widest character is repeated NumCar times, for example
                                    ' "WWWW" for NumCar 4, which gives a width no ASCII content of
                                    ' that length can exceed.
                                    CalcolaLarghezzaTesto(StrDup(NumCar, TestoMax), Ogg.FontText, 32, 2)
                                Else
                                    CalcolaLarghezzaTesto(StrDup(NumCar, TestoMax), Ogg.FontText, CInt(Ogg.Grandezza.Substring(1, 1)), 2)
                                End If
                                GoTo LarghezzaOk
                            End If

' Numeric types arrive here directly when neither If above matched, with TipoFont still 11. String
' variables arrive through the GoTo fallbacks with TipoFont 2.
Stringa_2_Bytes:
                            If NumColors = 65536 AndAlso Ogg.FontText > 0 Then
                                ' Schermo a 16 Milioni di colori
                                Ogg.Height = CalcolaAltezzaTesto(Ogg.FontText, Ogg.Grandezza, TipoFont)
                                AltezzaFont = Ogg.Height
                                If (Ogg.FontText = 1 OrElse Ogg.FontText = 2) AndAlso Ogg.Grandezza.StartsWith("D") Then
                                    ' The width is measured on NumCar zeros, for example "000000"
                                    ' when NumCar is 6.
                                    CalcolaLarghezzaTesto(StrDup(NumCar, "0"), Ogg.FontText, 32, TipoFont)
                                Else
                                    CalcolaLarghezzaTesto(StrDup(NumCar, "0"), Ogg.FontText, CInt(Ogg.Grandezza.Substring(1, 1)), TipoFont)
                                End If
                            Else
                                ' Schermo a 256 colori
                                ' Calcolo l'altezza del testo usando tra tutte la lettera minuscola che ha altezza maggiore
                                Ogg.Height = (CalcolaAltezzaTesto(If(Terminale.DisplayColori = True, Ogg.FontText, 0), Ogg.Grandezza, TipoFont) * CInt(Ogg.Grandezza.Substring(2, 1))) \ 2
                                AltezzaFont = Ogg.Height
                                ' On the 256-colour path the sample is NumCar copies of "V". Font
                                ' 0 is used instead of the object's font when DisplayColori is
                                ' off.
                                CalcolaLarghezzaTesto(StrDup(NumCar, "V"), If(Terminale.DisplayColori = True, Ogg.FontText, 0), CInt(Ogg.Grandezza.Substring(1, 1)), TipoFont)
                            End If

LarghezzaOk:
                            ' Every text branch ends here, so the object takes whatever width the
                            ' last measurement or the maximum left in LarghezzaFont.
                            Ogg.Width = LarghezzaFont
                        End If

                    End If
                Next
            Next
        End If

        ' Reached only when every placement passed its check, so the new digit counts remain
        ' stored in the variable.
        Return True
    End Function


End Class
