' Keeps ladder components bound to the right operand addresses, and builds the operand table those
' bindings refer to. InizializzaOperandi rebuilds the shared ElencoOperandi list and its two
' lookups from the current Terminale description: IdOperandi maps an address to its list index,
' and IdSimbolico maps an index to its symbol. It must run before any lookup by address.
' AggiornaSimboliciComponente compares each operand a component uses with the saved copy
' SaveElencoOperandi. When the symbolic name that used to sit on an address now sits on another
' one, the component moves to that address, subject to per-tool type checks. Option Compare Text
' makes the = and <> string comparisons here case-insensitive, but StartsWith, Contains and
' dictionary keys are not affected by it.
Option Compare Text

Partial Module Funzioni_Programma

    ''' <summary>
    ''' Makes a component follow its symbolic names after symbols have been moved between addresses.
    ''' n, r and c are only passed on to the correction and validation helpers, which need them to
    ''' locate the component.
    ''' </summary>
    Public Sub AggiornaSimboliciComponente(ByVal CompToUpdate As StrutturaComponente,
      ByVal n As Integer, ByVal r As Integer, ByVal c As Integer)
        With CompToUpdate
            ' Only tools 1 to 4, 6 to 8 and 13 are handled; any other Strumento leaves the
            ' component untouched.
            Select Case .Strumento
                Case 1 To 4, 6 To 8, 13
                    Dim i As Integer
                    ' SIMBOLICO INDIRIZZO PULSANTE
                    For i = 0 To 4
                        ' Pass i = 0 works on the main address .Indirizzo; passes 1 to 4 work on
                        ' .Data(0) to .Data(3).
                        If i = 0 Then
                            Dim strSymbol As String = .Indirizzo
                            If .Indirizzo <> String.Empty AndAlso IdOperandi.ContainsKey(.Indirizzo) Then
                                ' The old symbol is read from the saved copy at the same index
                                ' IdOperandi gives for the live list, so SaveElencoOperandi must
                                ' have the same order as ElencoOperandi.
                                Dim strSymbolNew As String = SaveElencoOperandi(IdOperandi(.Indirizzo)).Simbolico
                                ' Acts only when the address had a symbol before and that symbol
                                ' has since changed or been cleared. A case-only change counts as
                                ' equal under Option Compare Text.
                                If strSymbolNew <> String.Empty And strSymbolNew <> ElencoOperandi(IdOperandi(.Indirizzo)).Simbolico Then
                                    ' Linear search for the address that now carries the old
                                    ' symbol; the first match wins because of Exit For.
                                    For j As Integer = 0 To ElencoOperandi.Count - 1
                                        If strSymbolNew = ElencoOperandi(j).Simbolico Then
                                            Select Case .Strumento
                                                ' Tools 6 and 13 never have their main address
                                                ' rebound, though their Data slots are still
                                                ' processed below.
                                                Case 6, 13
                                                Case 7, 8
                                                    ' A timer or counter only moves to an address of its
                                                    ' own kind. With Separatore "_", tool 7 accepts
                                                    ' "TIM_03" but rejects "TIMER_03", because that
                                                    ' starts with "TIME" and not "TIM_".
                                                    If ElencoOperandi(j).Indirizzo.Length > 4 AndAlso IdOperandi.ContainsKey(ElencoOperandi(j).Indirizzo) AndAlso
                                                      ElencoOperandi(j).Indirizzo.StartsWith(If(.Strumento = 7, "TIM", "CNT") & Separatore) Then
                                                        .Indirizzo = ElencoOperandi(j).Indirizzo
                                                        .Commento = ElencoOperandi(j).Commento
                                                        ' After the address changes, CorreggiTimCnt is
                                                        ' called with the component's position so the rest
                                                        ' of the timer or counter can be realigned.
                                                        CorreggiTimCnt(n, r, c)
                                                    End If
                                                Case Else
                                                    .Indirizzo = ElencoOperandi(j).Indirizzo
                                                    .Commento = ElencoOperandi(j).Commento
                                                    ' Tools 1 to 4 accept any address holding the old
                                                    ' symbol and then call CorreggiContattiLadderFlash.
                                                    CorreggiContattiLadderFlash(n, r, c)
                                            End Select
                                            Exit For
                                        End If
                                    Next
                                End If
                                ' For timers and counters, Data(0) is refreshed with the symbol
                                ' and comment of the current main address, even when nothing was
                                ' rebound. Data(0) then holds a symbolic name, so pass i = 1 only
                                ' acts on it if that name is also an address key.
                                If .Strumento = 7 Or .Strumento = 8 Then
                                    .Data(0) = ElencoOperandi(IdOperandi(.Indirizzo)).Simbolico
                                    .Commento = ElencoOperandi(IdOperandi(.Indirizzo)).Commento
                                End If
                            End If
                        Else
                            ' SIMBOLICO SUL DATA(I-1)
                            Dim strSymbol As String = .Data(i - 1)
                            If .Data(i - 1) <> String.Empty AndAlso IdOperandi.ContainsKey(.Data(i - 1)) Then
                                Dim strSymbolNew As String = SaveElencoOperandi(IdOperandi(.Data(i - 1))).Simbolico
                                If strSymbolNew <> String.Empty And strSymbolNew <> ElencoOperandi(IdOperandi(.Data(i - 1))).Simbolico Then
                                    For j As Integer = 0 To ElencoOperandi.Count - 1
                                        If strSymbolNew = ElencoOperandi(j).Simbolico Then
                                            ' The new address is written first. The checks below
                                            ' then restore strSymbol if it does not fit the slot;
                                            ' despite its name, strSymbol holds the previous
                                            ' address.
                                            .Data(i - 1) = ElencoOperandi(j).Indirizzo
                                            Select Case .Strumento
                                                Case 6
                                                    ' Tool 6 delegates the validity of slot i - 1 to
                                                    ' ControllaOperandiFunzione.
                                                    If Not ControllaOperandiFunzione(n, r, c, i - 1) Then .Data(i - 1) = strSymbol
                                                Case 7, 8
                                                    ' For tools 7 and 8, Data(1) must stay a DATA
                                                    ' address. Data(2) of a counter must start with an
                                                    ' allowed prefix, while a timer's Data(2) takes any
                                                    ' address. Data(0) and Data(3) always revert.
                                                    Select Case i
                                                        Case 2
                                                            If Not .Data(i - 1).StartsWith("DATA") Then .Data(i - 1) = strSymbol
                                                        Case 3
                                                            If .Strumento = 8 Then
                                                                Dim strAlso As String = "INP+FLAG+KEY+SYS+LED+BLINK"
                                                                ' Only the first three characters are looked up in
                                                                ' the list. "FLAG_05" gives "FLA" and "BLINK_01"
                                                                ' gives "BLI", so both pass; "OUT_02" gives "OUT",
                                                                ' which is not found, so the old address returns.
                                                                If Not strAlso.Contains(.Data(i - 1).Substring(0, 3)) Then .Data(i - 1) = strSymbol
                                                            End If
                                                        Case Else
                                                            .Data(i - 1) = strSymbol
                                                    End Select
                                                    ' Runs after every rebound slot of a timer or
                                                    ' counter, whether or not the new address was kept.
                                                    CorreggiTimCnt(n, r, c)
                                                Case 13
                                                    ' Tool 13 keeps a slot that held a DATA or FLAG
                                                    ' address of the same kind; slots holding other
                                                    ' kinds accept any address.
                                                    If strSymbol.StartsWith("DATA") AndAlso Not .Data(i - 1).StartsWith("DATA") Then .Data(i - 1) = strSymbol
                                                    If strSymbol.StartsWith("FLAG") AndAlso Not .Data(i - 1).StartsWith("FLAG") Then .Data(i - 1) = strSymbol
                                                Case Else
                                                    ' Tools 1 to 4 type-check only slots that held a
                                                    ' DATA address.
                                                    If strSymbol.StartsWith("DATA") AndAlso Not .Data(i - 1).StartsWith("DATA") Then .Data(i - 1) = strSymbol
                                            End Select
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    Next
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the operand table from scratch in a fixed group order: DATA, FLAG, SYS, KEY,
    ''' LED/BLINK, INP, OUT, TIM/TIMER, CNT/COUNTER, FRZ, RTF, NVDATA. It also sets the per-group
    ''' counts and the week-program and log limits. Only KEY, LED and BLINK entries get a symbolic
    ''' name here.
    ''' </summary>
    Public Sub InizializzaOperandi()
        Dim x2 As Integer
        Dim strNum As String = String.Empty

        Dim i As Integer
        Dim str As String
        Dim linea As Integer
        Dim pos As Integer
        Dim numOper As Integer

        ' x2 is the running index. Each Add to ElencoOperandi is paired with IdOperandi and
        ' IdSimbolico entries at x2, which keeps the three structures aligned. Appending in any
        ' other way would break lookups.
        x2 = 0
        ElencoOperandi = New List(Of StrutturaOperandi)
        ElencoOperandi.Clear()
        ElencoBIT_DATA = New Dictionary(Of String, List(Of StrutturaOperandi))
        ElencoBIT_DATA.Clear()
        IdOperandi = New Dictionary(Of String, Integer)
        IdSimbolico = New Dictionary(Of Integer, String)

        ' The separator goes into every generated address, while the range strings parsed below
        ' always use "_".
        Separatore = If(Terminale.LadderInterpretato, ".", "_")

        ' DATA
        If Terminale.Data = "NONE" Then
            NumDATA = 0
        Else
            ' The count is the highest index plus one. "..DATA_99" gives 99 + 1 = 100 entries,
            ' DATA_00 to DATA_99. Padding applies only below 10, so index 100 becomes DATA_100. A
            ' non-numeric suffix makes Convert.ToInt32 throw.
            NumDATA = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.IndexOf("..DATA_") + 7)) + 1
            For i = 0 To NumDATA - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())                      ' Preparazione nuovo elemento
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "DATA" + Separatore + strNum ' Assegnazione operando
                ' Dictionary.Add throws on a duplicate key, so every address must be unique across
                ' all groups.
                IdOperandi.Add("DATA" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
            ' Seven extra entries, DATA_10000 to DATA_10006, are appended after the normal range.
            If Terminale.Opzioni(11) Then ' dev'essere riconosciuto anche il DATA_10000
                i = 10000
                Do
                    strNum = i.ToString()
                    ElencoOperandi.Add(New StrutturaOperandi())                  ' Preparazione nuovo elemento
                    ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "DATA" + Separatore + strNum       ' Assegnazione operando
                    IdOperandi.Add("DATA" + Separatore + strNum, x2)
                    IdSimbolico.Add(x2, String.Empty)
                    x2 += 1
                    i += 1
                Loop While i <= 10006
                ' NumDATA counts entries, so with this option it is no longer the highest index
                ' plus one.
                NumDATA += 7
            End If
        End If

        ' FLAG
        If Terminale.Flags = "NONE" Then
            NumFLAG = 0
        Else
            ' Same parsing as DATA, with "..FLAG_" being seven characters long.
            NumFLAG = Convert.ToInt32(Terminale.Flags.Substring(Terminale.Flags.IndexOf("..FLAG_") + 7)) + 1
            For i = 0 To NumFLAG - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())                      ' Preparazione nuovo elemento
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "FLAG" + Separatore + strNum ' Assegnazione operando
                IdOperandi.Add("FLAG" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If

        ' SYS
        If Terminale.SysFlag = "NONE" Then
            NumSYS = 0
        Else
            ' "..SYS_" is six characters, hence + 6.
            NumSYS = Convert.ToInt32(Terminale.SysFlag.Substring(Terminale.SysFlag.IndexOf("..SYS_") + 6)) + 1
            For i = 0 To NumSYS - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())                    ' Preparazione nuovo elemento
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "SYS" + Separatore + strNum ' Assegnazione operando
                IdOperandi.Add("SYS" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If

        ' KEY
        ' LED
        If Not Terminale.Plc Then
            ' Without a PLC no KEY or LED entries exist.
            NumKEY = 0
            NumLED = 0
        Else
            ' A graphic display with no key list gets 24 generated keys, KEY_01 to KEY_24. This
            ' group is numbered from 1, unlike the groups numbered from 0.
            If Terminale.Key.Count = 0 And Terminale.Display.ToUpper() = "GRAPHIC" Then
                NumKEY = 24
                For i = 1 To NumKEY
                    ElencoOperandi.Add(New StrutturaOperandi())                       ' Preparazione nuovo elemento
                    ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "KEY" + Separatore + i.ToString().PadLeft(2, "0"c) ' Assegnazione operando
                    ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = String.Empty
                    IdOperandi.Add("KEY" + Separatore + i.ToString().PadLeft(2, "0"c), x2)
                    IdSimbolico.Add(x2, String.Empty)
                    x2 += 1
                Next
            Else
                NumKEY = Terminale.Key.Count
                For i = 0 To NumKEY - 1
                    ElencoOperandi.Add(New StrutturaOperandi())                    ' Preparazione nuovo elemento
                    ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = Terminale.Key(i).Operando
                    ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = Terminale.Key(i).Simbolico
                    IdOperandi.Add(Terminale.Key(i).Operando, x2)
                    ' IdSimbolico stores the key symbol in upper case, while ElencoOperandi keeps
                    ' the original case.
                    IdSimbolico.Add(x2, Terminale.Key(i).Simbolico.ToUpper())
                    x2 += 1
                Next
            End If

            NumLED = 0
            ' Leds is a comma-separated list, and only names followed by a comma are counted.
            ' "RUN,ERR," gives LED_01 "LED RUN", BLINK_01 "BLI RUN", LED_02 and BLINK_02, so
            ' NumLED is 2. Text after the last comma is ignored.
            If Terminale.Leds <> "NO" Then
                pos = 0
                numOper = 1
                Do
                    linea = Terminale.Leds.IndexOf(",", pos)
                    If linea >= 0 Then
                        str = String.Empty
                        NumLED += 1
                        ' Under Opzioni(3) or that terminal name, the 16th LED is numbered "00"
                        ' and labelled "F_16" instead of using its list text.
                        If (Terminale.Opzioni(3) OrElse Terminale.Nome.ToUpper() = "KS_667") And numOper = 16 Then
                            strNum = "00"
                            str = "F_16"
                        Else
                            strNum = If(numOper < 10, "0" + numOper.ToString(), numOper.ToString())
                            str = Terminale.Leds.Substring(pos, linea - pos)
                        End If
                        ' Led
                        ElencoOperandi.Add(New StrutturaOperandi())                        ' Preparazione nuovo elemento
                        ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "LED" + Separatore + strNum ' Assegnazione operando
                        ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = "LED " + str
                        IdOperandi.Add("LED" + Separatore + strNum, x2)
                        IdSimbolico.Add(x2, "LED " + str)
                        x2 += 1
                        ' Blink
                        ElencoOperandi.Add(New StrutturaOperandi())                        ' Preparazione nuovo elemento
                        ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "BLINK" + Separatore + strNum ' Assegnazione operando
                        ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = "BLI " + str
                        IdOperandi.Add("BLINK" + Separatore + strNum, x2)
                        IdSimbolico.Add(x2, "BLI " + str)
                        x2 += 1
                        pos = linea + 1
                        numOper += 1
                    End If
                Loop While linea >= 0
            End If
        End If

        ' INP
        If Terminale.Inputs = "NONE" Then
            NumINP = 0
        Else
            NumINP = Convert.ToInt32(Terminale.Inputs.Substring(Terminale.Inputs.IndexOf("..INP_") + 6)) + 1
            For i = 0 To NumINP - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "INP" + Separatore + strNum
                IdOperandi.Add("INP" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If

        ' OUT
        If Terminale.Outputs = "NONE" Then
            NumOUT = 0
        Else
            NumOUT = Convert.ToInt32(Terminale.Outputs.Substring(Terminale.Outputs.IndexOf("..OUT_") + 6)) + 1
            For i = 0 To NumOUT - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "OUT" + Separatore + strNum
                IdOperandi.Add("OUT" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If

        ' TIM
        If Terminale.Timers = "NONE" Then
            NumTIM = 0
        Else
            NumTIM = Convert.ToInt32(Terminale.Timers.Substring(Terminale.Timers.IndexOf("..TIM_") + 6)) + 1
            ' Each timer creates two entries, TIM and TIMER, with the same number. NumTIM counts
            ' timers, so 4 timers add 8 entries.
            For i = 0 To NumTIM - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "TIM" + Separatore + strNum
                IdOperandi.Add("TIM" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "TIMER" + Separatore + strNum
                IdOperandi.Add("TIMER" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If

        ' CNT
        If Terminale.Counters = "NONE" Then
            NumCNT = 0
        Else
            NumCNT = Convert.ToInt32(Terminale.Counters.Substring(Terminale.Counters.IndexOf("..CNT_") + 6)) + 1
            ' Same pairing for counters: CNT and COUNTER per index.
            For i = 0 To NumCNT - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "CNT" + Separatore + strNum
                IdOperandi.Add("CNT" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "COUNTER" + Separatore + strNum
                IdOperandi.Add("COUNTER" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If

        ' FRZ
        If Terminale.Timers = "NONE" Then
            ' FRZ has no range of its own; its count comes from the Timers range, one FRZ per
            ' timer.
            NumFRZ = 0
        Else
            NumFRZ = Convert.ToInt32(Terminale.Timers.Substring(Terminale.Timers.IndexOf("..TIM_") + 6)) + 1
            For i = 0 To NumFRZ - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "FRZ" + Separatore + strNum
                IdOperandi.Add("FRZ" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If

        'RTF SIMBOLICI ======================================
        If Not Terminale.Plc Or Not Terminale.CanOpen Then
            ' RTF entries exist only for a PLC with CanOpen, always 1536 of them.
            NumRTF = 0
        Else
            NumRTF = 1536
            For i = 0 To NumRTF - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "RTF" + Separatore + strNum
                IdOperandi.Add("RTF" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If
        'RTF SIMBOLICI ======================================

        If Not Terminale.Plc Or Not Terminale.Microprocessore.Contains("ARM,SERIES") Then
            NumNVDATA = 0
        Else
            ' NVDATA exists only on a PLC with an ARM series processor: 42 entries for SERIES_100,
            ' 2048 otherwise.
            If Terminale.Microprocessore.Contains("ARM,SERIES_100") Then
                NumNVDATA = 42
            Else
                NumNVDATA = 2048
            End If
            For i = 0 To NumNVDATA - 1
                strNum = If(i < 10, "0" + i.ToString(), i.ToString())
                ElencoOperandi.Add(New StrutturaOperandi())
                ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "NVDATA" + Separatore + strNum
                IdOperandi.Add("NVDATA" + Separatore + strNum, x2)
                IdSimbolico.Add(x2, String.Empty)
                x2 += 1
            Next
        End If

        ' The first matching branch wins. Any ARM series takes precedence over CanOpen, and the
        ' fallback has no week programs with FirstSYS_WP at 80.
        If Terminale.Microprocessore.Contains("ARM,SERIES_100") Then
            NumWeekProgs = 64 : FirstSYS_WP = 32 : FirstDATA_WP = 180
        ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_200") Then
            NumWeekProgs = 64 : FirstSYS_WP = 32 : FirstDATA_WP = 180
        ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_400") Then
            NumWeekProgs = 64 : FirstSYS_WP = 32 : FirstDATA_WP = 180
        ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
            NumWeekProgs = 64 : FirstSYS_WP = 32 : FirstDATA_WP = 180
        ElseIf Terminale.CanOpen Then
            NumWeekProgs = 16 : FirstSYS_WP = 32 : FirstDATA_WP = 180
        ElseIf Terminale.Micro36109 Then
            NumWeekProgs = 16 : FirstSYS_WP = 24 : FirstDATA_WP = 40
        ElseIf Terminale.Versione_D Then
            NumWeekProgs = 16 : FirstSYS_WP = 32 : FirstDATA_WP = 60
        Else
            NumWeekProgs = 0 : FirstSYS_WP = 80 : FirstDATA_WP = 0
        End If

        ' Logs are enabled for any ARM series processor, PLC or not.
        If Terminale.Microprocessore.Contains("ARM,SERIES_") Then
            NumLogs = 8
        Else
            NumLogs = 0
        End If

        ' Expansion counts are reset; no expansion entries are created here.
        NumExpINP = 0
        NumExpOUT = 0
    End Sub

End Module
