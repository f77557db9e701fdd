' Compares, copies and addresses the variables kept in ElencoVariabili, and translates between
' numeric PLC ids and readable area labels. ControllaVariabileEsistente and
' AggiungiNuovaVariabileFlash both work from the shared SaveVar record. The first looks for an
' earlier entry that equals SaveVar field by field, and the second appends a copy of SaveVar with
' an IdVar and name taken from its position. CheckAddressFromIdVar turns a numeric id into a label
' such as DATA, TIMER, COUNTER, FLAG, INPUT or OUTPUT, using the area layout in Terminale.
' CheckIdVarFromAddress parses such labels back into a numeric id held as text. Option Compare
' Text makes string comparisons and string Select Case here ignore case.
Option Compare Text

Imports System.Windows.Forms

Imports LogicPaint.Variabili_Costanti

Partial Module Funzioni_Programma


#Region "Funzioni private"

    'Controlla se esiste gia una variabile uguale e identica
    ' a quella proposta nella finestra di inserimento
    Private Function ControllaVariabileEsistente(ByVal IdConfronto As Integer) As Integer


        ' Only entries 0 to IdConfronto-1 are scanned, and the index of the first one matching
        ' SaveVar on every tested field is returned. Nome and IdVar are not compared, so entries
        ' that differ only in those count as the same. When IdConfronto is 0 or less the loop
        ' never runs and -1 comes back.
        Dim SameVar As Boolean
        For index_esistente As Integer = 0 To IdConfronto - 1

            ' SameVar starts true for each candidate and any differing field clears it. The checks
            ' do not stop early, so the outcome is decided only at the end of the candidate.
            SameVar = True
            If ElencoVariabili(index_esistente).AreaVar <> SaveVar.AreaVar Then SameVar = False
            If ElencoVariabili(index_esistente).Bit_Index <> SaveVar.Bit_Index Then SameVar = False
            If ElencoVariabili(index_esistente).CifreDecimali <> SaveVar.CifreDecimali Then SameVar = False
            If ElencoVariabili(index_esistente).CifreIntere <> SaveVar.CifreIntere Then SameVar = False

            'Aggiunto il 5/02/2011
            If ElencoVariabili(index_esistente).ComPort <> SaveVar.ComPort Then SameVar = False
            If ElencoVariabili(index_esistente).DecHex <> SaveVar.DecHex Then SameVar = False

            ' If Descrizione is a string, Option Compare Text makes this test ignore case, so
            ' "Pump" and "PUMP" count as equal.
            If ElencoVariabili(index_esistente).Descrizione <> SaveVar.Descrizione Then SameVar = False
            If ElencoVariabili(index_esistente).Dimensione <> SaveVar.Dimensione Then SameVar = False
            If ElencoVariabili(index_esistente).DivAsseX <> SaveVar.DivAsseX Then SameVar = False
            If ElencoVariabili(index_esistente).DivAsseY <> SaveVar.DivAsseY Then SameVar = False
            ' Counts are compared before elements, so the element loop runs only when both lists
            ' have the same length and the indexes stay in range on both sides.
            If ElencoVariabili(index_esistente).ElencoImmaginiF.Count <> SaveVar.ElencoImmaginiF.Count Then
                SameVar = False
            Else
                For indexf As Integer = 0 To SaveVar.ElencoImmaginiF.Count - 1
                    If ElencoVariabili(index_esistente).ElencoImmaginiF(indexf) <> SaveVar.ElencoImmaginiF(indexf) Then SameVar = False
                Next
            End If
            If ElencoVariabili(index_esistente).ElencoImmaginiV.Count <> SaveVar.ElencoImmaginiV.Count Then
                SameVar = False
            Else
                For indexv As Integer = 0 To SaveVar.ElencoImmaginiV.Count - 1
                    If ElencoVariabili(index_esistente).ElencoImmaginiV(indexv) <> SaveVar.ElencoImmaginiV(indexv) Then SameVar = False
                Next
            End If
            If ElencoVariabili(index_esistente).ENA <> SaveVar.ENA Then SameVar = False
            If ElencoVariabili(index_esistente).ENG <> SaveVar.ENG Then SameVar = False
            If ElencoVariabili(index_esistente).IMM <> SaveVar.IMM Then SameVar = False
            If ElencoVariabili(index_esistente).INDEX <> SaveVar.INDEX Then SameVar = False
            If ElencoVariabili(index_esistente).IndIndice <> SaveVar.IndIndice Then SameVar = False
            If ElencoVariabili(index_esistente).IndirizzoVar <> SaveVar.IndirizzoVar Then SameVar = False
            If ElencoVariabili(index_esistente).IndPLC <> SaveVar.IndPLC Then SameVar = False
            If ElencoVariabili(index_esistente).IndStrumento <> SaveVar.IndStrumento Then SameVar = False
            If ElencoVariabili(index_esistente).INIBIT <> SaveVar.INIBIT Then SameVar = False
            ' Languages are matched by position, so the same languages held in a different order
            ' make the variables differ.
            If ElencoVariabili(index_esistente).LingueStr.Count <> SaveVar.LingueStr.Count Then
                SameVar = False
            Else
                For idlingue As Integer = 0 To SaveVar.LingueStr.Count - 1
                    If ElencoVariabili(index_esistente).LingueStr(idlingue).ElencoStringheV.Count <> SaveVar.LingueStr(idlingue).ElencoStringheV.Count Then
                        SameVar = False
                    Else
                        For idV As Integer = 0 To SaveVar.ElencoImmaginiV.Count - 1
                            If ElencoVariabili(index_esistente).LingueStr(idlingue).ElencoStringheV(idV) <> SaveVar.LingueStr(idlingue).ElencoStringheV(idV) Then SameVar = False
                        Next
                    End If
                    If ElencoVariabili(index_esistente).LingueStr(idlingue).ElencoStringheF.Count <> SaveVar.LingueStr(idlingue).ElencoStringheF.Count Then
                        SameVar = False
                    Else
                        For idF As Integer = 0 To SaveVar.ElencoImmaginiF.Count - 1
                            If ElencoVariabili(index_esistente).LingueStr(idlingue).ElencoStringheF(idF) <> SaveVar.LingueStr(idlingue).ElencoStringheF(idF) Then SameVar = False
                        Next
                    End If
                Next
            End If
            If ElencoVariabili(index_esistente).Massimo <> SaveVar.Massimo Then SameVar = False
            If ElencoVariabili(index_esistente).Minimo <> SaveVar.Minimo Then SameVar = False
            If ElencoVariabili(index_esistente).NormInv <> SaveVar.NormInv Then SameVar = False
            If ElencoVariabili(index_esistente).Obj2D3D <> SaveVar.Obj2D3D Then SameVar = False
            If ElencoVariabili(index_esistente).Num_Curve <> SaveVar.Num_Curve Then SameVar = False
            If ElencoVariabili(index_esistente).Num_Ref <> SaveVar.Num_Ref Then SameVar = False
            If ElencoVariabili(index_esistente).NumElementi <> SaveVar.NumElementi Then SameVar = False
            If ElencoVariabili(index_esistente).SWAP <> SaveVar.SWAP Then SameVar = False
            If ElencoVariabili(index_esistente).OMR_HEX <> SaveVar.OMR_HEX Then SameVar = False

            If ElencoVariabili(index_esistente).HIDDEN <> SaveVar.HIDDEN Then SameVar = False
            If ElencoVariabili(index_esistente).PWD <> SaveVar.PWD Then SameVar = False

            If ElencoVariabili(index_esistente).Ref_0 <> SaveVar.Ref_0 Then SameVar = False
            If ElencoVariabili(index_esistente).Ref_1 <> SaveVar.Ref_1 Then SameVar = False
            If ElencoVariabili(index_esistente).REMOTE <> SaveVar.REMOTE Then SameVar = False
            If ElencoVariabili(index_esistente).RFS <> SaveVar.RFS Then SameVar = False
            If ElencoVariabili(index_esistente).RIC <> SaveVar.RIC Then SameVar = False
            If ElencoVariabili(index_esistente).SCALE <> SaveVar.SCALE Then SameVar = False
            If ElencoVariabili(index_esistente).ScaleBitRef <> SaveVar.ScaleBitRef Then SameVar = False
            If ElencoVariabili(index_esistente).ScaleBitZero <> SaveVar.ScaleBitZero Then SameVar = False
            If ElencoVariabili(index_esistente).ScaleValRef <> SaveVar.ScaleValRef Then SameVar = False
            If ElencoVariabili(index_esistente).ScaleValZero <> SaveVar.ScaleValZero Then SameVar = False
            If ElencoVariabili(index_esistente).TipoVar <> SaveVar.TipoVar Then SameVar = False
            If ElencoVariabili(index_esistente).UpdateTime <> SaveVar.UpdateTime Then SameVar = False
            If ElencoVariabili(index_esistente).ValEngX <> SaveVar.ValEngX Then SameVar = False
            If ElencoVariabili(index_esistente).ValEngY <> SaveVar.ValEngY Then SameVar = False
            If ElencoVariabili(index_esistente).ValEngZ <> SaveVar.ValEngZ Then SameVar = False

            ' The first match wins, so if duplicates are already in the list, the lowest index is
            ' returned.
            If SameVar = True Then Return index_esistente

        Next

        ' -1 means no earlier entry equals SaveVar.
        Return -1


    End Function

#End Region

#Region "Funzioni e subroutine"


    ''' <summary>
    ''' Appends a new entry filled from SaveVar, covering the same fields that
    ''' ControllaVariabileEsistente compares. IdVar and Nome are the only values derived from the
    ''' list rather than copied.
    ''' </summary>
    Private Sub AggiungiNuovaVariabileFlash()

        ' The new entry goes at the end, so Count-1 is its index for the With block, IdVar and
        ' Nome.
        Variabili_Costanti.ElencoVariabili.Add(New StrutturaVariabile)

        With Variabili_Costanti.ElencoVariabili(Variabili_Costanti.ElencoVariabili.Count - 1)
            .AreaVar = SaveVar.AreaVar
            .Bit_Index = SaveVar.Bit_Index
            .CifreDecimali = SaveVar.CifreDecimali
            .CifreIntere = SaveVar.CifreIntere

            .ComPort = SaveVar.ComPort
            .DecHex = SaveVar.DecHex

            .Descrizione = SaveVar.Descrizione
            .Dimensione = SaveVar.Dimensione
            .DivAsseX = SaveVar.DivAsseX
            .DivAsseY = SaveVar.DivAsseY
            ' The array is resized to SaveVar's element count before the copy. A SaveVar list with
            ' no items gives an upper bound of -1, which is an empty array, and the loop then does
            ' nothing.
            ReDim Preserve .ElencoImmaginiF(SaveVar.ElencoImmaginiF.Count - 1)
            For indexf As Integer = 0 To SaveVar.ElencoImmaginiF.Count - 1
                .ElencoImmaginiF(indexf) = SaveVar.ElencoImmaginiF(indexf)
            Next
            ReDim Preserve .ElencoImmaginiV(SaveVar.ElencoImmaginiV.Count - 1)
            For indexvi As Integer = 0 To SaveVar.ElencoImmaginiV.Count - 1
                .ElencoImmaginiV(indexvi) = SaveVar.ElencoImmaginiV(indexvi)
            Next

            .ENA = SaveVar.ENA
            .ENG = SaveVar.ENG
            ' IdVar is the entry's position at the moment it is added, so the fifth entry gets 4.
            .IdVar = Variabili_Costanti.ElencoVariabili.Count - 1
            .IMM = SaveVar.IMM


            .INDEX = SaveVar.INDEX
            .IndIndice = SaveVar.IndIndice
            .IndirizzoVar = SaveVar.IndirizzoVar
            .IndPLC = SaveVar.IndPLC
            .IndStrumento = SaveVar.IndStrumento
            .INIBIT = SaveVar.INIBIT
            ' The list is cleared, then one StrutturaVarStr is added per SaveVar language in the
            ' same order, so idlingue points at corresponding entries on both sides.
            .LingueStr.Clear()
            For idlingue As Integer = 0 To SaveVar.LingueStr.Count - 1

                .LingueStr.Add(New StrutturaVarStr)

                ReDim Preserve .LingueStr(idlingue).ElencoStringheV(SaveVar.LingueStr(idlingue).ElencoStringheV.Count - 1)
                For idV As Integer = 0 To SaveVar.ElencoImmaginiV.Count - 1
                    .LingueStr(idlingue).ElencoStringheV(idV) = SaveVar.LingueStr(idlingue).ElencoStringheV(idV)
                Next
                ReDim Preserve .LingueStr(idlingue).ElencoStringheF(SaveVar.LingueStr(idlingue).ElencoStringheF.Count - 1)
                For idF As Integer = 0 To SaveVar.ElencoImmaginiF.Count - 1
                    .LingueStr(idlingue).ElencoStringheF(idF) = SaveVar.LingueStr(idlingue).ElencoStringheF(idF)
                Next

            Next

            .Minimo = SaveVar.Minimo
            .Massimo = SaveVar.Massimo

            ' Index 7 gives "Var_007". PadLeft never truncates, so index 1234 gives "Var_1234".
            .Nome = "Var_" & (Variabili_Costanti.ElencoVariabili.Count - 1).ToString.PadLeft(3, "0")

            .NormInv = SaveVar.NormInv
            .Obj2D3D = SaveVar.Obj2D3D
            .Num_Curve = SaveVar.Num_Curve
            .Num_Ref = SaveVar.Num_Ref

            .NumElementi = SaveVar.NumElementi

            .OMR_HEX = SaveVar.OMR_HEX

            .HIDDEN = SaveVar.HIDDEN
            .PWD = SaveVar.PWD

            .Ref_0 = SaveVar.Ref_0
            .Ref_1 = SaveVar.Ref_1
            .REMOTE = SaveVar.REMOTE
            .RFS = SaveVar.RFS
            .RIC = SaveVar.RIC
            .SWAP = SaveVar.SWAP

            .SCALE = SaveVar.SCALE
            .ScaleBitRef = SaveVar.ScaleBitRef
            .ScaleBitZero = SaveVar.ScaleBitZero
            .ScaleValRef = SaveVar.ScaleValRef
            .ScaleValZero = SaveVar.ScaleValZero
            .TipoVar = SaveVar.TipoVar
            .UpdateTime = SaveVar.UpdateTime

            .ValEngX = SaveVar.ValEngX
            .ValEngY = SaveVar.ValEngY
            .ValEngZ = SaveVar.ValEngZ
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Non-PLC terminals only pad the id to two digits, so "7" becomes "DATA", the separator and
    ''' "07". PLC terminals map the id into the timer, counter, data, input, output or flag areas
    ''' described by Terminale.
    ''' </summary>
    Public Function CheckAddressFromIdVar(ByVal Index_Var As String) As String

        'Trasforma un Id_Var nell'indirizzo corrispondente
        'per l'hardware

        If Variabili_Costanti.Terminale.Plc = False Then
            Return "DATA" & Variabili_Costanti.Separatore & Index_Var.PadLeft(2, "0")
        End If

        'Indirizzo espresso in Hex(es: 00-01-00-0A)
        '	b1= Address(1)
        '	b2= Address(2)
        '	b3= Address(3)
        '	b4= Address(4)
        'b4 = indirizzo base Flags
        'b3*256+b4 = indirizzo base Data

        ' Indirizzo = b3*256+b4+(riga_Index_Var-1)

        Dim ptr As Integer
        Dim ptr2_1 As Integer
        Dim base_ptr As Integer
        Dim base_ptr2 As Integer
        Dim num_data As Integer
        Dim timers As Integer
        Dim counters As Integer
        Dim indbyte2 As Integer

        ' Each setting ends with the last element number after the area word and one separator
        ' character, and the +1 turns that last number into a count. A Data setting ending in 99
        ' gives 100 registers, and "NONE" gives 0.
        num_data = If(Terminale.Data.ToUpper <> "NONE", Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5)) + 1, 0)
        timers = If(Terminale.Timers.ToUpper <> "NONE", Convert.ToInt32(Terminale.Timers.Substring(Terminale.Timers.LastIndexOf("TIM") + 4)) + 1, 0)
        counters = If(Terminale.Counters.ToUpper <> "NONE", Convert.ToInt32(Terminale.Counters.Substring(Terminale.Counters.LastIndexOf("CNT") + 4)) + 1, 0)

        ' CInt raises an exception if Index_Var is not numeric.
        indbyte2 = CInt(Index_Var)

        ' ptr always receives the higher of the two start addresses, with base_ptr holding that
        ' block's count. The lower block and its count go to ptr2_1 and base_ptr2.
        If CInt(Terminale.Counter_Addr) > CInt(Terminale.Timer_Addr) Then
            ptr = Terminale.Counter_Addr
            ptr2_1 = Terminale.Timer_Addr
            base_ptr = counters
            base_ptr2 = timers
        Else
            ptr = Terminale.Timer_Addr
            ptr2_1 = Terminale.Counter_Addr
            base_ptr = timers
            base_ptr2 = counters
        End If

        Dim FLAGS As Integer
        ' Flags is parsed like the other settings but without a NONE test. A value ending in 255
        ' gives 256 flag bits.
        FLAGS = Convert.ToInt32(Terminale.Flags.Substring(Terminale.Flags.LastIndexOf("FLAG") + 5)) + 1

        ' When terminal option 11 is set, ids 10000 to 10006 bypass every range test and come back
        ' unpadded. For example, 10003 gives "DATA", the separator and "10003".
        If Terminale.Opzioni(11) Then
            If indbyte2 >= 10000 And indbyte2 <= 10006 Then
                Return "DATA" & Variabili_Costanti.Separatore & indbyte2.ToString
            End If
        End If

        ' Cases are tested in order and the first match wins. Where areas overlap, the higher
        ' timer/counter block takes precedence over the lower one, and both take precedence over
        ' the data area. A count of 0 makes a range such as ptr To ptr-1 empty, so that case never
        ' matches.
        Select Case indbyte2
            Case ptr To (ptr + base_ptr - 1)

                If CInt(Terminale.Counter_Addr) > CInt(Terminale.Timer_Addr) Then
                    ' The label holds the offset from the block start. With Counter_Addr 200 above
                    ' Timer_Addr, id 205 gives "COUNTER", the separator and "05".
                    Return "COUNTER" & Variabili_Costanti.Separatore & (indbyte2 - Val(ptr)).ToString.PadLeft(2, "0")
                Else

                    Return "TIMER" & Variabili_Costanti.Separatore & (indbyte2 - Val(ptr)).ToString.PadLeft(2, "0")

                End If

            ' The lower block uses the same offset rule, measured from ptr2_1.
            Case ptr2_1 To (ptr2_1 + base_ptr2 - 1)

                If Val(Terminale.Counter_Addr) > Val(Terminale.Timer_Addr) Then
                    Return "TIMER" & Variabili_Costanti.Separatore & (indbyte2 - Val(ptr2_1)).ToString.PadLeft(2, "0")
                Else

                    Return "COUNTER" & Variabili_Costanti.Separatore & (indbyte2 - Val(ptr2_1)).ToString.PadLeft(2, "0")


                End If

            Case 0 To (num_data - 1)
                ' Ids below 10 are padded to two digits, so 3 gives "03".
                If indbyte2 < 10 Then
                    Return "DATA" & Variabili_Costanti.Separatore & indbyte2.ToString.PadLeft(2, "0")
                Else
                    Return "DATA" & Variabili_Costanti.Separatore & indbyte2.ToString
                End If

            Case INP_ADDR
                Return "INPUT"
            Case OUT_ADDR
                Return "OUTPUT"
            ' Each flag address covers 16 bits, and CInt(FLAGS / 16) rounds to the nearest whole
            ' number of addresses, so 256 flags give 16. Id FLAG_ADDR+2 gives BuforBit 32 and the
            ' label "FLAG 32..47". A space is used here rather than Separatore, and
            ' CheckIdVarFromAddress reads this layout by skipping five characters.
            Case FLAG_ADDR To FLAG_ADDR + CInt(FLAGS / 16) - 1
                '(Modificato il 22/05/2011)
                Dim BuforBit As Integer = (indbyte2 - FLAG_ADDR) * 16
                Return "FLAG " & (BuforBit).ToString.PadLeft(2, "0") & ".." & (BuforBit + 15).ToString


        End Select

        ' Any id outside every area falls back to the first data register.
        Return "DATA" & Variabili_Costanti.Separatore & "00"

    End Function

    ''' <summary>
    ''' Reverses CheckAddressFromIdVar and also accepts status-word forms such as TIM, CNT, SYS,
    ''' RTF, INP and OUT. It returns the numeric address as text, or "0" when the label is not
    ''' recognised.
    ''' </summary>
    Public Function CheckIdVarFromAddress(ByVal Index_Var As String) As String

        'controlla se un'indirizzo inserito a mano
        ' corrisponde con un'indirizzo di memoria del PLC
        'nella forma DATA"..", FLAG "...", etc...
        'E lo converte in un Id_Var associato al PLC

        'per terminali plc_type 2 l'indirizzo
        'viene trasformato direttamente

        If Variabili_Costanti.Terminale.Opzioni(13) = True And Variabili_Costanti.Terminale.ModePLCTerm = True Then
            Return Index_Var
        End If

        If Terminale.Plc = False Then Return Index_Var

        Dim indirizzo_str As String = "0"

        ' Under Option Compare Text these cases ignore case, so "input" also matches.
        Select Case Index_Var
            Case "INPUT"
                indirizzo_str = INP_ADDR.ToString
            Case "OUTPUT"
                indirizzo_str = OUT_ADDR.ToString
            Case Else

                ' This reads the range label built by CheckAddressFromIdVar: the start bit lies
                ' between index 5 and "..", and dividing it by 16 gives the address offset. "FLAG
                ' 32..47" maps back to FLAG_ADDR+2. A start bit of 40 gives 2.5, so the text ends
                ' in ".5".
                If Index_Var.Length > 4 AndAlso Index_Var.Substring(0, 4) = "FLAG" AndAlso Index_Var.IndexOf("..") > 0 Then
                    Dim punto As Integer = Index_Var.IndexOf("..")
                    Dim buforBit As Double = CInt(Index_Var.Substring(5, punto - 5)) / 16
                    indirizzo_str = (FLAG_ADDR + buforBit).ToString
                Else
                    'identificare la variabile nella matrice 
                    If Index_Var.IndexOf(Variabili_Costanti.Separatore) >= 0 Then
                        Dim numvar As Integer = 0

                        Try
                            ' The number after the separator is integer-divided by 16 to get a
                            ' word index, so 35 gives 2. This parse runs for every prefix,
                            ' including DATA and NVDATA, so a non-numeric tail returns "0" before
                            ' the prefix is checked.
                            numvar = CInt(Index_Var.Substring(Index_Var.IndexOf(Variabili_Costanti.Separatore) + 1)) \ 16
                        Catch ex As Exception
                            Return "0"
                        End Try

                        Select Case Index_Var.Substring(0, Index_Var.IndexOf(Variabili_Costanti.Separatore))
                            Case "DATA"
                                ' DATA returns the text after the separator as it is, so "05"
                                ' keeps its leading zero.
                                indirizzo_str = Index_Var.Substring(Index_Var.IndexOf(Variabili_Costanti.Separatore) + 1)
                            Case "TIM"
                                ' The status forms add the word index to their base address, and
                                ' the integer sum is converted to text on assignment. TIMER and
                                ' COUNTER instead add the full number, so TIMER with 5 gives
                                ' TIM_ADDR+5.
                                indirizzo_str = TIMS_STATUS_ADDR + numvar
                            Case "TIMER"
                                indirizzo_str = CInt(Index_Var.Substring(Index_Var.IndexOf(Variabili_Costanti.Separatore) + 1)) + TIM_ADDR
                                'Converte in un'indirizzo il riferimento ai timers
                            Case "CNT"
                                indirizzo_str = CNT_STATUS_ADDR + numvar
                            Case "COUNTER"
                                indirizzo_str = CInt(Index_Var.Substring(Index_Var.IndexOf(Variabili_Costanti.Separatore) + 1)) + CNT_ADDR
                                'Converte in un'indirizzo il riferimento ai counters
                            Case "SYS"
                                indirizzo_str = SYS_ADDR + numvar
                            Case "RTF"
                                ' RTF is offset from the fixed base 1000000 rather than from a
                                ' named constant.
                                indirizzo_str = 1000000 + numvar
                            Case "FLAG"
                                indirizzo_str = FLAG_ADDR + numvar
                            Case "INP"
                                indirizzo_str = INP_ADDR + numvar
                            Case "OUT"
                                indirizzo_str = OUT_ADDR + numvar
                            Case "NVDATA"
                                ' NVDATA labels are returned whole, prefix included.
                                indirizzo_str = Index_Var
                            Case Else
                                indirizzo_str = "0"
                        End Select

                    End If

                End If
        End Select

        ' The result is decimal address text, the unchanged label for DATA and NVDATA, or "0" when
        ' nothing matched.
        Return indirizzo_str

    End Function


End Module
