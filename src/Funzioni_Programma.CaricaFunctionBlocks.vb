' Rebuilds function blocks from file lines and tidies the shared variable list.
' CaricaFunctionBlocks takes one key/value line per call and fills the shared FunctionBlock list.
' ControllaPresenzaImmaginiOBJ gives object variables the image slots they need, and
' PuliziaVariabili drops duplicate variables. Each removal is followed by AggiornaIndiciVariabili,
' which shifts every stored variable index above the removed one down by one. Option Compare Text
' makes the = and Select Case string tests here case-insensitive, while the String.Contains key
' matching stays case-sensitive.
Option Compare Text
Partial Module Funzioni_Programma

    ''' <summary>
    ''' Applies one file line to a function block: the key is the text before Pos and Valore is its
    ''' value. A "_Nome" key creates the block that the following keys fill, so it must come first
    ''' for each block.
    ''' </summary>
    Public Sub CaricaFunctionBlocks(ByVal FileLine As String, ByVal Pos As Integer, _
                                    ByVal Valore As String, ByVal FlgClearListFB As Boolean, _
                                    ByVal PFB As Integer)
        Dim ApplicazioneFB As Integer
        Dim Numero_FB As Integer

        ' With a negative PFB the target is the last block in the list; otherwise PFB selects the
        ' block directly. For example, with 3 blocks and PFB = -1 the target is 2.
        ApplicazioneFB = If(PFB < 0 And Not FunctionBlock Is Nothing, FunctionBlock.Count - 1, PFB)

        ' The tests run in order and the first match wins. "_CLine" is tried before "_C_", and
        ' component or "_VarFB_" comments are caught by their own branches before the block-level
        ' "_Commento" at the end.
        If FileLine.Substring(0, Pos).Contains("_Nome") Then
            'Creo nuovo FB
            If PFB < 0 Then ApplicazioneFB = ApplicazioneFB + 1
            FunctionBlock.Insert(ApplicazioneFB, New StrutturaFunctionBlock)
            ' When the list is being reloaded, the position comes from the key itself: the four
            ' characters from offset 5, e.g. "0252" from "FB_N[0252]".
            If FlgClearListFB Then
                '.. <FB_N[0252]>
                FunctionBlock.Item(ApplicazioneFB).Posizione = FileLine.Substring(5, 4)
            Else
                ' Otherwise every block at or after the insertion point moves up one position.
                ' With positions 0, 1 and 2 and an insertion at 1, the old 1 and 2 become 2 and 3,
                ' and the new block takes 1.
                For Each FB As StrutturaFunctionBlock In FunctionBlock
                    If FB.Posizione >= ApplicazioneFB Then FB.Posizione += 1
                Next
                FunctionBlock.Item(ApplicazioneFB).Posizione = ApplicazioneFB
            End If
            FunctionBlock.Item(ApplicazioneFB).Nome = "FB.." & FunctionBlock.Item(ApplicazioneFB).Posizione
            '.. FB_CasellaFunzione[0000]"
        ElseIf FileLine.Substring(0, Pos).Contains("_Titolo") Then
            FunctionBlock.Item(ApplicazioneFB).Titolo = Valore
        ElseIf FileLine.Substring(0, Pos).Contains("_Mascherato") Then
            FunctionBlock.Item(ApplicazioneFB).Mascherato = Check_True(Valore)
        ElseIf FileLine.Substring(0, Pos).Contains("_Read_Only") Then
            FunctionBlock.Item(ApplicazioneFB).Read_Only = Check_True(Valore)
        ElseIf FileLine.Substring(0, Pos).Contains("_Dimensione_X") Then
            FunctionBlock.Item(ApplicazioneFB).Dimensione_X = Valore
        ElseIf FileLine.Substring(0, Pos).Contains("_Dimensione_Y") Then
            ' Valore is the row count, and one row is created per index from 0 to Valore-1, so
            ' zero creates none. The shared IdFB is assigned the target block before every call.
            For I As Integer = 0 To CInt(Valore) - 1
                'cosi' non funzionava velocizzazione IdFB pubblica
                IdFB = ApplicazioneFB
                MDIMain.CreaRigaVuotaComponenti(3, I, False)
            Next

        ElseIf FileLine.Substring(0, Pos).Contains("_CLine") Then
            Dim NRiga As Integer
            ' The row number is the four characters at offset 16 of the key, converted implicitly
            ' to Integer.
            NRiga = FileLine.Substring(16, 4)
            FunctionBlock.Item(ApplicazioneFB).CommentiLinea(NRiga) = Valore
            '.. FB_Componenti[0000][0000]_"
        ElseIf FileLine.Substring(0, Pos).Contains("_C_") Then
            '.. MULTI FUNZIONE (tutto il resto).. ora meglio ora ritorno a funzione singola
            Dim NRiga As Integer
            Dim NComponenti As Integer
            ' Component keys carry the row in characters 12–15 and the component in 17–20.
            ' Non-numeric text there makes the implicit conversion throw.
            NRiga = FileLine.Substring(12, 4)
            NComponenti = FileLine.Substring(17, 4)

            '-- BITMAP --
            If FileLine.Substring(0, Pos).Contains("_BitMap") Then
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).BitMap = Valore
                ' Set_Flags receives the bitmap value just stored together with its component.
                Funzioni_Ladder.Set_Flags(FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).BitMap, _
                                          FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti))
                '-- COMMENTO --
            ElseIf FileLine.Substring(0, Pos).Contains("_Commento") Then
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).Commento = Valore
                '-- DATA --
            ElseIf FileLine.Substring(0, Pos).Contains("_Data(") Then
                Dim NData As Integer
                ' The data slot index is the single character at offset 27, so only slots 0–9 can
                ' be addressed this way.
                NData = FileLine.Substring(27, 1)
                ' On ARM-series terminals ControllaDataFlagARM runs first, so ConvertiVarFB then
                ' works on the already adjusted value.
                If Terminale.Microprocessore.Contains("ARM,SERIES") Then Valore = ControllaDataFlagARM(Valore)
                Valore = ConvertiVarFB(Valore)
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).Data(NData) = Valore
                '-- DechHex --
            ElseIf FileLine.Substring(0, Pos).Contains("_DecHex(") Then
                Dim Dec As Integer
                ' Like the data slot, the DecHex index is one character, here at offset 29.
                Dec = FileLine.Substring(29, 1)
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).DecHex(Dec) = Check_True(Valore)
                '-- ConSegno --
            ElseIf FileLine.Substring(0, Pos).Contains("_ConSegno(") Then
                Dim Segno As Integer
                ' The ConSegno index is the single character at offset 31.
                Segno = FileLine.Substring(31, 1)
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).ConSegno(Segno) = Check_True(Valore)
                '-- Puntatore --
            ElseIf FileLine.Substring(0, Pos).Contains("_Puntatore(") Then
                Dim Pntr As Integer
                ' The Puntatore index is the single character at offset 32.
                Pntr = FileLine.Substring(32, 1)
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).Puntatore(Pntr) = Check_True(Valore)
                '-- FRONTE --
            ElseIf FileLine.Substring(0, Pos).Contains("_Fronte") Then
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).Fronte = Valore
                '-- INCONDIZIONATO --
            ElseIf FileLine.Substring(0, Pos).Contains("_Incondizionato") Then
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).Incondizionato = Check_True(Valore)
                '-- INDIRIZZO --
            ElseIf FileLine.Substring(0, Pos).Contains("_Indirizzo") Then
                ' Addresses go through the same ConvertiVarFB conversion as data values, but
                ' without the ARM step.
                Valore = ConvertiVarFB(Valore)
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).Indirizzo = Valore
                '-- STRUMENTO --
            ElseIf FileLine.Substring(0, Pos).Contains("_Strumento") Then
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).Strumento = Valore
                '-- CASELLA FUNZIONnE --
            ElseIf FileLine.Substring(0, Pos).Contains("_CasellaFunzione") Then
                FunctionBlock.Item(ApplicazioneFB).Componenti(NRiga)(NComponenti).CasellaFunzione = Valore
            End If
        ElseIf FileLine.Substring(0, Pos).Contains("_Fixed") Then
            FunctionBlock.Item(ApplicazioneFB).Fixed = Check_True(Valore)
        ElseIf FileLine.Substring(0, Pos).Contains("NUM_VAR_FB") Then
            ' Resets the block's variable list to Valore empty entries and discards earlier ones.
            ' "_VarFB_" lines index into this list, so they must come after this key.
            FunctionBlock.Item(ApplicazioneFB).ElencoVarFB.Clear()
            For K As Integer = 0 To Convert.ToInt32(Valore) - 1
                FunctionBlock.Item(ApplicazioneFB).ElencoVarFB.Add(New StrutturaVariabileFunctionBlock)
            Next
        ElseIf FileLine.Substring(0, Pos).Contains("_VarFB_") Then
            ' The variable number is the text from offset 5 up to the next underscore: if the
            ' key's sixth character onward reads "12_VarFB_Tipo", Numero_FB is 12.
            Numero_FB = Convert.ToInt32(FileLine.Substring(5, FileLine.IndexOf("_", 5) - 5))
            ' Each property suffix writes one field of entry Numero_FB, which must already exist
            ' in the list.
            If FileLine.Substring(0, Pos).Contains("_Indirizzo") Then
                FunctionBlock.Item(ApplicazioneFB).ElencoVarFB(Numero_FB).Indirizzo = Valore
            ElseIf FileLine.Substring(0, Pos).Contains("_Simbolico") Then
                FunctionBlock.Item(ApplicazioneFB).ElencoVarFB(Numero_FB).Simbolico = Valore
            ElseIf FileLine.Substring(0, Pos).Contains("_Commento") Then
                FunctionBlock.Item(ApplicazioneFB).ElencoVarFB(Numero_FB).Commento = Valore
            ElseIf FileLine.Substring(0, Pos).Contains("_Tipo") Then
                FunctionBlock.Item(ApplicazioneFB).ElencoVarFB(Numero_FB).Tipo = Valore
            ElseIf FileLine.Substring(0, Pos).Contains("_Operando") Then
                FunctionBlock.Item(ApplicazioneFB).ElencoVarFB(Numero_FB).Operando = Valore
            End If
        ElseIf FileLine.Substring(0, Pos).Contains("_Commento") Then
            ' Only keys that matched none of the earlier tests get here, so this sets the block's
            ' own comment.
            FunctionBlock.Item(ApplicazioneFB).Commento = Valore
        End If
    End Sub

    ''' <summary>
    ''' Gives every object-type variable the image slots its type needs. Missing slots are filled
    ''' with the id of a blank 24-bit image the size of the terminal grid.
    ''' </summary>
    Private Sub ControllaPresenzaImmaginiOBJ()
        Dim Sfondo_Vuoto As String
        Dim Sfondo_Filtrato As String
        For Each Var_OBJ As StrutturaVariabile In ElencoVariabili
            Select Case Var_OBJ.TipoVar
                Case "OBJ", "ANI_OBJ", "MOVING_OBJ", "ROTATING_OBJ"
                    ' Plain, animated, moving and rotating objects need at least one visible
                    ' image. When they have none, they get one blank image and Massimo becomes
                    ' "1".
                    If Not Var_OBJ.ElencoImmaginiV.Count > 0 Then
                        Var_OBJ.Massimo = "1"
                        ReDim Preserve Var_OBJ.ElencoImmaginiV(0)
                        Sfondo_Vuoto = ConvertiBmpPixel(New Bitmap(Terminale.Griglia_X, Terminale.Griglia_Y, Imaging.PixelFormat.Format24bppRgb))
                        Var_OBJ.ElencoImmaginiV(0) = TrovaIdImmagine(Sfondo_Vuoto).ToString
                    End If
                    If Not Var_OBJ.ElencoImmaginiF.Count = 0 Then
                        ' ReDim Preserve to upper bound -1 leaves an empty array, so these types
                        ' keep no F images.
                        ReDim Preserve Var_OBJ.ElencoImmaginiF(-1)
                    End If
                Case "BIT_OBJ"
                    ' BIT_OBJ must have exactly one V image and one F image. Any other count,
                    ' including more than one, ends as a single blank image, because element 0 is
                    ' overwritten after the resize.
                    If Not Var_OBJ.ElencoImmaginiV.Count = 1 Then
                        'Aggiungo immagine vuota
                        ReDim Preserve Var_OBJ.ElencoImmaginiV(0)
                        Sfondo_Vuoto = ConvertiBmpPixel(New Bitmap(Terminale.Griglia_X, Terminale.Griglia_Y, Imaging.PixelFormat.Format24bppRgb))
                        Var_OBJ.ElencoImmaginiV(0) = TrovaIdImmagine(Sfondo_Vuoto).ToString
                    End If
                    If Not Var_OBJ.ElencoImmaginiF.Count = 1 Then
                        'Aggiungo immagine vuota
                        ReDim Preserve Var_OBJ.ElencoImmaginiF(0)
                        Sfondo_Filtrato = ConvertiBmpPixel(New Bitmap(Terminale.Griglia_X, Terminale.Griglia_Y, Imaging.PixelFormat.Format24bppRgb))
                        Var_OBJ.ElencoImmaginiF(0) = TrovaIdImmagine(Sfondo_Filtrato).ToString
                    End If
                    ' A single image pair means Massimo is forced to "1".
                    If Var_OBJ.Massimo <> "1" Then Var_OBJ.Massimo = "1"
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Removes duplicate variables and fills empty language string tables.
    ''' </summary>
    Private Sub PuliziaVariabili()
        'ELIMINO LE VARIABILI DOPPIE.. ci sono ragioni valide che possano esistere doppi?
        Dim PosOK As Integer
        PosOK = 0
        ' Walks from the end down to index 1, so RemoveAt(K) only shifts entries already visited.
        ' Index 0 is never the one removed.
        For K As Integer = ElencoVariabili.Count - 1 To 1 Step -1
            SaveVar = ElencoVariabili.Item(K)
            ' A non-negative result is used as the index that replaces K in every reference.
            PosOK = ControllaVariabileEsistente(K)
            Select Case ElencoVariabili.Item(K).TipoVar
                Case "STR", "BIT_STR", "TACHI"
                    ' STR, BIT_STR and TACHI variables with no language entries get one entry per
                    ' language in Lingue.
                    If ElencoVariabili.Item(K).LingueStr.Count = 0 Then
                        ElencoVariabili.Item(K).LingueStr.Clear()
                        For Ling As Integer = 0 To Lingue.Count - 1
                            ElencoVariabili.Item(K).LingueStr.Add(New StrutturaVarStr)

                            Select Case ElencoVariabili.Item(K).TipoVar
                                Case "STR"
                                    ' ReDim to upper bound Massimo gives Massimo+1 strings, e.g.
                                    ' Massimo "3" gives 4 slots. BIT_STR gets 16 V slots and 16 F
                                    ' slots (indices 0–15).
                                    ReDim Preserve ElencoVariabili.Item(K).LingueStr.Item(Ling).ElencoStringheV(ElencoVariabili.Item(K).Massimo)
                                Case "BIT_STR"
                                    ReDim Preserve ElencoVariabili.Item(K).LingueStr.Item(Ling).ElencoStringheV(15) 'VAlore Pesatura
                                    ReDim Preserve ElencoVariabili.Item(K).LingueStr.Item(Ling).ElencoStringheF(15) 'VAlore Pesatura
                                Case Else
                                    ReDim Preserve ElencoVariabili.Item(K).LingueStr.Item(Ling).ElencoStringheV(0)
                            End Select

                            'reinizializzo le stringhe
                            For II As Integer = 0 To ElencoVariabili.Item(K).LingueStr.Item(Ling).ElencoStringheV.Count - 1
                                ElencoVariabili.Item(K).LingueStr.Item(Ling).ElencoStringheV(II) = String.Empty
                            Next
                            For II As Integer = 0 To ElencoVariabili.Item(K).LingueStr.Item(Ling).ElencoStringheF.Count - 1
                                ElencoVariabili.Item(K).LingueStr.Item(Ling).ElencoStringheF(II) = String.Empty
                            Next
                        Next
                        Select Case ElencoVariabili.Item(K).TipoVar
                            Case "STR"
                                ' Massimo now matches the slot count: "3" becomes "4" for STR, and
                                ' BIT_STR is fixed at "16".
                                ElencoVariabili.Item(K).Massimo = (CInt(ElencoVariabili.Item(K).Massimo) + 1).ToString
                            Case "BIT_STR"
                                ElencoVariabili.Item(K).Massimo = (16).ToString
                        End Select

                    End If
            End Select
            'CANCELLO VARIABILE DI INDEX K

            If PosOK >= 0 Then
                ' References to K are redirected to PosOK before the removal, then
                ' AggiornaIndiciVariabili moves every index above K down by one. A redirected
                ' index above K shifts along with the kept variable.
                If Terminale.Display = "TEXT" Then
                    'SISTEMO POSIZIONI INDICI VARIABILI IN TESTO
                    For Each Pag As StrutturaPaginaText In PaginaText
                        For X As Integer = 0 To Pag.Variabili.Count - 1
                            If Pag.Variabili(X).IdVar = K Then Pag.Variabili(X).IdVar = PosOK
                        Next
                    Next
                Else
                    'SISTEMO POSIZIONI INDICI VARIABILI IN Immagini
                    For Each Pag As StrutturaPaginaGrafica In PaginaGraph
                        For X As Integer = 0 To Pag.Oggetto.Count - 1
                            Dim voggetto As StrutturaOggetto = Pag.Oggetto.Item(X)
                            ' Only objects whose type ToolsVariabili accepts have their IdVar
                            ' redirected.
                            If ToolsVariabili(voggetto.Tipo) And Pag.Oggetto.Item(X).IdVar = K Then
                                Pag.Oggetto.Item(X).IdVar = PosOK
                            End If
                            voggetto = Nothing
                        Next
                    Next
                End If
                ElencoVariabili.RemoveAt(K)

                AggiornaIndiciVariabili(K)
            End If
        Next
    End Sub

    ''' <summary>
    ''' To be called after entry Selected has been removed: every index greater than Selected drops
    ''' by one. Removing 5 turns 6 and 7 into 5 and 6, while references equal to 5 stay as they are
    ''' and must be redirected beforehand.
    ''' </summary>
    Public Sub AggiornaIndiciVariabili(ByVal Selected As Integer)

        ' The variables' own IdVar fields follow the same rule.
        For X As Integer = 0 To ElencoVariabili.Count - 1
            If ElencoVariabili.Item(X).IdVar > Selected Then ElencoVariabili.Item(X).IdVar -= 1
        Next

        ' Only the page kind matching the terminal display is renumbered, text pages for "TEXT"
        ' and graphic pages otherwise.
        If Terminale.Display = "TEXT" Then
            'SISTEMO POSIZIONI INDICI VARIABILI IN TESTO
            For Each Pag As StrutturaPaginaText In PaginaText
                For X As Integer = 0 To Pag.Variabili.Count - 1
                    If Pag.Variabili.Item(X).IdVar > Selected Then Pag.Variabili.Item(X).IdVar -= 1
                Next
            Next
        Else
            'SISTEMO POSIZIONI INDICI VARIABILI IN Immagini
            For Each Pag As StrutturaPaginaGrafica In PaginaGraph
                For X As Integer = 0 To Pag.Oggetto.Count - 1
                    Dim voggetto As StrutturaOggetto = Pag.Oggetto(X)
                    ' Graphic objects are renumbered only when ToolsVariabili accepts their type,
                    ' the same filter PuliziaVariabili uses.
                    If ToolsVariabili(voggetto.Tipo) And Pag.Oggetto.Item(X).IdVar > Selected Then Pag.Oggetto.Item(X).IdVar -= 1
                    voggetto = Nothing
                Next
            Next
        End If
    End Sub

End Module
