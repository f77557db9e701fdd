' Refreshes the live view of ladder components in a debug form. For each component it reads words
' from the target's memory through ReadAddress, picks out the bit or value the component refers
' to, and stores it in StatoOnline, ValueDataOnline or the ElencoValInpFB and ElencoValOutFB
' lists. CheckCompAddrOnline picks the operand from Strumento, then picks the memory area from the
' operand's first three characters; CheckStatoComp writes the resulting bit into the component and
' into the shared LastStato. Components whose Strumento is outside the handled set just take
' LastStato, so they show whichever component was checked just before them. Whenever a stored
' state or value changes, CompImage is set to Nothing. Option Compare Text makes every =
' comparison and every Select Case on strings here case-insensitive, while Contains, StartsWith
' and IndexOf stay case-sensitive.
Option Compare Text

Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    'Funzione utilizzata per controllare lo status on-line dei comandi di logica
#Region "Subroutine Utilizzate Nella Funzione Di Controllo Stato Componenti"

    ''' <summary>
    ''' Checks a component that has no grid cell: -1 is passed for both r and c, and those values
    ''' reach the 4-cell helpers called below unchanged.
    ''' </summary>
    Public Sub CheckCompAddrOnline(ByVal CompToCheck As StrutturaComponente)
        CheckCompAddrOnline(CompToCheck, -1, -1)
    End Sub

    ''' <summary>
    ''' Runs one pass for most handled Strumento values and two for Strumento 8. Pass 0 sets
    ''' StatoOnline through CheckStatoComp; pass 1 reads the operand in Data(2) and stores its bit
    ''' in ValueDataOnline(2). Strumento 13 parses its own input and output lists and returns early.
    ''' Any Strumento outside 1, 2, 3, 4, 6, 7, 8 and 13 copies LastStato. r and c are only
    ''' forwarded to ImpostaStato_4_Caselle and Copia_4_Caselle.
    ''' </summary>
    Public Sub CheckCompAddrOnline(ByVal CompToCheck As StrutturaComponente, ByVal r As Integer, ByVal c As Integer)
        'Funzione aggiornata per la visualizzazione dei 4 BIT
        'Variabile di appoggio
        Dim IdTimer As Long = 0
        ' Holds the operand text for the current pass. Its first three characters select the
        ' memory area, and the characters after a fixed-length prefix or after Separatore give the
        ' bit or register number.
        Dim OperandoFB As String
        'Modifica 09/03/09
        Dim Out_SS As Boolean

        'Verifica se lo stato era on o off
        SaveStato = False

        'Test se contine un Indirizzo
        'VECCHIO GRUPPO ' 1-AND, 3-NOT, 4-DIS, 5-RIS, 9-FBLink, 10-CMD(Chiamata Funzione),
        'NUOVI GRUPPI 1-Simbolo di Base, 2-Blocco Funzione, 3-Chiamata, 4-Blocco Logico


        If (CompToCheck.Strumento = 1 Or CompToCheck.Strumento = 2 Or CompToCheck.Strumento = 8 Or CompToCheck.Strumento = 7 _
          Or CompToCheck.Strumento = 3 Or CompToCheck.Strumento = 4 Or CompToCheck.Strumento = 6 Or CompToCheck.Strumento = 13) Then
            'Nuovo preparato per 4 Caselle
            'Attiva per le Funzioni su +Linee dei 4 BIT
            Dim Stato_Temp(15) As Boolean

            Dim contVal As Integer
            ' Upper bound of the pass loop. Strumento 8 gives 1, so the loop runs twice; every
            ' other Strumento gives 0 and runs once. This is why the pass-1 branches below always
            ' end up writing index 2 of ValueDataOnline.
            contVal = If(CompToCheck.Strumento = 8, 1, 0)

            'Test per i 4 bit
            For i_ValCt As Integer = 0 To contVal

                'Ottiene l'address della parola da verificare in memoria
                Select Case CompToCheck.Strumento
                    Case 8
                        ' Pass 0 reads the main address in Indirizzo, pass 1 the second operand
                        ' kept in Data(2).
                        OperandoFB = If(i_ValCt = 0, CompToCheck.Indirizzo, CompToCheck.Data(2))

                    ' For functions whose first operand is LABEL no address is taken from Data(0),
                    ' and the operand falls through to the Strumento 6 handling in the final Case
                    ' Else. Otherwise a Data(0) with a known prefix such as INP or FLA is first
                    ' decoded by that prefix branch.
                    Case 6
                        'Modifica per Variabile Ladder Structure
                        If IdFunzioni.ContainsKey(CompToCheck.Indirizzo) AndAlso FunzioniLadder(IdFunzioni(CompToCheck.Indirizzo)).Operandi(0) = "LABEL" Then
                            'L'UNICA variazione è per il label
                            OperandoFB = String.Empty
                        Else

                            OperandoFB = CompToCheck.Data(0)
                        End If

                    ' Multiline blocks: Data(0) lists input operands and Data(1) output operands,
                    ' as text after a colon and then between commas, so "X:A,B," gives A and B.
                    ' Only text followed by a comma is taken, so the last item needs a trailing
                    ' comma. If there is no colon, the text before the first comma is skipped.
                    Case 13
                        'Gestione Elementi Multilinea
                        'Estrae i dati di Input e di output
                        Dim _ValAddr(), _ValOut() As String
                        Dim DatoLet As String
                        Dim Tmp_Log As Long
                        ' Start both lists empty so that Count is 0 before items are appended one
                        ' at a time with Array.Resize.
                        ReDim _ValAddr(0), _ValOut(0)
                        Array.Resize(_ValAddr, 0)
                        Array.Resize(_ValOut, 0)

                        For _itemVal As Integer = 0 To 1
                            Dim ValEI, ValSep As Integer
                            ' ValEI marks the character just before the current item (the colon at
                            ' first, then each comma) and ValSep marks the comma that ends it.
                            ValEI = CompToCheck.Data(_itemVal).IndexOf(":")
                            ValSep = CompToCheck.Data(_itemVal).IndexOf(",")

                            Do While ValSep >= 0
                                'Aggiunto per il supporto del ramo senza vuoto
                                If (Not CompToCheck.Data(_itemVal) = String.Empty) Then

                                    If ValEI >= 0 And ValSep >= 0 Then
                                        'Legge addr e val
                                        If _itemVal = 0 Then
                                            Array.Resize(_ValAddr, _ValAddr.Count + 1)
                                            _ValAddr(_ValAddr.Count - 1) = CompToCheck.Data(_itemVal).Substring(ValEI + 1, ValSep - ValEI - 1)
                                        Else
                                            Array.Resize(_ValOut, _ValOut.Count + 1)
                                            _ValOut(_ValOut.Count - 1) = CompToCheck.Data(_itemVal).Substring(ValEI + 1, ValSep - ValEI - 1)
                                        End If
                                    End If
                                End If

                                ' Move to the next item: the comma just used becomes its start,
                                ' and a missing further comma (-1) ends the loop.
                                ValEI = ValSep
                                ValSep = CompToCheck.Data(_itemVal).IndexOf(",", ValSep + 1)
                            Loop

                            If _itemVal = 0 Then
                                ' Array.Resize keeps the existing entries, so values stored on the
                                ' previous refresh are still there for the Tmp_Log change check.
                                ' Extra entries are dropped when the list gets shorter.
                                Array.Resize(CompToCheck.ElencoValInpFB, _ValAddr.Count)
                            Else
                                Array.Resize(CompToCheck.ElencoValOutFB, _ValOut.Count)
                            End If

                            'Aggiorna I controlli
                            For _addrVal As Integer = 0 To If(_itemVal = 0, CompToCheck.ElencoValInpFB.Count - 1, CompToCheck.ElencoValOutFB.Count - 1)
                                'Cerca l'indirizzo
                                OperandoFB = If(_itemVal = 0, _ValAddr(_addrVal), _ValOut(_addrVal))

                                ' Previous value of this entry, kept as a number so it can be
                                ' compared after the new read; stored entries are decimal text or
                                ' "0" and "1".
                                Tmp_Log = CInt(If(_itemVal = 0, CompToCheck.ElencoValInpFB(_addrVal), CompToCheck.ElencoValOutFB(_addrVal)))

                                'Simile alla gestione della data
                                If OperandoFB.StartsWith("DATA") Then
                                    'Legge come COMUNE
                                    Dim TipoLet As String = "WORD_WIDE"
                                    ' A DATA operand reads a whole word at the address after the
                                    ' first five characters and stores its decimal value, so a
                                    ' reply of "001A" becomes "26". A reply containing "Error"
                                    ' stores "0".
                                    DatoLet = ReadAddress(OperandoFB.Substring(5), TipoLet)

                                    If _itemVal = 0 Then
                                        CompToCheck.ElencoValInpFB(_addrVal) = If(Not DatoLet.Contains("Error"), Convert.ToInt32(DatoLet, 16).ToString, "0")
                                    Else
                                        CompToCheck.ElencoValOutFB(_addrVal) = If(Not DatoLet.Contains("Error"), Convert.ToInt32(DatoLet, 16).ToString, "0")
                                    End If
                                Else
                                    Dim Offset, Was, LenOff As Integer

                                    LenOff = 5
                                    ' Any other operand is treated as a flag bit: the number after
                                    ' the first five characters gives word FLAG_ADDR + n \ 16 and
                                    ' bit n Mod 16. For example, n = 37 reads word FLAG_ADDR + 2
                                    ' and tests bit 5.
                                    Offset = CInt(OperandoFB.Substring(LenOff)) \ 16
                                    DatoLet = ReadAddress((FLAG_ADDR + Offset).ToString, "WORD_WIDE")

                                    Dim StatoLed As Integer
                                    ' An error, or a reply shorter than four hex digits, counts as
                                    ' all bits off.
                                    If DatoLet.Contains("Error") OrElse DatoLet.Length < 4 Then
                                        StatoLed = 0
                                    Else
                                        StatoLed = Convert.ToInt32(DatoLet, 16)
                                    End If

                                    'Serie di Controlli
                                    For j_Index As Integer = 0 To 15
                                        ' Unpack the word into Stato_Temp, one Boolean per bit, so
                                        ' &H0021 sets entries 0 and 5. The whole array is
                                        ' rewritten because the same array is shared by every
                                        ' branch of this method.
                                        Stato_Temp(j_Index) = False
                                        If ((2 ^ (j_Index)) And StatoLed) = 2 ^ j_Index Then
                                            Stato_Temp(j_Index) = True
                                        End If
                                    Next

                                    Was = CInt(OperandoFB.Substring(LenOff))

                                    ' VB Mod keeps the sign of the dividend, so only a negative
                                    ' bit number fails this test, and then the entry keeps its
                                    ' previous value.
                                    If Was Mod 16 >= 0 And Was Mod 16 <= 15 Then
                                        If _itemVal = 0 Then
                                            CompToCheck.ElencoValInpFB(_addrVal) = If(Stato_Temp(Was Mod 16), "1", "0")
                                        Else
                                            CompToCheck.ElencoValOutFB(_addrVal) = If(Stato_Temp(Was Mod 16), "1", "0")
                                        End If
                                    End If
                                End If
                                'Verifica se il Controllo storico non è variato
                                If Not Tmp_Log.ToString = If(_itemVal = 0, CompToCheck.ElencoValInpFB(_addrVal), CompToCheck.ElencoValOutFB(_addrVal)) Then
                                    'Modifica l'immagine.
                                    CompToCheck.CompImage = Nothing
                                End If
                            Next
                        Next

                        'Compone le stringhe dei valori letti
                        CompToCheck.Data(2) = "Val I:"
                        CompToCheck.Data(3) = "Val O:"
                        ' Append each value followed by a comma: inputs 1, 0 and 26 give Data(2) =
                        ' "Val I:1,0,26,". Outputs go to Data(3) after "Val O:" in the same way.
                        For _idVal As Integer = 0 To 1
                            For _posVal As Integer = 0 To If(_idVal = 0, CompToCheck.ElencoValInpFB.Count - 1, CompToCheck.ElencoValOutFB.Count - 1)
                                CompToCheck.Data(2 + _idVal) &= If(_idVal = 0, CompToCheck.ElencoValInpFB(_posVal), CompToCheck.ElencoValOutFB(_posVal)) & ","
                            Next
                        Next

                        ' Passes IdNet when SelectView is 2 and IdFB otherwise, then returns so
                        ' that none of the prefix decoding below runs for this block.
                        Copia_4_Caselle(Variabili_Costanti.SelectView, True, CompToCheck, If(Variabili_Costanti.SelectView = 2, Variabili_Costanti.IdNet, Variabili_Costanti.IdFB), r, c)
                        Exit Sub
                    ' Strumento 1, 2, 3, 4 and 7 check the address held in Indirizzo.
                    Case Else
                        OperandoFB = CompToCheck.Indirizzo
                End Select

                'Lunghezza minima dell'indirizzo
                If (OperandoFB.Length < 3) Then
                    'Allunga l'address della var
                    OperandoFB = "000"
                End If

                Dim Tmp_Str As String
                ' An operand shorter than three characters was padded to "000", which matches no
                ' prefix below and lands in the final Case Else. Matching is case-insensitive both
                ' through ToUpper and through Option Compare Text.
                Tmp_Str = OperandoFB.Substring(0, 3).ToUpper
                Select Case Tmp_Str
                    Case "INP", "OUT"

                        'Ottiene i dati relativi agli Input e agli Output
                        Dim Offset, Was, Mask As Integer

                        Dim DatoLet As String
                        ' The number after Separatore is a bit index across consecutive 16-bit
                        ' words. For example, 18 reads word INP_ADDR + 1 (or OUT_ADDR + 1) and
                        ' tests bit 2. Without a separator IndexOf gives -1, so the whole operand
                        ' goes to CInt, which throws for non-numeric text.
                        Mask = CInt(OperandoFB.Substring(OperandoFB.IndexOf(Variabili_Costanti.Separatore) + 1))

                        Offset = Mask \ 16
                        Was = Mask Mod 16


                        If OperandoFB.Substring(0, 3).ToUpper = "INP" Then
                            DatoLet = ReadAddress((INP_ADDR + Offset).ToString, "WORD_WIDE")
                        Else
                            DatoLet = ReadAddress((OUT_ADDR + Offset).ToString, "WORD_WIDE")
                        End If


                        Dim StatoLed As Integer

                        ' Assigning True to an Integer stores -1, which the next If treats as
                        ' true. The net effect is 0 on an error or a reply under four characters,
                        ' and otherwise the first four hex digits parsed as the word.
                        If DatoLet.Contains("Error") OrElse DatoLet.Length < 4 Then
                            StatoLed = 0
                        Else
                            StatoLed = True
                        End If
                        If StatoLed Then
                            StatoLed = Convert.ToInt32(DatoLet.Substring(0, 4), 16)
                        Else
                            StatoLed = 0
                        End If


                        ' Pass 0 sets StatoOnline through CheckStatoComp, which also applies the
                        ' inversion for Strumento 2 and 4 and updates LastStato. SaveStato keeps
                        ' the old state for the change test.
                        If i_ValCt = 0 Then

                            SaveStato = CompToCheck.StatoOnline
                            ' True when bit Was is set in the word; for example, Was = 3 and a
                            ' word of &H0009 give 8 And 9 = 8.
                            If ((2 ^ (Was)) And StatoLed) = 2 ^ Was Then
                                CheckStatoComp(CompToCheck, True)
                            Else
                                CheckStatoComp(CompToCheck, False)
                            End If

                            'Attiva le Routine di Sblocco
                            'Route via lo status e determina se c'è l'impostazione
                            If StrLadder_4_Caselle(CompToCheck.Strumento) Then
                                'Nel caso di Condizione Verticale, utilizza il Gate in Verticale
                                ImpostaStato_4_Caselle(CompToCheck, r, c)
                            End If

                            'Verifica se il Controllo storico non è variato
                            If Not SaveStato = CompToCheck.StatoOnline Then
                                'Modifica l'immagine.
                                CompToCheck.CompImage = Nothing
                            End If

                        Else
                            'Per Singole Parole 
                            Dim LastStato As Long
                            ' Only Strumento 8 reaches pass 1, so the index expression always
                            ' yields 2 here. The second operand's bit is kept in
                            ' ValueDataOnline(2) and StatoOnline is left alone.
                            LastStato = CompToCheck.ValueDataOnline(If(CompToCheck.Strumento = 8, 2, 0))

                            If ((2 ^ (Was)) And StatoLed) = 2 ^ Was Then
                                CompToCheck.ValueDataOnline(If(CompToCheck.Strumento = 8, 2, 0)) = 1
                            Else
                                CompToCheck.ValueDataOnline(If(CompToCheck.Strumento = 8, 2, 0)) = 0
                            End If

                            'Verifica se il Controllo storico non è variato
                            If Not LastStato = CompToCheck.ValueDataOnline(If(CompToCheck.Strumento = 8, 2, 0)) Then
                                'Modifica l'immagine.
                                CompToCheck.CompImage = Nothing
                            End If

                        End If

                    Case "FLA", "RTF", "SYS"

                        'Ottiene i dati relativi flag
                        Dim Offset, Was, LenOff As Integer
                        Dim DatoLet As String
                        Dim StatoLed As Integer
                        Dim LastVal As Long


                        ' FLA operands carry their number after five characters, RTF and SYS after
                        ' four. FLA and SYS read word base + n \ 16.
                        LenOff = If(OperandoFB.Substring(0, 3).ToUpper = "FLA", 5, 4)
                        Offset = CInt(OperandoFB.Substring(LenOff)) \ 16

                        If OperandoFB.Substring(0, 3).ToUpper = "FLA" Then
                            DatoLet = ReadAddress((FLAG_ADDR + Offset).ToString, "WORD_WIDE")
                        ElseIf OperandoFB.Substring(0, 3).ToUpper = "RTF" Then
                            ' RTF uses the fixed base 1000000 with n \ 8, so each word supplies
                            ' eight flags in its low byte. For n Mod 16 from 8 to 15, the low byte
                            ' is moved up by taking hex digits 2-3 and appending "00", so that
                            ' testing bit n Mod 16 reads it. For example, n = 13 reads word base +
                            ' 1, "12AB" becomes "AB00", and bit 13 of &HAB00 is bit 5 of &HAB.
                            Offset = CInt(OperandoFB.Substring(LenOff)) \ 8
                            DatoLet = ReadAddress((1000000 + Offset).ToString, "WORD_WIDE")
                            Was = CInt(OperandoFB.Substring(LenOff))
                            If Was Mod 16 >= 8 And Was Mod 16 <= 15 Then

                                ' A reply that holds "Error" or is not exactly four characters
                                ' long is left as read, and the general checks below then decide
                                ' its value.
                                If DatoLet.Contains("Error") OrElse DatoLet.Length <> 4 Then
                                Else
                                    'Aggiunge degli zeri alla parola letta che dovrà essere duplice
                                    DatoLet = DatoLet.Substring(2, 2) & "00"
                                End If

                            End If
                        Else
                            DatoLet = ReadAddress((SYS_ADDR + Offset).ToString, "WORD_WIDE")
                        End If


                        ' Same pattern as the INP/OUT branch, except that the whole reply is
                        ' parsed rather than only its first four digits.
                        If DatoLet.Contains("Error") OrElse DatoLet.Length < 4 Then
                            StatoLed = 0
                        Else
                            StatoLed = True
                        End If
                        If StatoLed Then
                            StatoLed = Convert.ToInt32(DatoLet, 16)
                        Else
                            StatoLed = 0
                        End If
                        For j_Index As Integer = 0 To 15
                            Stato_Temp(j_Index) = False
                            If ((2 ^ (j_Index)) And StatoLed) = 2 ^ j_Index Then
                                Stato_Temp(j_Index) = True
                            End If
                        Next

                        If i_ValCt = 0 Then

                            SaveStato = CompToCheck.StatoOnline

                            ' Was is recomputed here because only the RTF path assigned it above;
                            ' pass 0 sets StatoOnline from bit n Mod 16.
                            Was = CInt(OperandoFB.Substring(LenOff))

                            'Verifica se il numero della funzione è compreso fra 0 e 15
                            If ((Was Mod 16 >= 0) And (Was Mod 16 <= 15)) Then
                                CheckStatoComp(CompToCheck, Stato_Temp(Was Mod 16))
                            Else
                                CheckStatoComp(CompToCheck, False)
                            End If

                            'Route via lo status e determina se c'è l'impostazione
                            If StrLadder_4_Caselle(CompToCheck.Strumento) Then
                                'Nel caso di Condizione Verticale, utilizza il Gate in Verticale
                                ImpostaStato_4_Caselle(CompToCheck, r, c)
                            End If

                            'Verifica se il Controllo storico non è variato
                            If Not SaveStato = CompToCheck.StatoOnline Then
                                'Modifica l'immagine.
                                CompToCheck.CompImage = Nothing
                            End If

                        Else

                            'ATTENZIONE SOLO PER I BLOCCHI MAGGIORI DI UNO...
                            LastVal = CompToCheck.ValueDataOnline(If(CompToCheck.Strumento = 8, 2, 0))
                            ' Pass 1 (Strumento 8 only) stores the second operand's flag as 1 or 0
                            ' in ValueDataOnline(2).
                            Was = CInt(OperandoFB.Substring(LenOff))

                            'Verifica se il numero della funzione è compreso fra 0 e 15
                            If ((Was Mod 16 >= 0) And (Was Mod 16 <= 15)) Then
                                CompToCheck.ValueDataOnline(If(CompToCheck.Strumento = 8, 2, 0)) = If(Stato_Temp(Was Mod 16), 1, 0)
                            Else
                                CompToCheck.ValueDataOnline(If(CompToCheck.Strumento = 8, 2, 0)) = 0
                            End If

                            'Verifica se il Controllo storico non è variato
                            If Not LastVal = CompToCheck.ValueDataOnline(If(CompToCheck.Strumento = 8, 2, 0)) Then
                                'Modifica l'immagine.
                                CompToCheck.CompImage = Nothing
                            End If

                        End If

                    Case "TIM", "CNT"
                        'Modifica 09/03/09
                        Out_SS = False
                        'Ottiene i dati relativi dei TImer e dei Counter
                        Dim Offset, Was, NumReg As Integer
                        Dim DatoLet, DatoStato As String

                        Dim StatoLed As Integer

                        Dim Tmp_Log As Long

                        'NUOVO
                        NumReg = CInt(OperandoFB.Substring(OperandoFB.IndexOf(Variabili_Costanti.Separatore) + 1))
                        ' The register number gives the status bit, at word status base + NumReg \
                        ' 16 and bit NumReg Mod 16. It also gives the value word at TIM_ADDR or
                        ' CNT_ADDR + NumReg, one word per register. For example, register 20 reads
                        ' status word base + 1, bit 4, and value word base + 20.
                        Was = NumReg Mod 16
                        Offset = NumReg \ 16

                        If OperandoFB.Substring(0, 3).ToUpper = "TIM" Then
                            DatoStato = ReadAddress((TIMS_STATUS_ADDR + Offset).ToString, "WORD_WIDE")
                            DatoLet = ReadAddress((TIM_ADDR + NumReg).ToString, "WORD_WIDE")

                        Else
                            DatoStato = ReadAddress((CNT_STATUS_ADDR + Offset).ToString, "WORD_WIDE")
                            DatoLet = ReadAddress((CNT_ADDR + NumReg).ToString, "WORD_WIDE")

                        End If

                        If DatoStato.Contains("Error") OrElse DatoStato.Length < 4 Then
                            StatoLed = 0
                        Else
                            StatoLed = True
                        End If
                        If StatoLed Then
                            ' Status word: 0 on an error or short reply, otherwise its first four
                            ' hex digits.
                            StatoLed = Convert.ToInt32(DatoStato.Substring(0, 4), 16)
                        Else
                            StatoLed = 0
                        End If

                        'Ottiene il MICROECONDO Impostato sul Timer
                        Tmp_Log = CompToCheck.ValueDataOnline(3)
                        ' The current timer or counter value goes to ValueDataOnline(3), and an
                        ' error stores 0. With two TIM or CNT operands on Strumento 8, pass 1
                        ' overwrites the value read by pass 0.
                        If DatoLet.Contains("Error") Then
                            CompToCheck.ValueDataOnline(3) = 0
                        Else
                            CompToCheck.ValueDataOnline(3) = Convert.ToInt32(DatoLet, 16)
                        End If
                        'Verifica se è Variato
                        If Not Tmp_Log = CompToCheck.ValueDataOnline(3) Then Out_SS = True

                        'Verifica la presenza dell'indirizzamento indiretto
                        'Modifica 08/03/09
                        If CompToCheck.Data(1).Contains("DATA") Then

                            Dim TmpStr As String

                            ' When Data(1) names a DATA address, the preset is read indirectly
                            ' from the address after its first five characters and kept in
                            ' ValueDataOnline(1). A change also sets Out_SS.
                            TmpStr = "WORD_WIDE"
                            'Ottiene lo stato dello stato valore impostato
                            DatoLet = ReadAddress(CompToCheck.Data(1).Substring(5), TmpStr)
                            'Modifica i valori della parola DataOnline(1)
                            Tmp_Log = CompToCheck.ValueDataOnline(1)
                            If DatoLet.Contains("Error") Then
                                CompToCheck.ValueDataOnline(1) = 0
                            Else
                                CompToCheck.ValueDataOnline(1) = Convert.ToInt32(DatoLet, 16)
                            End If
                            'Verifica se è Variato
                            If Not Tmp_Log = CompToCheck.ValueDataOnline(1) Then Out_SS = True

                        End If

                        For j_Index As Integer = 0 To 15
                            Stato_Temp(j_Index) = False
                            If ((2 ^ (j_Index)) And StatoLed) = 2 ^ j_Index Then
                                Stato_Temp(j_Index) = True
                            End If
                        Next


                        ' In pass 1 StatoOnline is not touched, so there the image is refreshed
                        ' only through Out_SS.
                        SaveStato = CompToCheck.StatoOnline

                        If i_ValCt = 0 Then
                            If Was >= 0 And Was <= 15 Then
                                ' Was comes from NumReg Mod 16, so a non-negative register indexes
                                ' Stato_Temp directly. A negative register fails the range test
                                ' and gives False.
                                CheckStatoComp(CompToCheck, If(Was > 15, Stato_Temp(Was - 16), Stato_Temp(Was)))
                            Else
                                CheckStatoComp(CompToCheck, False)
                            End If

                            LastStato = CompToCheck.StatoOnline

                            'Route via lo status e determina se c'è l'impostazione
                            If StrLadder_4_Caselle(CompToCheck.Strumento) Then
                                'Nel caso di Condizione Verticale, utilizza il Gate in Verticale
                                ImpostaStato_4_Caselle(CompToCheck, r, c)
                            End If
                        Else
                            ' Pass 1 stores the second operand's status bit in ValueDataOnline(2)
                            ' and flags a change through Out_SS, which the test after this block
                            ' turns into an image refresh.
                            Dim LastVal As Long = CompToCheck.ValueDataOnline(2)
                            If Was >= 0 And Was <= 15 Then
                                CompToCheck.ValueDataOnline(2) = If(Stato_Temp(Was), 1, 0)
                            Else
                                CompToCheck.ValueDataOnline(2) = 0
                            End If
                            If Not LastVal = CompToCheck.ValueDataOnline(2) Then Out_SS = True
                        End If

                        'Verifica se il Controllo storico non è variato
                        If (SaveStato = CompToCheck.StatoOnline) And Not Out_SS Then
                        Else
                            'Modifica l'immagine.
                            CompToCheck.CompImage = Nothing
                        End If

                    Case "KEY"

                        'Ottiene i dati relativi ai Tasti
                        Dim Offset, Was As Integer
                        Dim DatoLet As String

                        ' ShiftN is the highest key number read from KeyReg: 16 when Terminale.Key
                        ' is empty, otherwise 15. Higher key numbers are taken from StatoLed.
                        Dim StatoLed, KeyReg, ShiftN As Integer


                        'Modifica 19/08/2009
                        ShiftN = If(Terminale.Key.Count = 0, 16, 15)


                        'Legge gli Stati della parola dei tasti
                        DatoLet = ReadAddress(If(Terminale.Microprocessore.Contains("ARM"), 4, KEYS_ADDR).ToString, "LONG_WIDE")
                        ' The key state is one 32-bit read (eight hex digits), from fixed address
                        ' 4 on ARM targets and from KEYS_ADDR otherwise, split into two 16-bit
                        ' halves. On an interpreted ladder without ARM, the low half is StatoLed
                        ' and the high half is KeyReg; in every other case the halves swap. An
                        ' error or a short reply clears both.
                        If DatoLet.Contains("Error") OrElse DatoLet.Length < 8 Then
                            StatoLed = 0
                            KeyReg = 0

                        ElseIf Terminale.LadderInterpretato And (Not Terminale.Microprocessore.Contains("ARM")) Then
                            StatoLed = Convert.ToInt32(DatoLet.Substring(4, 4), 16)
                            KeyReg = Convert.ToInt32(DatoLet.Substring(0, 4), 16)
                        Else
                            StatoLed = Convert.ToInt32(DatoLet.Substring(0, 4), 16)
                            KeyReg = Convert.ToInt32(DatoLet.Substring(4, 4), 16)
                        End If


                        ' The two digits at position 4 are the key number. Above ShiftN, the bit
                        ' is counted from 16 in StatoLed; otherwise it is counted in KeyReg from 0
                        ' on an interpreted ladder and from 1 on other ladders. With ShiftN 15 and
                        ' a non-interpreted ladder, key 03 tests KeyReg bit 2 and key 18 tests
                        ' StatoLed bit 2. Operands shorter than six characters make Substring
                        ' throw.
                        If CInt(OperandoFB.Substring(4, 2)) > ShiftN Then
                            Offset = StatoLed
                            Was = 16
                        Else
                            Offset = KeyReg
                            Was = If(Terminale.LadderInterpretato, 0, 1)
                        End If


                        ' From here Offset holds the chosen 16-bit word, not an address, and Was
                        ' holds the number subtracted from the key number to get the bit.
                        For j_index As Integer = 0 To 15
                            Stato_Temp(j_index) = False
                            If ((2 ^ (j_index)) And Offset) = 2 ^ j_index Then
                                Stato_Temp(j_index) = True
                            End If
                        Next

                        ' A bit outside 0 to 15, such as key 00 with base 1, gives False. Pass 1
                        ' stores the bit in ValueDataOnline(2), which is Strumento 8's second
                        ' operand slot.
                        If i_ValCt = 0 Then
                            SaveStato = CompToCheck.StatoOnline
                            Was = CInt(OperandoFB.Substring(4, 2)) - Was
                            'Verifica se il numero della funzione è compreso fra 0 e 15
                            If ((Was >= 0) And (Was <= 15)) Then
                                CheckStatoComp(CompToCheck, Stato_Temp(Was))
                            Else
                                CheckStatoComp(CompToCheck, False)
                            End If

                            'Route via lo status e determina se c'è l'impostazione
                            If StrLadder_4_Caselle(CompToCheck.Strumento) Then
                                'Nel caso di Condizione Verticale, utilizza il Gate in Verticale
                                ImpostaStato_4_Caselle(CompToCheck, r, c)
                            End If

                            'Verifica se il Controllo storico non è variato
                            If Not SaveStato = CompToCheck.StatoOnline Then
                                'Modifica l'immagine.
                                CompToCheck.CompImage = Nothing
                            End If
                        Else

                            'ATTENZIONE SOLO PER I BLOCCHI MAGGIORI DI UNO...
                            Dim LastStato As Long = CompToCheck.ValueDataOnline(2)
                            Was = CInt(OperandoFB.Substring(4, 2)) - Was

                            'Verifica se il numero della funzione è compreso fra 0 e 15
                            If ((Was >= 0) And (Was <= 15)) Then
                                CompToCheck.ValueDataOnline(2) = If(Stato_Temp(Was), 1, 0)
                            Else
                                CompToCheck.ValueDataOnline(2) = 0
                            End If

                            'Verifica se il Controllo storico non è variato
                            If LastStato = CompToCheck.ValueDataOnline(2) Then
                            Else
                                'Modifica l'immagine.
                                CompToCheck.CompImage = Nothing
                            End If

                        End If

                    Case "LED"

                        'Ottiene i dati relativi ai Led
                        Dim Was As Integer
                        Dim DatoLet As String

                        Dim StatoLed As Integer


                        'Legge gli Stati della parola dei led
                        ' Modifica 09/03/09 Fix per KS680
                        If Terminale.Nome.ToUpper = "KS_680" Then
                            ' One specific terminal name (compared case-insensitively) reads the
                            ' fixed word at address "2" instead of LEDS_ADDR.
                            DatoLet = ReadAddress("2", "WORD_WIDE")
                        Else
                            DatoLet = ReadAddress(LEDS_ADDR.ToString, "WORD_WIDE")
                        End If

                        If DatoLet.Contains("Error") OrElse DatoLet.Length < 4 Then
                            StatoLed = 0
                        Else
                            StatoLed = True
                        End If
                        If StatoLed Then
                            ' Parsed only when the reply has no "Error" and at least four
                            ' characters; otherwise all LEDs read as off.
                            StatoLed = Convert.ToInt32(DatoLet, 16)
                        Else
                            StatoLed = 0
                        End If

                        For j_index As Integer = 0 To 15
                            Stato_Temp(j_index) = False
                            If ((2 ^ (j_index)) And StatoLed) = 2 ^ j_index Then
                                Stato_Temp(j_index) = True
                            End If
                        Next

                        SaveStato = CompToCheck.StatoOnline
                        ' Both the old state and the old ValueDataOnline(2) are kept, so the final
                        ' test catches a change made by either pass.
                        Dim LastVal As Long = CompToCheck.ValueDataOnline(2)

                        ' LED numbers start at 1, except on ARM targets where they start at 0. LED
                        ' 05 tests bit 4 without ARM and bit 5 with it.
                        Was = CInt(OperandoFB.Substring(4, 2)) - If(Terminale.Microprocessore.Contains("ARM"), 0, 1)
                        If i_ValCt = 0 Then
                            'Verifica se il numero della funzione è compreso fra 0 e 15
                            If ((Was >= 0) And (Was <= 15)) Then
                                CheckStatoComp(CompToCheck, Stato_Temp(Was))
                            Else
                                CheckStatoComp(CompToCheck, False)
                            End If

                            'Route via lo status e determina se c'è l'impostazione
                            If StrLadder_4_Caselle(CompToCheck.Strumento) Then
                                'Nel caso di Condizione Verticale, utilizza il Gate in Verticale
                                ImpostaStato_4_Caselle(CompToCheck, r, c)
                            End If
                        ElseIf ((Was >= 0) And (Was <= 15)) Then
                            CompToCheck.ValueDataOnline(2) = If(Stato_Temp(Was), 1, 0)
                        Else
                            CompToCheck.ValueDataOnline(2) = 0
                        End If

                        'Verifica se il Controllo storico non è variato
                        If SaveStato = CompToCheck.StatoOnline AndAlso LastVal = CompToCheck.ValueDataOnline(2) Then
                        Else
                            'Modifica l'immagine.
                            CompToCheck.CompImage = Nothing
                        End If

                    Case Else
                        Select Case CompToCheck.Strumento
                            ' Function blocks: unconditional blocks, END and any address
                            ' containing SBR are always shown active. A block with CasellaFunzione
                            ' = 1 is also set active and copied into the 4-cell view. Otherwise
                            ' StatoOnline keeps whatever value it had before.
                            Case 6
                                'Modifica 30/10/2008
                                Dim DatoLet As String
                                Dim Tmp_Log As Long

                                SaveStato = CompToCheck.StatoOnline

                                'Gestisce il cambio di pagina
                                If CompToCheck.Incondizionato Or CompToCheck.Indirizzo = "END" Or CompToCheck.Indirizzo.Contains("SBR") Then
                                    CompToCheck.StatoOnline = True
                                Else
                                    If CompToCheck.CasellaFunzione = 1 Then
                                        CompToCheck.StatoOnline = True
                                        'Fix per Gestione Mod 
                                        Copia_4_Caselle(Variabili_Costanti.SelectView, True, CompToCheck, If(Variabili_Costanti.SelectView = 2, Variabili_Costanti.IdNet, Variabili_Costanti.IdFB), r, c)
                                    End If
                                End If

                                'Verifica se il Controllo storico non è variato
                                If SaveStato = CompToCheck.StatoOnline Then
                                Else
                                    'Modifica l'immagine.
                                    CompToCheck.CompImage = Nothing
                                End If
                                Dim _ErrRead As Boolean
                                Dim _AddrR As String

                                ' For a known function, reads each of its first Num_Dati operands,
                                ' at most four, whose text contains DATA, TIMER or COUNTER. The
                                ' width is LONG_WIDE for functions flagged DATALong and for the
                                ' second operand of WTOL, and WORD_WIDE otherwise. _ErrRead is set
                                ' when any value differs from the previous refresh, and then the
                                ' image is cleared.
                                If IdFunzioni.ContainsKey(CompToCheck.Indirizzo) Then
                                    _ErrRead = False
                                    For _rRead As Integer = 0 To 3
                                        If FunzioniLadder(IdFunzioni(CompToCheck.Indirizzo)).Num_Dati >= _rRead + 1 Then
                                            'Controlla che non sia un Indirizzo della rampa
                                            If CompToCheck.Data(_rRead).Contains("DATA") OrElse CompToCheck.Data(_rRead).Contains("TIMER") OrElse CompToCheck.Data(_rRead).Contains("COUNTER") Then
                                                Dim _DTtype As String = "WORD_WIDE"
                                                If FunzioniLadder(IdFunzioni(CompToCheck.Indirizzo)).DATALong Or (CompToCheck.Indirizzo = "WTOL" And _rRead = 1) Then _DTtype = "LONG_WIDE"

                                                ' CheckIdVarFromAddress turns the operand text into
                                                ' the address passed to ReadAddress. The reply is
                                                ' parsed with ToInt64, which keeps 8-digit LONG_WIDE
                                                ' replies positive.
                                                _AddrR = CheckIdVarFromAddress(CompToCheck.Data(_rRead))
                                                DatoLet = ReadAddress(_AddrR, _DTtype)

                                                'Modifica i valori della parola DataOnline(x)
                                                Tmp_Log = CompToCheck.ValueDataOnline(_rRead)
                                                If DatoLet.Contains("Error") Then
                                                    CompToCheck.ValueDataOnline(_rRead) = 0
                                                Else
                                                    CompToCheck.ValueDataOnline(_rRead) = System.Convert.ToInt64(DatoLet, 16)
                                                End If
                                                'Verifica se è Variato
                                                If Not Tmp_Log = CompToCheck.ValueDataOnline(_rRead) Then _ErrRead = True
                                            End If
                                        End If
                                    Next
                                    If _ErrRead Then
                                        CompToCheck.CompImage = Nothing
                                    End If
                                End If
                            ' Other components: only operands starting with DAT (any case) are
                            ' handled, and any other prefix leaves the component unchanged.
                            Case Else
                                'Modifica 08/03/09
                                'Expander per i dati ed eccezioni
                                'DAT
                                'Controlla se è una Variabile
                                If OperandoFB.Substring(0, 3).ToUpper = "DAT" Then
                                    Dim DatoLet As String
                                    Dim Was As Integer
                                    Dim Tmp_Log As Long

                                    ' The word at the address after the first five characters
                                    ' supplies the bits. As above, an error or short reply gives 0
                                    ' through the True-as-minus-one check.
                                    DatoLet = ReadAddress(OperandoFB.Substring(5), "WORD_WIDE")
                                    If DatoLet.Contains("Error") OrElse DatoLet.Length < 4 Then
                                        Was = 0
                                    Else
                                        Was = True
                                    End If
                                    If Was Then
                                        Was = Convert.ToInt32(DatoLet, 16)
                                    Else
                                        Was = 0
                                    End If

                                    For j_index As Integer = 0 To 15
                                        Stato_Temp(j_index) = False
                                        If ((2 ^ (j_index)) And Was) = 2 ^ j_index Then
                                            Stato_Temp(j_index) = True
                                        End If
                                    Next

                                    SaveStato = CompToCheck.StatoOnline

                                    ' TmpR is the bit to test. If Data(1) starts with DATA and the
                                    ' separator, the bit is indirect: the word at that address is
                                    ' read, stored in ValueDataOnline(1), and its value used as
                                    ' the bit, so a reply of "0007" tests bit 7. Otherwise Data(1)
                                    ' itself is converted to the bit number, which throws for
                                    ' non-numeric text.
                                    Dim TmpR As Integer
                                    'Controlla se esiste un indirizzamento indiretto
                                    'Modifica 08/03/09
                                    If CompToCheck.Data(1).StartsWith("DATA" & Separatore) Then
                                        'Ottiene lo stato dello stato valore impostato
                                        'Modifica i valori della parola DataOnline(1)
                                        Tmp_Log = CompToCheck.ValueDataOnline(1)
                                        DatoLet = ReadAddress(CompToCheck.Data(1).Substring(5), "WORD_WIDE")
                                        If DatoLet.Contains("Error") OrElse DatoLet.Length < 4 Then
                                            CompToCheck.ValueDataOnline(1) = 0
                                        Else
                                            CompToCheck.ValueDataOnline(1) = Convert.ToInt32(DatoLet, 16)
                                        End If
                                        'Verifica se è Variato
                                        If Not Tmp_Log = CompToCheck.ValueDataOnline(1) Then CompToCheck.CompImage = Nothing
                                        TmpR = CompToCheck.ValueDataOnline(1)
                                    Else
                                        'Immissione Diretta del Bit
                                        TmpR = CompToCheck.Data(1)
                                    End If

                                    'Verifica se il numero della funzione è compreso fra 0 e 15
                                    If ((TmpR >= 0) And (TmpR <= 15)) Then
                                        ' An out-of-range bit number, whether direct or read
                                        ' indirectly, gives False instead of indexing past
                                        ' Stato_Temp.
                                        CheckStatoComp(CompToCheck, Stato_Temp(TmpR))
                                    Else
                                        CheckStatoComp(CompToCheck, False)
                                    End If

                                    'Verifica se il Controllo storico non è variato
                                    If SaveStato = CompToCheck.StatoOnline Then
                                    Else
                                        'Modifica l'immagine.
                                        CompToCheck.CompImage = Nothing
                                    End If
                                End If
                        End Select

                End Select

            Next

        Else
            'Stato in Azioni Multilinea

            SaveStato = CompToCheck.StatoOnline
            ' Components outside the handled Strumento set take the state left in LastStato by the
            ' most recent CheckStatoComp call or TIM/CNT pass 0. Their display therefore depends
            ' on which component the caller checked immediately before.
            CompToCheck.StatoOnline = LastStato
            'Verifica se il Controllo storico non è variato
            If Not SaveStato = CompToCheck.StatoOnline Then
                'Modifica l'immagine.
                CompToCheck.CompImage = Nothing
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the raw bit as 1 or 0 to ValueDataOnline(0) and sets StatoOnline, inverted for
    ''' Strumento 2 and 4. LastStato always mirrors the StatoOnline just written. For example,
    ''' Strumento 4 with the bit set gives ValueDataOnline(0) = 1 and StatoOnline False.
    ''' </summary>
    Private Sub CheckStatoComp(ByVal CompToCheck As StrutturaComponente, ByVal FlgStato As Boolean)
        'Ottiene lo stato di un qualunque componente
        Select Case CompToCheck.Strumento
            Case 8
                CompToCheck.ValueDataOnline(0) = (If(FlgStato, 1, 0))
                CompToCheck.StatoOnline = FlgStato
                LastStato = FlgStato
            ' For these two, StatoOnline and LastStato are the inverse of the bit, while
            ' ValueDataOnline(0) still holds the bit itself.
            Case 2, 4
                CompToCheck.ValueDataOnline(0) = (If(FlgStato, 1, 0))
                CompToCheck.StatoOnline = Not FlgStato
                LastStato = Not FlgStato
            Case Else
                CompToCheck.ValueDataOnline(0) = (If(FlgStato, 1, 0))
                CompToCheck.StatoOnline = FlgStato
                LastStato = FlgStato
        End Select
    End Sub


#End Region


End Class
