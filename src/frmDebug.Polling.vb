' Runs the online debug session: while FlgStartDebug stays true, each pass either sends one
' pending write or reads back the watched addresses and turns the hex text into display strings in
' ValueDATA. Before the loop, in programming mode it resets the online state of every ladder
' component, and when not remote it sets up the serial port from the stored baud setting. Each
' read pass refreshes the visible window of network or function-block components through
' CheckCompAddrOnline, then polls the debug list through ReadAddress. Any exception stops the
' session and records a message and title. Option Compare Text makes the "=" and "<>" string tests
' below case-insensitive.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit


Partial Class frmDebug
    Inherits KryptonForm

    Public Sub Polling()
        Try
            FlgTx = 4

            If Terminale.Programmazione = True Then
                ' SelectView 2 walks the networks and any other value walks the function blocks. X
                ' runs over Dimensione_Y and Y over Dimensione_X, so X is the row index.
                ' Components with BitMap 1 are skipped. All others are marked for redraw, with
                ' their status cleared and all four online values zeroed.
                For Index = 0 To If(SelectView = 2, Network.Count - 1, FunctionBlock.Count - 1)
                    For X = 0 To If(SelectView = 2, Network(Index).Dimensione_Y - 1, FunctionBlock(Index).Dimensione_Y - 1)
                        For Y = 0 To If(SelectView = 2, Network(Index).Dimensione_X - 1, FunctionBlock(Index).Dimensione_X - 1)
                            With If(SelectView = 2, Network(Index).Componenti(X).Item(Y), FunctionBlock(Index).Componenti(X).Item(Y))
                                If .BitMap <> 1 Then
                                    .RefreshOnline = True
                                    .StatoOnline = False
                                    For z = 0 To 3
                                        .ValueDataOnline(z) = 0L
                                    Next
                                End If

                            End With
                        Next
                    Next
                Next
            End If

            If FlgRemote = False Then
                ' Setting 1 and any unlisted value both fall to 19200 baud.
                Select Case My.MySettings.Default.BaudRateOnLine
                    Case 0
                        SettingPort(9600)
                    Case 2
                        SettingPort(38400)
                    Case 3
                        SettingPort(115200)
                    Case 4
                        SettingPort(230400)
                    Case 5
                        SettingPort(460800)
                    Case Else
                        SettingPort(19200)
                End Select
                ' The read timeout is 3000 ms over a modem and 1000 ms otherwise.
                ComRS232.ReadTimeout = If(FlgModemConnesso = True, 3000, 1000)
            End If
            Do While FlgStartDebug = True
                If FlgRemote = False Then
                    ' The port is reopened at the start of any pass that finds it closed, so it
                    ' must be configured before the loop.
                    If ComRS232.IsOpen = False Then
                        ComRS232.Open()
                    End If
                End If

                ' A pending write takes the whole pass and reads wait for the next iteration. The
                ' flag is cleared first so each request is sent once.
                If FlgWrite = True Then   'SCRITTURA
                    FlgWrite = False
                    ' With the simulator on, only INP addresses go to WriteINPSimulator;
                    ' everything else uses WriteAddress.
                    If FlgSimulatore = True AndAlso ElencoDebug(IdWrite).Indirizzo.StartsWith("INP") = True Then
                        WriteINPSimulator(ElencoDebug(IdWrite).Indirizzo, WriteVal)
                    Else
                        WriteAddress(ElencoDebug(IdWrite).Indirizzo, ElencoDebug(IdWrite).Dimensione, WriteVal)
                    End If
                Else
                    If (SelectView = 2 Or SelectView = 3) AndAlso Terminale.Programmazione = True Then
                        ' Only the visible window from FirstRow..LastRow and FirstCol..LastCol is
                        ' polled.
                        For RowOnline = FirstRow To LastRow
                            LastStato = True
                            For ColOnline = FirstCol To LastCol
                                ' Past the grid edge, setting RowOnline to LastRow and leaving the
                                ' inner loop also ends the outer loop, because its Next steps past
                                ' LastRow. A column overflow therefore ends the whole scan, not
                                ' just that row.
                                If RowOnline >= If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y) Or ColOnline >= If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X) Then
                                    RowOnline = LastRow  '' <-- volutamente non NEXT
                                    Exit For
                                End If
                                Dim CompM As StrutturaComponente
                                If SelectView = 2 Then
                                    CompM = Network(IdNet).Componenti(RowOnline)(ColOnline)
                                ElseIf SelectView = 3 Then
                                    CompM = FunctionBlock(IdFB).Componenti(RowOnline)(ColOnline)
                                Else
                                    RowOnline = LastRow  '' <-- volutamente non NEXT
                                    Exit For     'esce dal ciclo
                                End If
                                CheckCompAddrOnline(CompM, RowOnline, ColOnline)

                                ' Components that CheckCompAddrOnline flagged for refresh lose
                                ' their cached image, so it is redrawn, and the flag is reset.
                                If CompM.RefreshOnline = True Then
                                    CompM.CompImage = Nothing
                                    CompM.RefreshOnline = False
                                End If

                            Next
                        Next
                    End If

                    ' The component open in the function-block editor is polled too, but only when
                    ' a saved position exists (FBSaveR >= 0).
                    If frmFunctionBlock.Visible = True AndAlso FBSaveR >= 0 Then CheckCompAddrOnline(CompFunBlock, FBSaveR, FBSaveC)

                    For IndexDebug = 0 To ElencoDebug.Count - 1  'Aggiornamento contenuti
                        Dim StatoCopy = True
                        ' With the "ALL" option, only rows in the displayed range are read; others
                        ' keep their previous ValueDATA. The range includes one row past the last
                        ' shown: first row 10 with 5 shown covers indices 10 to 15.
                        If CheckSetDebug.CheckedButton.Tag.ToString = "ALL" AndAlso Not (IndexDebug >= dgvDebugger.FirstDisplayedScrollingRowIndex AndAlso IndexDebug <= dgvDebugger.FirstDisplayedScrollingRowIndex + dgvDebugger.DisplayedRowCount(True)) Then
                            StatoCopy = False
                        End If

                        If StatoCopy = True Then
                            ' 16-bit entries allow values up to 65535 padded to 5 digits; all
                            ' others allow up to 4294967295 padded to 10 digits.
                            Dim maxValue As Int64 = If(ElencoDebug(IndexDebug).Dimensione = "WORD_WIDE", 65535UL, 4294967295UL)
                            Dim maxLen As Integer = If(ElencoDebug(IndexDebug).Dimensione = "WORD_WIDE", 5, 10)

                            Dim iAddress As String = CheckIdVarFromAddress(ElencoDebug(IndexDebug).Indirizzo)
                            Dim Valore As String = ReadAddress(iAddress, ElencoDebug(IndexDebug).Dimensione)
                            ' Entries beyond the end of ValueDATA are still read, but their result
                            ' is dropped.
                            If IndexDebug < ValueDATA.Count Then
                                Dim intY As Int64
                                Dim MInt As String
                                Try
                                    ' Parsing the returned text as hex checks it. Text that cannot
                                    ' be parsed turns the entry into "Read Error" and skips all
                                    ' formatting.
                                    intY = Convert.ToInt64(Valore, 16)
                                    MInt = intY.ToString
                                    If IndexDebug < ValueDATA.Count Then ValueDATA(IndexDebug) = Valore
                                Catch ex As Exception
                                    If IndexDebug < ValueDATA.Count Then ValueDATA(IndexDebug) = "Read Error"
                                End Try

                                If ValueDATA(IndexDebug) <> "Read Error" Then
                                    If ElencoDebug(IndexDebug).Indirizzo.Contains("FLAG" & Separatore) = True Or ElencoDebug(IndexDebug).Indirizzo.Contains("INP" & Separatore) = True Or ElencoDebug(IndexDebug).Indirizzo.Contains("SYS" & Separatore) = True Or ElencoDebug(IndexDebug).Indirizzo.Contains("RTF" & Separatore) = True _
                                                                Or ElencoDebug(IndexDebug).Indirizzo.Contains("CNT" & Separatore) = True Or ElencoDebug(IndexDebug).Indirizzo.Contains("TIM" & Separatore) = True Or ElencoDebug(IndexDebug).Indirizzo.Contains("OUT" & Separatore) = True Then
                                        ' For bit areas, the number after the separator is the bit
                                        ' index, and Mod 16 picks the bit within the 16-bit word.
                                        ' Index 35 gives 35 Mod 16 = 3 and mask 8, so word 0x000C
                                        ' (12 And 8 = 8) shows "1". The "1"/"0" then passes
                                        ' through the format below.
                                        Dim iBit As Integer = ElencoDebug(IndexDebug).Indirizzo.IndexOf(Separatore)
                                        Dim iMod As Integer = CInt(ElencoDebug(IndexDebug).Indirizzo.Substring(iBit + 1)) Mod 16
                                        ValueDATA(IndexDebug) = If(((Convert.ToInt64(ValueDATA(IndexDebug), 16)) And (CLng(Math.Pow(2, iMod)))) > 0, "1", "0")
                                    End If

                                    Dim Formt = ElencoDebug(IndexDebug).Tipo

                                    If Formt = "WORD" Then
                                        ValueDATA(IndexDebug) = Convert.ToInt64(ValueDATA(IndexDebug), 16).ToString()  'word
                                    ElseIf Formt = "WORD_0" Then
                                        ValueDATA(IndexDebug) = Convert.ToInt64(ValueDATA(IndexDebug), 16).ToString().PadLeft(maxLen, "0")  'word_0
                                    ElseIf Formt = "INT" Then         'Integer
                                        If ElencoDebug(IndexDebug).Dimensione = "WORD_WIDE" Then
                                            ' Values above 32767 are shown as 16-bit two's
                                            ' complement negatives: 0xFFFE = 65534 gives 65536 -
                                            ' 65534 = 2, so "-2". 0x0010 gives "+16".
                                            If Convert.ToInt32(ValueDATA(IndexDebug), 16) > 32767 Then
                                                ValueDATA(IndexDebug) = "-" & (maxValue + 1 - Convert.ToInt32(ValueDATA(IndexDebug), 16)).ToString
                                            Else
                                                ValueDATA(IndexDebug) = "+" & Convert.ToInt32(ValueDATA(IndexDebug), 16).ToString
                                            End If
                                        Else
                                            ' Convert.ToInt32 from hex reads 32-bit two's
                                            ' complement directly, so "FFFFFFFF" gives -1. Only
                                            ' non-negative results need the added "+".
                                            ValueDATA(IndexDebug) = Convert.ToInt32(ValueDATA(IndexDebug), 16).ToString
                                            If ValueDATA(IndexDebug).StartsWith("-") = False Then ValueDATA(IndexDebug) = "+" & ValueDATA(IndexDebug)
                                        End If

                                    ElseIf Formt = "INT_0" Then         'Integer_0
                                        If ElencoDebug(IndexDebug).Dimensione = "WORD_WIDE" Then
                                            ' This uses the same 32767 threshold as INT (65535 \
                                            ' 2), but with zero padding: 0xFFFE becomes "-00002".
                                            If Convert.ToInt32(ValueDATA(IndexDebug), 16) > maxValue \ 2 Then
                                                ValueDATA(IndexDebug) = "-" & (maxValue + 1 - Convert.ToInt32(ValueDATA(IndexDebug), 16)).ToString.PadLeft(maxLen, "0")
                                            Else
                                                ValueDATA(IndexDebug) = "+" & Convert.ToInt32(ValueDATA(IndexDebug), 16).ToString.PadLeft(maxLen, "0")
                                            End If
                                        Else
                                            Dim ValInt32 As Integer = Convert.ToInt32(ValueDATA(IndexDebug), 16)
                                            ' Widening to Long before Math.Abs avoids the overflow
                                            ' Abs would throw for Integer.MinValue. "FFFFFFFE"
                                            ' becomes "-0000000002".
                                            ValueDATA(IndexDebug) = If(ValInt32 < 0, "-", "+") & Math.Abs(CLng(ValInt32)).ToString.PadLeft(maxLen, "0")
                                        End If
                                    ElseIf Formt = "HEXA" Then
                                        ' The hex text is padded to at least 4 digits.
                                        ValueDATA(IndexDebug) = ValueDATA(IndexDebug).ToString.PadLeft(4, "0") 'HEXA
                                    ElseIf Formt = "BIN" Then         'binary
                                        Dim strbin As String = String.Empty

                                        ' Bits are appended least-significant first and then
                                        ' reversed. A zero value still yields one "0" because the
                                        ' loop body runs before the test. The value 5 gives "101",
                                        ' shown as "0000 0000 0000 0101" for a 16-bit entry.
                                        intY = Convert.ToInt64(ValueDATA(IndexDebug), 16)
                                        Do
                                            strbin &= intY Mod 2
                                            intY \= 2
                                        Loop While intY > 0
                                        If ElencoDebug(IndexDebug).Dimensione = "WORD_WIDE" Then
                                            strbin = StrReverse(strbin).PadLeft(16, "0")    ' WORD_WIDE
                                            ValueDATA(IndexDebug) = strbin.Substring(0, 4) & " " & strbin.Substring(4, 4) & " " & strbin.Substring(8, 4) & " " & strbin.Substring(12, 4)
                                        Else
                                            strbin = StrReverse(strbin).PadLeft(32, "0")    ' DWORD_WIDE
                                            ValueDATA(IndexDebug) = strbin.Substring(0, 4) & " " & strbin.Substring(4, 4) & " " & strbin.Substring(8, 4) & " " & strbin.Substring(12, 4) & " " & strbin.Substring(16, 4) & " " & strbin.Substring(20, 4) & " " & strbin.Substring(24, 4) & " " & strbin.Substring(28, 4)
                                        End If
                                    ElseIf Formt = "TIMER" Then         'timer
                                        ' The value is read as seconds and shown as
                                        ' minutes:seconds, with minutes not capped at 59: 0x7B =
                                        ' 123 gives "02:03".
                                        intY = Convert.ToInt64(ValueDATA(IndexDebug), 16)
                                        Dim other As String = (intY Mod 60).ToString.PadLeft(2, "0")
                                        ValueDATA(IndexDebug) = (intY \ 60).ToString.PadLeft(2, "0") & ":" & other
                                    ElseIf Formt = "STRING" Then         'string
                                        ' The padded hex text is shown with a "(String)" suffix.
                                        ValueDATA(IndexDebug) = ValueDATA(IndexDebug).ToString.PadLeft(4, "0") & "(String)"
                                    End If
                                Else
                                    ValueDATA(IndexDebug) = "Read Error"
                                End If
                            End If
                        End If
                        ' A stop request is checked after every entry, so a long list does not
                        ' delay ending the session.
                        If FlgStartDebug = False Then Exit Do
                    Next
                End If
            Loop
        Catch ex As ArgumentOutOfRangeException  'ex1  Indice localizzato fuori dall'array
            ' Each handler closes the port, stores the exception message, builds a title tagged
            ' [1], [6], [7] or [5] by exception type, and clears FlgStartDebug so the session does
            ' not continue.
            ChiudiCom()
            MessaggioDebug = ex.Message : TitoloDebug = ResourcesLang(112) & " [1]" : FlgStartDebug = False
        Catch ex As InvalidOperationException  '6
            ChiudiCom()
            MessaggioDebug = ex.Message : TitoloDebug = ResourcesLang(112) & " [6]" : FlgStartDebug = False
        Catch ex As UnauthorizedAccessException '7
            ChiudiCom()
            MessaggioDebug = ex.Message : TitoloDebug = ResourcesLang(112) & " [7]" : FlgStartDebug = False
        Catch ex As Exception    '5
            ChiudiCom()
            MessaggioDebug = ex.Message : TitoloDebug = ResourcesLang(112) & " [5]" : FlgStartDebug = False
        Finally
            ' The port is closed on every exit, including a normal end of the loop, even though
            ' the handlers above have already closed it.
            ChiudiCom()
        End Try
    End Sub

End Class
