' Loads the fixed symbolic names for PLC operands from a language-specific text file. It also
' manages the INP/OUT operands that expansion modules or a CANopen bus add to the shared operand
' tables. All routines work on three structures: ElencoOperandi holds the operand records by
' position, IdOperandi maps an address string built as type & Separatore & number to that
' position, and IdSimbolico maps the position to the symbol. Within this file, removal goes
' through RimuoviTuttiInpOutExp, which parks removed records in TmpElencoOp/TmpIdOp so
' InpOut_NumEspansioni can give their symbols and comments back. Option Compare Text makes the =
' and Select Case string tests here case-insensitive, but not String.Contains.
Option Compare Text
Imports System.IO
Imports System.Text
Partial Module Funzioni_Programma

    ''' <summary>
    ''' Runs only for PLC terminals. Reads the file section whose header matches the CPU type and
    ''' applies each address=symbol line to the operand tables, then overwrites the function-block
    ''' DATA/FLAG ranges with generated names. FlgOK is set True on success and False when the Catch
    ''' runs; on the early exits (not a PLC, missing file) it is left unchanged.
    ''' </summary>
    Public Sub ImpostaSimboliciFissi()

        Dim StrLocaliz As String
        Dim FileReader As StreamReader
        Dim DatoLetto_Simbolico As String
        Dim StrSearch As String
        Dim FlgLetturaParametri As Boolean
        Dim IndEQ As Integer

        If Not Terminale.Plc Then
            Exit Sub
        End If

        'Imposto nomi fissi delle varie pagine in funzione della lingua del PC
        Select Case My.Settings.LinguaPC
            Case 0 ' ITA
                StrLocaliz = WorkDirectory & "\Languages\Simb_Fissi_ITA.txt"
            Case 1 ' ENGLISH
                StrLocaliz = WorkDirectory & "\Languages\Simb_Fissi_ING.txt"
            Case 2 ' POLSKI
                StrLocaliz = WorkDirectory & "\Languages\Simb_Fissi_POL.txt"
            ' Any value other than 0, 1 or 2 selects the German file.
            Case Else ' DEUTSCH
                StrLocaliz = WorkDirectory & "\Languages\Simb_Fissi_TED.txt"
        End Select

        If Not File.Exists(StrLocaliz) Then
            MessageBox.Show(ResourcesLang(109) & StrLocaliz & " " & ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        FileReader = New StreamReader(StrLocaliz, System.Text.Encoding.UTF8)

        Try
            'imposto i valori di Id_Cpu e Id_Rxx ( digitando LE_CPU e LE_Rxx nel simbolico veniva ritornato il giusto indirizzo )
            StrSearch = String.Empty
            FlgLetturaParametri = False
            ' The order of tests sets priority: an ARM microprocessor wins over CanOpen, which
            ' wins over Micro36109 and then Versione_D. Contains is an ordinal, case-sensitive
            ' search, so only "ARM" in upper case matches.
            If Terminale.Microprocessore.Contains("ARM") Then
                StrSearch = "[CPU_ARM]"
            Else
                If Terminale.CanOpen Then
                    StrSearch = "[CAN_OPEN]"
                Else
                    If Terminale.Micro36109 Then
                        StrSearch = "[36109]"
                    Else
                        If Terminale.Versione_D Then
                            StrSearch = "[VERSIONE_D]"
                        Else
                            StrSearch = "[STANDARD]"
                        End If
                    End If
                End If
            End If

            ' Lines before the header are skipped, and the header itself is not parsed because the
            ' flag is raised only at the end of the iteration. Reading then continues until the
            ' first empty line, which ends the section, or the end of the file.
            Do Until FileReader.EndOfStream
                DatoLetto_Simbolico = FileReader.ReadLine
                If FlgLetturaParametri Then
                    If DatoLetto_Simbolico.Length > 0 Then
                        ' The text before the first '=' is the key into IdOperandi and the rest,
                        ' which may itself contain '=', is the symbol, e.g. "DATA.173=NAME". A
                        ' line without '=' gives IndEQ = -1, so Substring throws and the Catch
                        ' reports the error; an address missing from IdOperandi throws
                        ' KeyNotFoundException and ends the same way.
                        IndEQ = DatoLetto_Simbolico.IndexOf("=")
                        If Terminale.Microprocessore.Contains("ARM") Then
                            ' On ARM, operands at positions 768..775 take the file's symbol only
                            ' when VERSIONE_PROGRAMMA is 1 or the terminal is KS_522, and
                            ' positions 780..784 only on KS_531. Any other position always takes
                            ' it. The record keeps the file's case, while IdSimbolico gets the
                            ' upper-case copy.
                            If IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ)) >= 768 AndAlso
                               IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ)) <= 775 Then
                                If (VERSIONE_PROGRAMMA = 1) OrElse (Terminale.Nome = "KS_522") Then
                                    ElencoOperandi(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))).Simbolico = DatoLetto_Simbolico.Substring(IndEQ + 1)
                                    IdSimbolico(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))) = DatoLetto_Simbolico.Substring(IndEQ + 1).ToUpper()
                                End If
                            ElseIf IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ)) >= 780 AndAlso
                                IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ)) <= 784 Then
                                If Terminale.Nome = "KS_531" Then
                                    ElencoOperandi(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))).Simbolico = DatoLetto_Simbolico.Substring(IndEQ + 1)
                                    IdSimbolico(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))) = DatoLetto_Simbolico.Substring(IndEQ + 1).ToUpper()
                                End If
                            Else
                                ElencoOperandi(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))).Simbolico = DatoLetto_Simbolico.Substring(IndEQ + 1)
                                IdSimbolico(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))) = DatoLetto_Simbolico.Substring(IndEQ + 1).ToUpper()
                            End If
                            ' The test is case-insensitive, so a key written as data.173 also gets
                            ' this fixed comment.
                            If DatoLetto_Simbolico.Substring(0, IndEQ) = "DATA.173" Then
                                ElencoOperandi(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))).Commento = "1=QUAD;2=RADICEx1000;4=SINx1000;8=COSx1000"
                            End If
                        Else
                            ' Non-ARM terminals apply every entry of their section without
                            ' position filters.
                            ElencoOperandi(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))).Simbolico = DatoLetto_Simbolico.Substring(IndEQ + 1)
                            IdSimbolico(IdOperandi(DatoLetto_Simbolico.Substring(0, IndEQ))) = DatoLetto_Simbolico.Substring(IndEQ + 1).ToUpper()
                        End If
                    Else
                        Exit Do
                    End If
                End If
                If DatoLetto_Simbolico = StrSearch Then FlgLetturaParametri = True
            Loop

            ' The ranges must be set before the loops below. The generated names overwrite any
            ' symbol the file gave to the same addresses.
            ImpostaCampiDataFlagFB()

            Dim i As Integer = 1
            For CntData As Integer = IniDataFB To FinDataFB
                ' Names are numbered from 1 in range order. For example, with IniDataFB = 8142 the
                ' address for 8142 becomes FBVarDATA001 and 8191 becomes FBVarDATA050. PadLeft(2)
                ' only changes numbers below 10.
                ElencoOperandi(IdOperandi("DATA" & Separatore & CntData.ToString.PadLeft(2, "0"c))).Simbolico = "FBVarDATA" & i.ToString.PadLeft(3, "0"c)
                IdSimbolico(IdOperandi("DATA" & Separatore & CntData.ToString.PadLeft(2, "0"c))) = "FBVarDATA" & i.ToString.PadLeft(3, "0"c)
                i += 1
            Next

            i = 1
            For CntFlag As Integer = IniFlagFB To FinFlagFB
                ElencoOperandi(IdOperandi("FLAG" & Separatore & CntFlag.ToString.PadLeft(2, "0"c))).Simbolico = "FBVarFLAG" & i.ToString.PadLeft(3, "0"c)
                IdSimbolico(IdOperandi("FLAG" & Separatore & CntFlag.ToString.PadLeft(2, "0"c))) = "FBVarFLAG" & i.ToString.PadLeft(3, "0"c)
                i += 1
            Next


            ' Close the file.
            FileReader.Close()

            FlgOK = True

        Catch ex As Exception
            ' The reader is closed here as well, because the Close inside the Try is skipped when
            ' an exception is thrown earlier.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FileReader.Close()
            FlgOK = False
        End Try

    End Sub

    ''' <summary>
    ''' Brings the expansion INP/OUT operands in line with the configuration. With CanOpen and a
    ''' positive baud rate it replaces them with the full 0..1023 range. When CanOpen was active and
    ''' is now off, it rebuilds them from zero expansions; otherwise it hands the change to
    ''' InpOut_NumEspansioni.
    ''' </summary>
    Public Sub AggiornaOperandiEspansioni(OldNumExp As Integer, NewNumExp As Integer)
        Dim StrNum As String = String.Empty
        Dim CntNumOp As Integer 'inizio
        Dim CntIndOp As Integer

        If Terminale.CanOpen Then
            If CInt(Terminale.BaudCan) > 0 Then 'se c'è CanOpen aggiungo 1024 operandi INP e OUT simbolici
                FlgCanOpenAttivo = True
                ' The expansion counts are the part of the 1024 addresses above the base I/O, e.g.
                ' NumINP = 16 gives NumExpINP = 1008.
                NumExpINP = 1024 - NumINP
                NumExpOUT = 1024 - NumOUT
                RimuoviTuttiInpOutExp()
                ' New positions start at the current list length and grow by one with each Add, so
                ' the value stored in IdOperandi matches the record's index in ElencoOperandi.
                CntNumOp = ElencoOperandi.Count 'inizio
                CntIndOp = 0
                Do
                    ' Two-digit padding turns 5 into "05" while 100 stays "100". Addresses already
                    ' present, such as the base I/O that the removal keeps, are skipped. Operands
                    ' added here get an empty symbol, and saved symbols are not restored.
                    StrNum = CntIndOp.ToString.PadLeft(2, "0"c)
                    If Not IdOperandi.ContainsKey("INP" & Separatore & StrNum) Then
                        ElencoOperandi.Add(New StrutturaOperandi)
                        ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "INP" & Separatore & StrNum
                        IdOperandi.Add("INP" & Separatore & StrNum, CntNumOp)
                        IdSimbolico.Add(CntNumOp, String.Empty)
                        CntNumOp += 1
                    End If

                    If Not IdOperandi.ContainsKey("OUT" & Separatore & StrNum) Then
                        ElencoOperandi.Add(New StrutturaOperandi)
                        ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "OUT" & Separatore & StrNum
                        IdOperandi.Add("OUT" & Separatore & StrNum, CntNumOp)
                        IdSimbolico.Add(CntNumOp, String.Empty)
                        CntNumOp += 1
                    End If
                    CntIndOp += 1
                Loop While CntIndOp <= 1023
            Else
                ' FlgCanOpenAttivo tells a switch away from CanOpen, which needs the 1024-range
                ' operands removed and the counters reset, from an ordinary change of expansion
                ' count.
                If FlgCanOpenAttivo Then ' se non c'è CanOpen elimino 1024 operandi INP e OUT simbolici, se li ho inseriti
                    FlgCanOpenAttivo = False
                    RimuoviTuttiInpOutExp()
                    NumExpINP = 0
                    NumExpOUT = 0
                    InpOut_NumEspansioni(0, NewNumExp)
                Else
                    InpOut_NumEspansioni(OldNumExp, NewNumExp)
                End If
            End If
        Else
            InpOut_NumEspansioni(OldNumExp, NewNumExp)
        End If

    End Sub

    ''' <summary>
    ''' Removes every INP at or above NumINP and every OUT at or above NumOUT, up to 1023, and saves
    ''' each removed record in freshly created temporary collections. Starting at the smaller of the
    ''' two base counts covers both ranges in one pass.
    ''' </summary>
    Public Sub RimuoviTuttiInpOutExp()
        Dim StrNum As String = String.Empty
        TmpElencoOp = New List(Of StrutturaOperandi)
        TmpElencoOp.Clear()
        TmpIdOp = New Dictionary(Of String, Integer)
        TmpIdOp.Clear()
        Dim CntIndOp As Integer 'inizio
        Dim CntMin As Integer
        CntMin = If(NumINP < NumOUT, NumINP, NumOUT)
        ' The descending walk removes OUT before INP for each number. The add routines append INP
        ' then OUT in ascending order, so when these were the last records appended they leave
        ' from the end of ElencoOperandi first, and the positions stored for the remaining records
        ' stay valid.
        For CntIndOp = 1023 To CntMin Step -1
            ' The padded key matches both the CanOpen keys and the unpadded ones from
            ' InpOut_NumEspansioni, whose numbers start at 32.
            StrNum = CntIndOp.ToString.PadLeft(2, "0"c)

            If IdOperandi.ContainsKey("OUT" & Separatore & StrNum) Then
                If CntIndOp >= NumOUT Then RimuoviInpOutExp("OUT", StrNum)
            End If

            If IdOperandi.ContainsKey("INP" & Separatore & StrNum) Then
                If CntIndOp >= NumINP Then RimuoviInpOutExp("INP", StrNum)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the address, symbol and comment of one operand into TmpElencoOp, indexed by address
    ''' in TmpIdOp, then deletes it from all three tables. RemoveAt shifts later records down by
    ''' one, but their positions in IdOperandi and IdSimbolico are not renumbered, so callers remove
    ''' from the end.
    ''' </summary>
    Public Sub RimuoviInpOutExp(TipoOpTmp As String, NumOpTmp As String)
        Dim PosTmp As Integer = IdOperandi(TipoOpTmp & Separatore & NumOpTmp)
        TmpElencoOp.Add(New StrutturaOperandi)
        TmpIdOp.Add(ElencoOperandi(PosTmp).Indirizzo, TmpElencoOp.Count - 1)
        TmpElencoOp(TmpElencoOp.Count - 1).Indirizzo = ElencoOperandi(PosTmp).Indirizzo
        TmpElencoOp(TmpElencoOp.Count - 1).Simbolico = ElencoOperandi(PosTmp).Simbolico
        TmpElencoOp(TmpElencoOp.Count - 1).Commento = ElencoOperandi(PosTmp).Commento
        ElencoOperandi.RemoveAt(PosTmp)
        IdSimbolico.Remove(PosTmp)
        IdOperandi.Remove(TipoOpTmp & Separatore & NumOpTmp)
    End Sub

    ''' <summary>
    ''' Rebuilds the expansion operands for the first NewNumExp entries of Espansioni after clearing
    ''' the old ones. Each module occupies an address block starting after the previous one,
    ''' beginning at 32: 24 wide for CE080Q, 16 for DLC 080G and 8 otherwise, whether or not it uses
    ''' them all. Existing addresses are kept; new ones get the saved symbol and comment or a
    ''' default name.
    ''' </summary>
    Public Sub InpOut_NumEspansioni(OldNumExp As Integer, NewNumExp As Integer)
        Dim MaxInp As Integer = 0
        Dim InpExp As Integer = 0
        Dim MaxOut As Integer
        Dim OutExp As Integer = 0
        Dim CntOp As Integer = 0 'inizio
        Dim CntMod As Integer
        Dim InpReal As Boolean
        Dim NumOpStr As String
        FlgCanOpenAttivo = False
        NumExpINP = 0
        NumExpOUT = 0
        RimuoviTuttiInpOutExp()

        For Cnt As Integer = 0 To NewNumExp - 1
            Select Case Espansioni(Cnt).TypeExpa
                ' Unknown types and DLC 8410 add no operands but still take an 8-address block.
                Case "DLC 0404" : InpExp = 4 : OutExp = 4
                Case "DLC 0408" : InpExp = 4 : OutExp = 8
                Case "DLC 0808", "SEM 0808R" : InpExp = 8 : OutExp = 8
                Case "DLC 080G" : InpExp = 16 : OutExp = 16
                Case "DLC 4008" : InpExp = 0 : OutExp = 8
                Case "DLC 8410" : InpExp = 0 : OutExp = 0
                Case "KS 488" : InpExp = 0 : OutExp = 1
                Case "KS 533" : InpExp = 0 : OutExp = 4
                Case "CE080Q" : InpExp = 8 : OutExp = 24 'INP : 0 .. 7 quelle reali, 8-9 simulati, 14 uscita reale su pin 8 morsettiera, OUT : 0 .. 7 quelle reali, 8-9 simulati, 10-11, 14 : uscite reali su pin 4-5-8 della morsettiera
                Case Else : InpExp = 0 : OutExp = 0
            End Select
            ' MaxOut is the block width and sets the loop length; InpExp and OutExp decide how
            ' many of those addresses become inputs and outputs.
            MaxOut = If(Espansioni(Cnt).TypeExpa = "CE080Q", 24,
                     If(Espansioni(Cnt).TypeExpa = "DLC 080G", 16, 8))
            For CntMod = 0 To MaxOut - 1 'MaxMod 1 modulo di espansione
                ' Example: a CE080Q first and a DLC 0808 second give the first module addresses
                ' from 32 and the second 56..63, since MaxInp is 24 after the first module.
                CntOp = 32 + MaxInp + CntMod
                'se nel caso di DLC 080G salto gli operandi 4-7,12-15 (usati per gestione OS6)
                InpReal = True
                ' For DLC 080G only CntMod 0-3 and 8-11 become inputs, 8 in total, which is why
                ' NumExpINP grows by 8 for this type.
                If Espansioni(Cnt).TypeExpa = "DLC 080G" And ((CntMod >= 4 And CntMod <= 7) Or CntMod >= 12) Then
                    InpReal = False
                End If

                'INP
                If CntMod < InpExp And InpReal Then
                    NumOpStr = "INP" & Separatore & CntOp.ToString
                    If Not IdOperandi.ContainsKey(NumOpStr) Then
                        ElencoOperandi.Add(New StrutturaOperandi)
                        ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = NumOpStr
                        IdOperandi.Add(NumOpStr, ElencoOperandi.Count - 1)
                        IdSimbolico.Add(ElencoOperandi.Count - 1, String.Empty)
                        ' Restores the symbol and comment the same address had before
                        ' RimuoviTuttiInpOutExp removed it.
                        If TmpIdOp IsNot Nothing AndAlso TmpIdOp.ContainsKey(NumOpStr) Then
                            ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = TmpElencoOp(TmpIdOp(NumOpStr)).Simbolico
                            ElencoOperandi(ElencoOperandi.Count - 1).Commento = TmpElencoOp(TmpIdOp(NumOpStr)).Commento
                        Else
                            ' Default name, e.g. expansion 1, channel 3 gives EXP001_INP03.
                            ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = "EXP" & Cnt.ToString.PadLeft(3, "0"c) & "_INP" & CntMod.ToString.PadLeft(2, "0"c)
                        End If
                        IdSimbolico(ElencoOperandi.Count - 1) = ElencoOperandi(ElencoOperandi.Count - 1).Simbolico
                    End If
                End If
                'OUT
                If CntMod < OutExp Then
                    If Not IdOperandi.ContainsKey("OUT" & Separatore & CntOp.ToString) Then
                        ElencoOperandi.Add(New StrutturaOperandi)
                        ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "OUT" & Separatore & CntOp.ToString
                        IdOperandi.Add("OUT" & Separatore & CntOp.ToString, ElencoOperandi.Count - 1)
                        IdSimbolico.Add(ElencoOperandi.Count - 1, String.Empty)
                        If TmpIdOp IsNot Nothing AndAlso TmpIdOp.ContainsKey("OUT" & Separatore & CntOp.ToString) Then
                            ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = TmpElencoOp(TmpIdOp("OUT" & Separatore & CntOp.ToString)).Simbolico
                            ElencoOperandi(ElencoOperandi.Count - 1).Commento = TmpElencoOp(TmpIdOp("OUT" & Separatore & CntOp.ToString)).Commento
                        Else
                            ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = "EXP" & Cnt.ToString.PadLeft(3, "0"c) & "_OUT" & CntMod.ToString.PadLeft(2, "0"c)
                        End If
                        IdSimbolico(ElencoOperandi.Count - 1) = ElencoOperandi(ElencoOperandi.Count - 1).Simbolico
                    End If
                End If
            Next
            ' The counters add up the operands actually created per module, not the block widths.
            NumExpINP += If(Espansioni(Cnt).TypeExpa = "DLC 080G", 8, InpExp)
            NumExpOUT += OutExp
            If Espansioni(Cnt).TypeExpa = "CE080Q" Then
                MaxInp += 24
            Else
                If Espansioni(Cnt).TypeExpa = "DLC 080G" Then
                    MaxInp += 16
                Else
                    MaxInp += 8
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns False when a non-empty symbol is already used by an operand whose address differs
    ''' from StrIndirizzo, so an operand may keep its own symbol. The scan covers ElencoOperandi
    ''' only and is case-insensitive, so "Motor" clashes with "MOTOR". An empty symbol is always
    ''' accepted.
    ''' </summary>
    Public Function CheckSimbolico(StrSimbolico As String, ByRef StrIndirizzo As String) As Boolean
        For ContNOp As Integer = 0 To ElencoOperandi.Count - 1
            If StrSimbolico <> String.Empty And StrSimbolico = ElencoOperandi(ContNOp).Simbolico And StrIndirizzo <> ElencoOperandi(ContNOp).Indirizzo Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Same check for the bit symbols in ElencoBIT_DATA: a symbol clashes unless it belongs to the
    ''' same address and bit. Each entry is read at bits 0..15, so it needs at least 16 elements.
    ''' </summary>
    Public Function CheckSimbolicoBIT(StrSimbolico As String, ByRef StrIndirizzo As String, ByRef StrBit As String) As Boolean
        For Each IndOp As String In ElencoBIT_DATA.Keys
            For ContBit As Integer = 0 To 15
                If StrSimbolico <> String.Empty And StrSimbolico = ElencoBIT_DATA(IndOp)(ContBit).Simbolico And
                  (StrIndirizzo <> IndOp Or StrBit <> ContBit.ToString) Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Sets the DATA and FLAG ranges reserved for function-block variables, 50 addresses each, from
    ''' the CPU type. Unlike the section choice in ImpostaSimboliciFissi, an ARM string without one
    ''' of the listed series falls through to the CanOpen, 36109 and Versione_D tests.
    ''' </summary>
    Public Sub ImpostaCampiDataFlagFB()
        If Terminale.Microprocessore.Contains("ARM,SERIES_100") Then
            IniDataFB = 8142 : FinDataFB = 8191 : IniFlagFB = 206 : FinFlagFB = 255
        ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_200") Then
            IniDataFB = 8142 : FinDataFB = 8191 : IniFlagFB = 1998 : FinFlagFB = 2047
        ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_400") Then
            IniDataFB = 8142 : FinDataFB = 8191 : IniFlagFB = 1998 : FinFlagFB = 2047
        ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
            IniDataFB = 8142 : FinDataFB = 8191 : IniFlagFB = 1998 : FinFlagFB = 2047
        ElseIf Terminale.CanOpen Then
            IniDataFB = 12238 : FinDataFB = 12287 : IniFlagFB = 1998 : FinFlagFB = 2047
        ElseIf Terminale.Micro36109 Then
            IniDataFB = 974 : FinDataFB = 1023 : IniFlagFB = 206 : FinFlagFB = 255
        ElseIf Terminale.Versione_D Then
            IniDataFB = 1998 : FinDataFB = 2047 : IniFlagFB = 206 : FinFlagFB = 255
        Else
            IniDataFB = 880 : FinDataFB = 929 : IniFlagFB = 206 : FinFlagFB = 255
        End If
        ' The help tooltip shows localized text 1063 followed by both ranges, e.g. "DATA = 880 ..
        ' 929" for the standard case.
        MDIMain.ToolTipHelp.SetToolTip(MDIMain.picHelpFB, ResourcesLang(1063) & vbCrLf & _
                                        "DATA = " & IniDataFB.ToString & " .. " & FinDataFB.ToString & vbCrLf & _
                                        "FLAG = " & IniFlagFB.ToString & " .. " & FinFlagFB.ToString)
    End Sub

End Module
