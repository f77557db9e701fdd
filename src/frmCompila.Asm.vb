Option Compare Text
' Assembler sources of the interpreted-ladder terminals: pages.asm (pages, texts, alarms) and setup.asm (PLC setup)
Imports System.IO

Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Scrive pages.asm nella cartella di compilazione: i record generali scritti da CreaS20 in
    ''' WorkDirectory\pages.s20 e la tabella puntatori + pagine/variabili/stringhe/allarmi, che il
    ''' linker (pages.lnk) posiziona a Page_Addr.
    ''' </summary>
    Public Function CreaPagesAsmCAN() As Boolean
        ' FileWriter is a shared field, so it is cleared first. The Finally block then closes only
        ' a writer opened by this call.
        FileWriter = Nothing
        Try
            LabelMsg = ResourcesLang(885)
            LabelInfo = "pages.asm"
            ' Page_Addr is a hex string, and every block offset below is measured from this base.
            Dim Base As Long = Convert.ToInt64(Terminale.Page_Addr, 16)
            ' The dictionary is sorted by offset, so the blocks come out in ascending address
            ' order. A later record at the same offset replaces the earlier one.
            Dim Blocchi As New SortedDictionary(Of Long, String)         ' offset da Page_Addr -> byte hex
            ' I record filtri/timer/counter (i primi, solo PLC) vanno in setup.asm
            Dim Salta As Integer = 0
            ' One record is skipped per 16 filters, at least one, plus two more. For example, 20
            ' filters give Ceiling(20 / 16) = 2, plus 2, so the first 4 S1 records are skipped.
            If Terminale.Plc Then Salta = Math.Max(1, CInt(Math.Ceiling(Terminale.SetFiltri.Count / 16))) + 2
            ' I record delle seriali (indirizzo a 6 cifre, fuori dal campo S1) cadono oltre l'inizio del corpo: li scrive setup.asm
            Dim InizioCorpo As Long = Convert.ToInt64(ArrayListS20.ORG, 16) - Base
            ' Only S1 records, which carry a 16-bit address, are taken. Other record types are
            ' passed over.
            For Each Riga As String In File.ReadAllLines(WorkDirectory & "\pages.s20")
                If Not Riga.StartsWith("S1") Then Continue For
                If Salta > 0 Then Salta -= 1 : Continue For
                ' The address field is characters 4 to 7. The mask keeps the result between 0 and
                ' FFFF, so only the low 16 bits of the base matter. With base low bits 4000, an
                ' address of 4020 gives offset 20.
                Dim Offset As Long = (Convert.ToInt64(Riga.Substring(4, 4), 16) - Base) And &HFFFF&
                ' Anything from the body start onward is dropped, because the pointer table and
                ' the body are rebuilt below as a single block.
                If Offset >= InizioCorpo Then Continue For
                ' The data bytes lie between the 8-character header and the final 2-character
                ' checksum.
                Blocchi(Offset) = Riga.Substring(8, Riga.Length - 10)
            Next
            ' Tabella puntatori e corpo (CreaS20 non la scrive per il ladder interpretato)
            Dim Corpo As String = ArrayListS20.PtrLang_List & ArrayListS20.PtrPage_List & ArrayListS20.PtrAlrm_List
            For L As Integer = 0 To NumPag - 1
                Corpo &= ArrayListS20.PtrPage(L)
            Next
            For L As Integer = 0 To NumAlr - 1
                Corpo &= ArrayListS20.PtrAlrm(L)
            Next
            For L As Integer = 0 To Lingue.Count - 1
                Corpo &= ArrayListS20.PtrLang(L)
            Next
            ' Under Option Compare Text the "TEXT" test ignores case. Any other display uses the
            ' graphic page writer.
            Corpo &= If(Terminale.Display = "TEXT", ScriviPagineS20(), ScriviPagineS20Grafico())
            Blocchi(InizioCorpo) = Corpo

            ' The file is overwritten on every run, using the system ANSI code page.
            FileWriter = New StreamWriter(NomeFile & "\pages.asm", False, System.Text.Encoding.Default)
            FileWriter.WriteLine("       .h8300s")
            FileWriter.WriteLine("       .section .text")
            ' Etichetta della sezione nei 16 byte prima di Page_Addr (pages.lnk parte da Page_Addr - 0x10): la trasmissione apre le pagine dal record che la contiene
            FileWriter.WriteLine("       .ASCII  ""Pages""")
            ' Every block is emitted at its offset plus 10 hex, so PAGES sits right after the
            ' 16-byte label.
            FileWriter.WriteLine("       .ORG    0x0010")
            FileWriter.WriteLine("       .GLOBAL PAGES")
            FileWriter.WriteLine("PAGES:                       ; = Page_Addr 0x" & Terminale.Page_Addr)
            For Each B As KeyValuePair(Of Long, String) In Blocchi
                ' For example, a block at offset 20 gets .ORG 0x30.
                FileWriter.WriteLine("       .ORG    0x" & Hex(B.Key + &H10))
                ' Each .byte line takes 32 hex characters, which is 16 bytes. The length is
                ' rounded down to an even number, so an odd trailing digit is left out. A
                ' 70-character block gives lines of 16, 16 and 3 bytes.
                For P As Integer = 0 To B.Value.Length - 2 Step 32
                    Dim Riga As String = B.Value.Substring(P, Math.Min(32, (B.Value.Length - P) And Not 1))
                    Dim Bytes As New List(Of String)
                    For K As Integer = 0 To Riga.Length - 2 Step 2
                        Bytes.Add("0x" & Riga.Substring(K, 2))
                    Next
                    FileWriter.WriteLine("       .byte   " & String.Join(",", Bytes))
                Next
                ' Cancellation is checked once per block, after that block is written.
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            Next
            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine("       .end")
            ' Clearing the field after closing keeps the Finally block from closing the writer
            ' twice.
            FileWriter.Close()
            FileWriter = Nothing
            Return True
        Catch ex As ApplicationException
            MsgCompila = ResourcesLang(316)
            TitCompila = ResourcesLang(191)
            Return False
        Catch ex As Exception
            ' Other failures report their own message, and the partly written pages.asm stays on
            ' disk.
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(112)
            Return False
        Finally
            If Not (FileWriter Is Nothing) Then FileWriter.Close()
            FileWriter = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Scrive setup.asm nella cartella di compilazione: costanti, tempo ciclo, filtri ingressi,
    ''' tipi timer, counter ritentivi, seriali e variabili esterne. go.bat lo antepone a plc.asm.
    ''' </summary>
    Public Function CreaSetupAsm() As Boolean
        FileWriter = Nothing
        Try
            LabelMsg = ResourcesLang(428)
            LabelInfo = "setup.asm"
            ' The file is overwritten on every run, in the system ANSI code page.
            FileWriter = New StreamWriter(NomeFile & "\setup.asm", False, System.Text.Encoding.Default)
            With FileWriter
                .WriteLine("       .h8300s")
                .WriteLine("       .section .text")
                ' Etichetta della sezione (come "Fonts" in fonts.asm): la trasmissione riconosce l'applicazione dal record che la contiene
                .WriteLine("       .ASCII  ""Set_Up""")
                .WriteLine("       .ORG    0x0010")
                ' Costanti dei record: codici da Settings.cfg, flag dei modi di lettura/scrittura
                For Each Sezione As String In {"Wide", "Protocolli", "Parita"}
                    For Each Kv As KeyValuePair(Of String, String) In LeggiSezioneSettings(Sezione)
                        .WriteLine("       .equ    " & If(Sezione = "Protocolli", "PROTO_", "") & Kv.Key & ",0x" & Kv.Value)
                    Next
                Next
                .WriteLine("       .equ    PROTO_KER_SLAVE,0x" & LeggiDatoSettings("SLAVE"))
                ' An Ethernet protocol missing from the Protocolli section is given the SLAVE
                ' code, so a PROTO_ symbol still exists for it. ContainsKey uses the dictionary's
                ' default comparer, which is case-sensitive.
                If Terminale.ProtoETH <> String.Empty AndAlso Not LeggiSezioneSettings("Protocolli").ContainsKey(Terminale.ProtoETH) Then
                    .WriteLine("       .equ    PROTO_" & Terminale.ProtoETH & ",0x" & LeggiDatoSettings("SLAVE"))
                End If
                .WriteLine("       .equ    SWAP,0x08")
                .WriteLine("       .equ    SDO,0x00")
                .WriteLine("       .equ    PDO,0x10")
                .WriteLine("       .equ    CNT_RD,0x20")
                .WriteLine("       .equ    CNT_WR,0x40")
                .WriteLine("       .equ    PAGE_RD,0x60")
                .WriteLine("       .equ    INI_RD,0x80")
                .WriteLine("       .equ    INIT,0xA0")
                .WriteLine(String.Empty)
                .WriteLine("       .GLOBAL _SETUP")
                .WriteLine("_SETUP:")
                ' CycleTime converts the configured cycle setting, and the result is written as a
                ' 4-digit hex word.
                .WriteLine("       .word   0x" & Hex(CycleTime(Terminale.TCiclo)).PadLeft(4, "0"c) & "             ; Tempo ciclo")
                ' The three counts tell the reader how many entries follow in _FILTERS, _TIMERS
                ' and _COUNTERS.
                .WriteLine("       .word   " & Terminale.SetFiltri.Count.ToString & "                  ; N. filtri")
                .WriteLine("       .word   " & Terminale.SetTimer.Count.ToString & "                  ; N. timer")
                .WriteLine("       .word   " & Terminale.SetCounter.Count.ToString & "                  ; N. counter")
                .WriteLine("       .GLOBAL _FILTERS")
                .WriteLine("_FILTERS:")
                For I As Integer = 0 To Terminale.SetFiltri.Count - 1
                    ' Each filter setting is written plus one, so a setting of 0 becomes 1.
                    .WriteLine("       .byte   " & (Terminale.SetFiltri(I) + 1).ToString & "                  ; INP_" & I.ToString.PadLeft(2, "0"c))
                Next
                ' Tipo timer: 2 bit per timer, 4 timer per byte
                .WriteLine("       .GLOBAL _TIMERS")
                .WriteLine("_TIMERS:")
                ' The loop steps by 4 and stops at Count - 4, so only full groups of four are
                ' written. Six timers give one byte for TIM_00..TIM_03, and fewer than four give
                ' none. Two values share a byte as low and high nibble, so 3 and 1 give 3 + 16 =
                ' 19.
                For I As Integer = 0 To Terminale.SetTimer.Count - 4 Step 4
                    .WriteLine("       .byte   " & (CalcValTimer(0, I) + 16 * CalcValTimer(2, I)).ToString & "                ; TIM_" & I.ToString.PadLeft(2, "0"c) & "..TIM_" & (I + 3).ToString.PadLeft(2, "0"c))
                Next
                .WriteLine("       .GLOBAL _COUNTERS")
                .WriteLine("_COUNTERS:")
                For I As Integer = 0 To Terminale.SetCounter.Count - 1
                    ' A retentive flag of True is written as 1, otherwise 0.
                    .WriteLine("       .byte   " & If(Terminale.SetCounter(I), "1", "0") & "                  ; CNT_" & I.ToString.PadLeft(2, "0"c))
                Next
                .WriteLine("       .align  1")
            End With
            ' Seriali: COM_A, COM_B ... (i record del protocollo scelto, NO_PROTO = default slave)
            For L As Integer = 0 To Terminale.SerialiSet.Count - 1
                ' Port index 0 is COM_A, index 1 is COM_B, and so on.
                Dim Letter As String = Chr(65 + L)
                If Terminale.SerialiSet(L).Protocollo = "NO_PROTO" Then
                    ' Default settings are written instead, with a flag telling whether this is
                    ' the last port.
                    RiempiDatiSerialiDefault(Letter, L = Terminale.SerialiSet.Count - 1)
                Else
                    With FileWriter
                        .WriteLine("       .GLOBAL _COM_" & Letter & "_SET")
                        .WriteLine("_COM_" & Letter & "_SET:")
                        .WriteLine("       .long   " & Terminale.SerialiSet(L).Baud & "             ; Baud Rate")
                        .WriteLine("       .byte   PROTO_" & Terminale.SerialiSet(L).Protocollo & "    ; Protocol")
                        .WriteLine("       .byte   " & Terminale.SerialiSet(L).Bits & "               ; Bits")
                        .WriteLine("       .byte   " & Terminale.SerialiSet(L).Parita & "          ; Parity")
                        .WriteLine("       .byte   " & Terminale.SerialiSet(L).Stops & "               ; Stop Bit")
                        ' PlcArea is written as a 4-digit hex word.
                        .WriteLine("       .word   0x" & Hex(Terminale.SerialiSet(L).PlcArea).PadLeft(4, "0"c) & "             ; Offset Read Address")
                        .WriteLine("       .byte   0x00               ; Master Delay (msec)")
                        .WriteLine("       .byte   0x00               ; Slave  Delay (msec)")
                        .WriteLine("       .byte   0x00               ; COM_T_RECOVER (1/10 sec) recovery from com failure")
                        .WriteLine("       .byte   0x00               ; EXT_VAR Timer COM_" & Letter & " (1/10 sec)")
                        ' Variables are matched on "COM_" plus the numeric index, so COM_A counts
                        ' those with "COM_0".
                        .WriteLine("       .word   " & ContaVarExt("COM_" & L.ToString) & "                  ; N_EXT_VARS_" & Letter)
                        .WriteLine("       .word   0x00               ; KEY_ADDR_" & Letter)
                        ' A PlcAddr of "NONE", in any case, becomes node 0.
                        .WriteLine("       .byte   " & If(Terminale.SerialiSet(L).PlcAddr.ToUpper = "NONE", "0", Terminale.SerialiSet(L).PlcAddr) & "                  ; KEY_PLC_NODE_" & Letter)
                    End With
                End If
                ' Every port record ends aligned, whichever branch wrote it.
                FileWriter.WriteLine("       .align  1")
            Next
            ' Variabili esterne
            FileWriter.WriteLine("       .GLOBAL _EXT_VARS")
            FileWriter.WriteLine("_EXT_VARS:")
            ' The count is followed, in list order, by one commented name line and one record per
            ' variable.
            FileWriter.WriteLine("       .word   " & VariabiliEsterne.Count.ToString & "                  ; N. variabili esterne")
            For I As Integer = 0 To VariabiliEsterne.Count - 1
                FileWriter.WriteLine(";      " & VariabiliEsterne(I).Nome & " (" & VariabiliEsterne(I).Com & ")")
                ScriviVarExt(I)
            Next
            FileWriter.WriteLine("       .align  1")
            FileWriter.WriteLine(String.Empty)
            FileWriter.Close()
            FileWriter = Nothing
            Return True
        Catch ex As Exception
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(112)
            Return False
        Finally
            If Not (FileWriter Is Nothing) Then FileWriter.Close()
            FileWriter = Nothing
        End Try
    End Function

    ' Coppie CHIAVE=valore di una sezione [Nome] di Settings.cfg
    Private Function LeggiSezioneSettings(Sezione As String) As Dictionary(Of String, String)
        Dim Ris As New Dictionary(Of String, String)
        Dim Dentro As Boolean = False
        ' The whole file is read again as UTF-8 on every call.
        For Each Riga As String In File.ReadAllLines(WorkDirectory & "\Resources\Settings.cfg", System.Text.Encoding.UTF8)
            ' A line starting with "[" opens a section. The trimmed header is compared under
            ' Option Compare Text, so case is ignored. Lines before the first header are skipped.
            If Riga.StartsWith("[") Then
                Dentro = (Riga.Trim = "[" & Sezione & "]")
            ElseIf Dentro AndAlso Riga.Contains("=") Then
                ' The key is everything before the first "=", kept with any spaces. The value
                ' after it is trimmed. A repeated key keeps its last value, and lines without "="
                ' are skipped.
                Ris(Riga.Substring(0, Riga.IndexOf("="))) = Riga.Substring(Riga.IndexOf("=") + 1).Trim
            End If
        Next
        Return Ris
    End Function

    ' Numero di variabili esterne sulla porta indicata
    Private Function ContaVarExt(Porta As String) As String
        ' The Com match ignores case under Option Compare Text. The count is returned as text so
        ' it can be written straight into the .word line.
        Return VariabiliEsterne.Where(Function(V) V.Com = Porta).Count.ToString
    End Function

End Class
