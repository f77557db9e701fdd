' Builds the pages.s20 output in WorkDirectory as a series of hex-text records. In order: PLC-only
' records for input filters and timer and counter masks, a project header with a packed
' option-flag word, one record per serial port and a general-settings record. Then come the page,
' variable and alarm records made by the generation and pointer-resolution helpers, and for
' compiled ladder a final pointer record with the concatenated bodies. CreaS20 drives the sequence
' and writes each record through ScriviRigaS20, FITC fits addresses to the record's address width,
' and ScriviPagineS20 or ScriviPagineS20Grafico build the final body. State is shared through
' form-level fields such as Terminale, FileWriter, CompRiga, OptPrj, nVars and GeneraliS20. Option
' Compare Text makes every "=" and Select Case string test case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Drawing.Imaging


Partial Public Class frmCompila
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm



    ''' <summary>
    ''' Returns True once every record is written; on any exception it returns False and leaves the
    ''' message in MsgCompila and TitCompila, with FlgOK False and FlgCloseComp True.
    ''' </summary>
    Public Function CreaS20() As Boolean
        ' Cleared first so the Finally block can tell whether a StreamWriter exists when its
        ' constructor throws.
        FileWriter = Nothing
        Dim I As Integer
        Dim N As Long
        Dim A As Integer
        Dim B As Integer
        Dim C As Integer
        Dim Continua As Boolean
        Dim D As Integer
        Dim E As Integer
        Dim BufApp As String
        Dim ChkSum As Byte
        Dim L As Integer
        Dim M As Integer
        Dim O As Integer
        Dim P As Integer

        Try
            PuliziaImmagini()

            FileWriter = New StreamWriter(WorkDirectory & "\pages.s20")

            If Terminale.Plc Then
                LabelMsg = ResourcesLang(876)
                LabelInfo = "Inputs"
                ' Input-filter record: the origin address, then one byte per filter written as the
                ' value plus one in two hex digits, e.g. a filter of 9 becomes "0A".
                CompRiga = FITC(Terminale.Filtri_ORG)
                For A = 0 To Terminale.SetFiltri.Count - 1
                    CompRiga &= Hex(Terminale.SetFiltri(A) + 1).PadLeft(2, "0")
                Next
                ScriviRigaS20(CompRiga)

                LabelInfo = ResourcesLang(139)
                ' Only the first 32 timers fit the 32-bit mask, and bit A is set when timer A is
                ' zero. Example: SetTimer {0,5,0} sets bits 0 and 2, so N = 5 and the mask is
                ' written as "00000005".
                I = If(Terminale.SetTimer.Count > 32, 32, Terminale.SetTimer.Count)
                N = 0
                For A = I - 1 To 0 Step -1
                    N += If(Terminale.SetTimer(A) = 0, Convert.ToInt64(2 ^ A), 0)
                Next
                CompRiga = FITC(Terminale.Timer_ORG) & Convert.ToString(N, 16).PadLeft(8, "0")
                ScriviRigaS20(CompRiga)

                LabelInfo = ResourcesLang(140)
                I = If(Terminale.SetCounter.Count > 32, 32, Terminale.SetCounter.Count)
                N = 0
                For A = I - 1 To 0 Step -1
                    ' Same packing as the timers, but bit A is set when SetCounter(A) is True.
                    N += If(Terminale.SetCounter(A), Convert.ToInt64(2 ^ A), 0)
                Next
                CompRiga = FITC(Terminale.Counter_ORG) & Convert.ToString(N, 16).PadLeft(8, "0")
                ScriviRigaS20(CompRiga)
            End If

            LabelInfo = ResourcesLang(93)
            ' Header record: the address comes from Page_Addr only for PLC projects and is "0"
            ' otherwise, followed by NumType and the fixed marker 7AB7.
            CompRiga = FITC(If(Terminale.Plc, Terminale.Page_Addr, "0"))
            CompRiga &= Terminale.NumType
            CompRiga &= "7AB7"

            ' The meaning of a bit depends on the branch taken, e.g. &H4 is input filters on ARM
            ' but background alarm on CanOpen, and MultiPlc without interpreted ladder.
            OptPrj = 0
            If Terminale.LadderInterpretato Then
                If Terminale.Beeper Then OptPrj = OptPrj Or &H1
                If Terminale.BeepAlarm Then OptPrj = OptPrj Or &H2
                If Terminale.Microprocessore.Contains("ARM") Then
                    If Terminale.Ena_Inp_Filters Then OptPrj = OptPrj Or &H4
                ElseIf Terminale.CanOpen Then
                    If Terminale.BackgroundAlarm Then OptPrj = OptPrj Or &H4
                    If Terminale.TimePID Then OptPrj = OptPrj Or &H20
                End If
                If Terminale.ShowVersion Then OptPrj = OptPrj Or &H8
                If Terminale.Microprocessore.Contains("ARM") Then
                    If Terminale.BackgroundAlarm Then OptPrj = OptPrj Or &H10
                    ' On 65536-colour ARM targets, &H20 is raised when any used font/size pair is
                    ' outside the allowed set: Arial or Arial Bold at size index 2, or at 3 or 4
                    ' only on displays of at least 800x480. Font code 0 is not examined.
                    If NumColors = 65536 Then
                        Continua = False
                        For B = 1 To ElencoFont.Count - 1
                            For C = 0 To 4
                                If ControllaUsoFont(B, C) Then
                                    ' Select Case follows Option Compare Text, so the font names
                                    ' match in any letter case.
                                    Select Case FontFromCodeToName(B)
                                        Case "Arial", "Arial Bold"
                                            Select Case C
                                                Case 2
                                                    ' Exit Select only leaves this Select, and the scan
                                                    ' goes on with the next size.
                                                    Exit Select
                                                Case 3, 4
                                                    If Terminale.XMax >= 800 AndAlso _
                                                       Terminale.YMax >= 480 Then
                                                        Exit Select
                                                    End If
                                                    Continua = True
                                                    ' Exit For leaves the size loop, and the test below
                                                    ' then leaves the font loop, so the scan stops at
                                                    ' the first pair outside the set. Example: Arial at
                                                    ' size 3 on a 640x480 display sets Continua.
                                                    Exit For
                                                Case Else
                                                    Continua = True
                                                    Exit For
                                            End Select
                                        Case Else
                                            Continua = True
                                            Exit For
                                    End Select
                                End If
                            Next
                            If Continua Then Exit For
                        Next
                        If Continua Then OptPrj = OptPrj Or &H20
                    End If
                    If Terminale.BeepEEprom Then OptPrj = OptPrj Or &H40
                    If Terminale.AlarmKeys Then OptPrj = OptPrj Or &H80
                    If Terminale.TimePID Then OptPrj = OptPrj Or &H100
                    If Terminale.RemoteControl Then OptPrj = OptPrj Or &H200
                    If Terminale.Modem.Contains("COM_2") Then OptPrj = OptPrj Or &H400
                    If Terminale.Microprocessore.Contains("ARM,SERIES_700") AndAlso _
                       Terminale.CambioPaginaProgressivo Then OptPrj = OptPrj Or &H800
                    ' Opzioni(18) sets &H2000 on its own, except on SERIES_700, where Ethernet
                    ' must also be enabled.
                    If Terminale.Opzioni(18) Then
                        If Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
                            If Terminale.EnaEthernet Then OptPrj = OptPrj Or &H2000
                        Else
                            OptPrj = OptPrj Or &H2000
                        End If
                    End If
                Else
                    If Terminale.Micro36109 AndAlso _
                       Terminale.Nome.Contains("KS_381") AndAlso _
                       Terminale.LedAlarm Then OptPrj = OptPrj Or &H20
                    If Terminale.Versione_D Then
                        If Terminale.EnaMotorePasso(0) Then OptPrj = OptPrj Or &H20
                        If Terminale.EnaMotorePasso(1) Then OptPrj = OptPrj Or &H40
                        If Terminale.EnaPWM Then OptPrj = OptPrj Or &H80
                    End If
                    If Terminale.Modem.Contains("COM_0") Then OptPrj = OptPrj Or &H100
                    If Terminale.Modem.Contains("COM_1") Then OptPrj = OptPrj Or &H200
                    If Terminale.DisplayRemoto Then OptPrj = OptPrj Or &H800
                End If
                If Terminale.CanOpen AndAlso _
                   Terminale.StoricoAllarmi Then OptPrj = OptPrj Or &H1000
            Else
                If Terminale.MultiPort Then OptPrj = OptPrj Or &H1
                If Terminale.MultiPlc Then OptPrj = OptPrj Or &H2
                If Terminale.Pipeline Then OptPrj = OptPrj Or &H4
                If Terminale.Beeper Then OptPrj = OptPrj Or &H8
                If Terminale.Local Then OptPrj = OptPrj Or &H10
                If Terminale.Clock Then OptPrj = OptPrj Or &H20
                If Terminale.NumKey Then OptPrj = OptPrj Or &H40
                If Terminale.BeepAlarm Then OptPrj = OptPrj Or &H80
                If Not (Terminale.Plc) Then
                    If Terminale.Dac_Ena Then OptPrj = OptPrj Or &H100
                Else
                    If Terminale.Modem.Contains("GSM") Then OptPrj = OptPrj Or &H100
                End If
                If Terminale.Modem.Contains("COM_0") Then OptPrj = OptPrj Or &H200
                If Terminale.Modem.Contains("COM_1") Then OptPrj = OptPrj Or &H400
                If Terminale.WriteModeModbus Then OptPrj = OptPrj Or &H800
                ' Either AD7730_Polar or PipeHex sets bit &H1000.
                If Terminale.AD7730_Polar Then OptPrj = OptPrj Or &H1000
                If Terminale.PipeHex Then OptPrj = OptPrj Or &H1000
            End If
            ' The highest bit used is &H2000, so four uppercase hex digits hold the whole word.
            CompRiga &= Convert.ToString(OptPrj, 16).PadLeft(4, "0").ToUpper

            CompRiga &= LeggiDatoSettings(Terminale.MainCom)
            ' A negative scroll value is clamped and the clamp is stored back in Terminale. Scroll
            ' and Espansioni are written in decimal, ComDelay in hex.
            If Terminale.All_Scroll < 0 Then Terminale.All_Scroll = 0
            CompRiga &= Terminale.All_Scroll.ToString.PadLeft(2, "0").ToUpper
            CompRiga &= Hex(Terminale.ComDelay).PadLeft(2, "0").ToUpper
            CompRiga &= Terminale.Espansioni.ToString.PadLeft(2, "0").ToUpper
            ' ChkSum is only the loop index here: four pairs, Pipe_0(i) then Pipe_1(i), each four
            ' characters.
            For ChkSum = 0 To 3
                CompRiga &= Terminale.Pipe_0(ChkSum).PadLeft(4, "0").ToUpper
                CompRiga &= Terminale.Pipe_1(ChkSum).PadLeft(4, "0").ToUpper
            Next
            ScriviRigaS20(CompRiga)

            LabelMsg = ResourcesLang(877)
            For L = 0 To 2
                LabelInfo = "COM " & L.ToString
                Select Case L
                    Case 0
                        ' Each port record starts at Page_Addr, parsed as hex (or 0 without PLC),
                        ' plus a per-port offset of 32, VARS_STR or 48. Example: Page_Addr "1000"
                        ' on port 0 gives &H1020, padded to "001020". Unlike FITC, this padding
                        ' never truncates.
                        CompRiga = Hex(Convert.ToInt32(If(Terminale.Plc, Terminale.Page_Addr, "0"), 16) + 32)
                    Case 1
                        CompRiga = Hex(Convert.ToInt32(If(Terminale.Plc, Terminale.Page_Addr, "0"), 16) + VARS_STR)
                    Case Else
                        CompRiga = Hex(Convert.ToInt32(If(Terminale.Plc, Terminale.Page_Addr, "0"), 16) + 48)
                End Select
                CompRiga = CompRiga.PadLeft(6, "0").ToUpper
                CompRiga &= LeggiDatoSettings(Terminale.SerialiSet(L).Protocollo)
                ' A NO_PROTO port gets zeros for baud, parity, stops, addresses, PLC count and
                ' area, while Bits is written either way. Hex turns the numeric strings into
                ' numbers before padding.
                CompRiga &= Hex(If(Terminale.SerialiSet(L).Protocollo = "NO_PROTO", "0", Terminale.SerialiSet(L).Baud)).ToString.PadLeft(8, "0").ToUpper
                CompRiga &= Terminale.SerialiSet(L).Bits.PadLeft(2, "0")
                CompRiga &= If(Terminale.SerialiSet(L).Protocollo = "NO_PROTO", "00", LeggiDatoSettings(Terminale.SerialiSet(L).Parita))
                CompRiga &= If(Terminale.SerialiSet(L).Protocollo = "NO_PROTO", "00", Terminale.SerialiSet(L).Stops.PadLeft(2, "0"))
                ' Or evaluates both sides, so VtAddr, and PlcAddr below, must not be Nothing even
                ' on NO_PROTO ports. "NONE" in any letter case gives "00".
                If Terminale.SerialiSet(L).Protocollo = "NO_PROTO" Or _
                   Terminale.SerialiSet(L).VtAddr.ToUpper = "NONE" Then
                    CompRiga &= "00"
                Else
                    CompRiga &= Hex(Terminale.SerialiSet(L).VtAddr).PadLeft(2, "0")
                End If
                If Terminale.SerialiSet(L).Protocollo = "NO_PROTO" Or _
                   Terminale.SerialiSet(L).PlcAddr.ToUpper = "NONE" Then
                    CompRiga &= "00"
                Else
                    CompRiga &= Hex(Terminale.SerialiSet(L).PlcAddr).PadLeft(2, "0")
                End If
                CompRiga &= If(Terminale.SerialiSet(L).Protocollo = "NO_PROTO", "00", Hex(Terminale.SerialiSet(L).NrPlc).PadLeft(2, "0"))
                CompRiga &= If(Terminale.SerialiSet(L).Protocollo = "NO_PROTO", "0000", Hex(Terminale.SerialiSet(L).PlcArea).PadLeft(4, "0"))
                CompRiga &= "0000"
                ScriviRigaS20(CompRiga)
            Next

            LabelMsg = ResourcesLang(878)
            LabelInfo = String.Empty
            GeneraliS20 = New StrutturaGeneraliS20
            ' The general record sits 128 above the base address.
            GeneraliS20.ORG = Hex(Convert.ToInt32(If(Terminale.Plc, Terminale.Page_Addr, "0"), 16) + 128)
            CompRiga = FITC(GeneraliS20.ORG)
            If Terminale.Ini_Page < 0 Then Terminale.Ini_Page = 0
            ' GeneraliS20 keeps these values as decimal strings padded to four, but the record
            ' gets them in hex: Ini_Page 20 is stored as "0020" and written as "0014", because Hex
            ' converts the decimal string first.
            GeneraliS20.Ini_Page = Terminale.Ini_Page.ToString.PadLeft(4, "0")
            CompRiga &= Hex(GeneraliS20.Ini_Page).PadLeft(4, "0")
            If Terminale.TimePaginaIniz < 0 Then Terminale.TimePaginaIniz = 0
            GeneraliS20.Ini_Delay = Terminale.TimePaginaIniz.ToString.PadLeft(4, "0")
            CompRiga &= Hex(GeneraliS20.Ini_Delay).PadLeft(4, "0")
            GeneraliS20.n_Lang = Lingue.Count.ToString.PadLeft(4, "0")
            CompRiga &= Hex(GeneraliS20.n_Lang).PadLeft(4, "0")
            ' Any display type other than TEXT or NONE counts the graphic pages and alarms.
            If Terminale.Display = "TEXT" Then
                GeneraliS20.n_Pages = PaginaText.Count.ToString.PadLeft(4, "0")
                GeneraliS20.n_All = AllarmeText.Count.ToString.PadLeft(4, "0")
            ElseIf Terminale.Display = "NONE" Then
                GeneraliS20.n_Pages = "0000"
                GeneraliS20.n_All = "0000"
            Else
                GeneraliS20.n_Pages = PaginaGraph.Count.ToString.PadLeft(4, "0")
                GeneraliS20.n_All = AllarmeGraph.Count.ToString.PadLeft(4, "0")
            End If
            CompRiga &= Hex(GeneraliS20.n_Pages).PadLeft(4, "0")
            CompRiga &= Hex(GeneraliS20.n_All).PadLeft(4, "0")
            If Terminale.Plc Then
                ' The cycle time is converted to hex only for PLC projects; the stored string is
                ' appended as is below.
                GeneraliS20.TCiclo = Hex(CycleTime(Terminale.TCiclo)).PadLeft(4, "0")
            Else
                GeneraliS20.TCiclo = "0000"
            End If
            CompRiga &= GeneraliS20.TCiclo
            GeneraliS20.LocalAlrAd = Hex(Terminale.LocalAlarmAddr).PadLeft(4, "0")
            ' LocalAlrAd is always computed but only appended without PLC, so that record is four
            ' characters longer.
            If Not (Terminale.Plc) Then CompRiga &= GeneraliS20.LocalAlrAd
            ScriviRigaS20(CompRiga)

            ' Reset before generation, because ScriviPagineS20 and ScriviPagineS20Grafico emit
            ' exactly nVars variable entries.
            nVars = 0

            LabelMsg = ResourcesLang(879)
            LabelInfo = String.Empty
            s20ArrayList()

            ' Cancellation is raised as an ApplicationException so it reaches the first Catch and
            ' reports the cancel message; it is only checked at this point.
            If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))

            LabelMsg = ResourcesLang(880)
            s20Pagina()

            LabelMsg = ResourcesLang(881)
            s20VarPagina()

            ' The pointer-resolution steps follow all generation and come before the final record,
            ' which writes ArrayListS20's pointer fields.
            If Terminale.Display = "TEXT" Then
                LabelMsg = ResourcesLang(882)
                s20Allarmi()

                LabelMsg = ResourcesLang(883)
                LabelInfo = String.Empty
                ResolvePtrArrayList()

                LabelMsg = ResourcesLang(884)
                LabelInfo = String.Empty
                ResolvePtrVarPagina()
            Else
                LabelMsg = ResourcesLang(424)
                s20AllarmiGraph()

                LabelMsg = ResourcesLang(883)
                LabelInfo = String.Empty
                ResolvePtrArrayListGrafico()

                LabelMsg = ResourcesLang(884)
                LabelInfo = String.Empty
                ResolvePtrVarPaginaGrafico()

                LabelMsg = ResourcesLang(887)
                LabelInfo = String.Empty
                ResolvePtrAllarmiGrafici()
            End If

            ' Compiled ladder only: the origin, the three list pointers, one pointer per page, per
            ' alarm and per language, then the bodies. With interpreted ladder, neither this
            ' record nor the closing line is written here.
            If Not (Terminale.LadderInterpretato) Then
                LabelMsg = ResourcesLang(885)
                LabelInfo = String.Empty
                CompRiga = FITC(ArrayListS20.ORG)
                CompRiga &= ArrayListS20.PtrLang_List
                CompRiga &= ArrayListS20.PtrPage_List
                CompRiga &= ArrayListS20.PtrAlrm_List
                For L = 0 To NumPag - 1
                    CompRiga &= ArrayListS20.PtrPage(L)
                Next
                For M = 0 To NumAlr - 1
                    CompRiga &= ArrayListS20.PtrAlrm(M)
                Next
                For O = 0 To Lingue.Count - 1
                    CompRiga &= ArrayListS20.PtrLang(O)
                Next
                If Terminale.Display = "TEXT" Then
                    CompRiga &= ScriviPagineS20()
                Else
                    CompRiga &= ScriviPagineS20Grafico()
                End If
                ScriviRigaS20(CompRiga)
            End If

            ' The closing line is written verbatim, bypassing ScriviRigaS20.
            If Not (Terminale.LadderInterpretato) Then FileWriter.WriteLine("S9030000FC")

            ' Closing here flushes the file before True is returned; the Finally block closes it
            ' again, which StreamWriter tolerates.
            If Not (FileWriter Is Nothing) Then FileWriter.Close()

            Return True

        Catch ex As ApplicationException
            MsgCompila = ResourcesLang(316)
            TitCompila = ResourcesLang(191)
            FlgOK = False
            FlgCloseComp = True
            Return False

        Catch ex As Exception
            ' Any other failure shows the exception's own message under a different title.
            MsgCompila = ex.Message
            TitCompila = ResourcesLang(112)
            FlgOK = False
            FlgCloseComp = True
            Return False

        Finally
            ' Runs on every path, including when the StreamWriter constructor itself failed.
            If Not (FileWriter Is Nothing) Then FileWriter.Close()
            FileWriter = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Trims, then forces the length to 4 for interpreted ladder or 6 otherwise. Longer values keep
    ''' the rightmost characters ("1234567" becomes "234567"), shorter ones are zero-padded ("A0"
    ''' becomes "0000A0"). The content is not checked.
    ''' </summary>
    Public Function FITC(ByVal myInd As String) As String
        ' Formatta le variabili interne per il compilatore
        Dim A As Integer
        FITC = Trim(myInd)
        A = If(Terminale.LadderInterpretato, 4, 6)
        If FITC.Length > A Then
            FITC = FITC.Substring(FITC.Length - A)
        Else
            FITC = FITC.PadLeft(A, "0")
        End If
    End Function

    ''' <summary>
    ''' Concatenates the text-display body in a fixed order: NumPag pages, nVars variables, the
    ''' string and bit-string variables with non-empty Testo only, then each alarm's Testo. NumPag,
    ''' NumAlr and nVars must already be set by the generation steps.
    ''' </summary>
    Public Function ScriviPagineS20() As String

        ScriviPagineS20 = String.Empty

        For Contatore As Integer = 0 To NumPag - 1

            ScriviPagineS20 &= TrovaDimensionePagina(Contatore)

        Next

        For N As Integer = 0 To nVars - 1

            ScriviPagineS20 &= TrovaDimensioneVariabile(N, 0)

        Next

        For N As Integer = 0 To ArrayStrS20.Count - 1

            If ArrayStrS20(N).Testo <> String.Empty Then ScriviPagineS20 &= TrovaDimensioneStrVariabile(N)

        Next

        For N As Integer = 0 To ArrayBitStrS20.Count - 1

            If ArrayBitStrS20(N).Testo <> String.Empty Then ScriviPagineS20 &= TrovaDimensioneBitStrVariabile(N)

        Next

        For C As Integer = 0 To NumAlr - 1

            ScriviPagineS20 &= AllarmeS20(C).Testo

        Next

        Return ScriviPagineS20
    End Function

    ''' <summary>
    ''' Same order as ScriviPagineS20 but with graphic pages and alarms, plus each compiled image as
    ''' NCol, NRow and Mappa, placed between the bit-string variables and the alarms.
    ''' </summary>
    Public Function ScriviPagineS20Grafico() As String

        ScriviPagineS20Grafico = String.Empty

        For Contatore As Integer = 0 To NumPag - 1

            ScriviPagineS20Grafico &= TrovaDimensionePaginaGrafica(Contatore)

        Next

        For N As Integer = 0 To nVars - 1

            ScriviPagineS20Grafico &= TrovaDimensioneVariabile(N, 0)

        Next

        For N As Integer = 0 To ArrayStrS20.Count - 1

            If ArrayStrS20(N).Testo <> String.Empty Then ScriviPagineS20Grafico &= TrovaDimensioneStrVariabile(N)

        Next

        For N As Integer = 0 To ArrayBitStrS20.Count - 1

            If ArrayBitStrS20(N).Testo <> String.Empty Then ScriviPagineS20Grafico &= TrovaDimensioneBitStrVariabile(N)

        Next

        For N As Integer = 0 To ImgCompilate.Count - 1

            ScriviPagineS20Grafico &= ImgCompilate(N).NCol & ImgCompilate(N).NRow & ImgCompilate(N).Mappa

        Next

        For C As Integer = 0 To NumAlr - 1

            ScriviPagineS20Grafico &= TrovaDimensioneAllarmeGrafico(C)

        Next

        ' The function-name variable holds the result, so without interpreted ladder falling off
        ' the end returns the body unchanged; with it, 7AB7 is appended.
        If Terminale.LadderInterpretato Then Return ScriviPagineS20Grafico & "7AB7"

    End Function

End Class
