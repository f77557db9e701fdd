' Downloads up to eight data logs from a connected device over the serial link and writes each log
' with a usable descriptor to its own CSV file. ScaricaFileLog pauses a running debugger and opens
' the port. For each log it reads four descriptor words through ReadAddress, each checked by
' AnalizzaRisposta. It then reads fixed-size records word by word with framed requests through
' SendString, until the log area ends or a record fails its date checks. The shared FileWriter
' field, the port and the wait form are released in the Finally block, which also restarts the
' debugger if it was running at the start; nvalAddr accumulates across logs, so they are read in
' order 0 to 7.
Option Compare Text

Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmDebug
    Inherits KryptonForm

#Region " Metodi Scarica File Log "

    ''' <summary>
    ''' FlgMDIMain chooses whether the debugger is stopped and restarted through MDIMain or through
    ''' this form; FlgLogInFlash selects flash reads ("q" command, 8-digit byte addresses) or EEPROM
    ''' reads ("e" command, 4-digit word addresses).
    ''' </summary>
    Public Sub ScaricaFileLog(ByVal FlgMDIMain As Boolean, ByVal FlgLogInFlash As Boolean)

        If MessageBox.Show(ResourcesLang(1259) & ControlChars.NewLine & If(FlgLogInFlash, "[FLASH]", "[EEPROM]"), ResourcesLang(1253) & " " & ResourcesLang(1254) & If(FlgLogInFlash, " : FLASH", " : EEPROM"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Dim FinestraSalva As New SaveFileDialog
            Dim FinestraMain As Stream = Nothing
            Dim ScegliSalva As Integer
            FileWriter = Nothing

            FinestraSalva.Title = ResourcesLang(3)
            FinestraSalva.InitialDirectory = My.Settings.DirSalvaVarie
            FinestraSalva.Filter = ResourcesLang(1254) & " (*.csv)|*.csv"
            FinestraSalva.FilterIndex = 2
            FinestraSalva.RestoreDirectory = False
            FinestraSalva.OverwritePrompt = True
            FinestraSalva.FileName = "LogFile.csv"
            ScegliSalva = FinestraSalva.ShowDialog

            If Not ScegliSalva = DialogResult.OK Then
                Exit Sub
            End If

            My.Settings.DirSalvaVarie = Path.GetDirectoryName(FinestraSalva.FileName)
            My.Settings.Save()

            ' Captured before the debugger is stopped, so that Finally knows whether to restart
            ' it.
            Dim FlgTmpStartDebug As Boolean = FlgStartDebug

            Try

                If FlgStartDebug Then
                    If FlgMDIMain Then
                        MDIMain.SpegniDebugger(False)
                    Else
                        SpegniDebugger()
                    End If
                    System.Threading.Thread.Sleep(1000)
                End If

                ChiudiFormSempreInPrimoPiano()

                FlgTx = 4

                FlgRemote = My.Settings.SerRem

                OpenSerRemPort()

                frmWait.lblMessaggio.Text = ResourcesLang(1253) & " " & ResourcesLang(1254)
                frmWait.lblInfo.Text = String.Empty
                frmWait.Show()
                frmWait.BringToFront()

                Dim LogScaricatiCorrettamente As Boolean = True
                ' Offset of the current log within the log area; it grows by each log's size after
                ' that log is read, so each log starts after all earlier ones.
                Dim nvalAddr As Integer = 0

                For NumeroLog = 0 To 7

                    ' Each log has four consecutive descriptor words starting at 372: start,
                    ' total, written and size; log index 2, for example, uses addresses 380 to
                    ' 383.
                    Dim StartAddresLogOfListRx As Integer = 372 + NumeroLog * 4
                    Dim StartBitLogOfListRx As String = ReadAddress(StartAddresLogOfListRx.ToString, "WORD_WIDE")
                    ' Any unparseable descriptor reply marks the download as failed and skips the
                    ' remaining logs; files already written are kept.
                    If Not AnalizzaRisposta(StartBitLogOfListRx) Then
                        LogScaricatiCorrettamente = False
                        Exit For
                    End If

                    Dim BitLengthTotal As String = ReadAddress((StartAddresLogOfListRx + 1).ToString, "WORD_WIDE")
                    If Not AnalizzaRisposta(BitLengthTotal) Then
                        LogScaricatiCorrettamente = False
                        Exit For
                    End If

                    Dim BitLengthWrite As String = ReadAddress((StartAddresLogOfListRx + 2).ToString, "WORD_WIDE")
                    If Not AnalizzaRisposta(BitLengthWrite) Then
                        LogScaricatiCorrettamente = False
                        Exit For
                    End If

                    Dim SizeEach As String = ReadAddress((StartAddresLogOfListRx + 3).ToString, "WORD_WIDE")
                    If Not AnalizzaRisposta(SizeEach) Then
                        LogScaricatiCorrettamente = False
                        Exit For
                    End If

                    ' A log with a zero start, total or size, or with total below start, gets no
                    ' file and does not advance nvalAddr.
                    If Convert.ToInt32(StartBitLogOfListRx, 16) > 0 AndAlso Convert.ToInt32(BitLengthTotal, 16) > 0 AndAlso Convert.ToInt32(BitLengthWrite, 16) >= 0 AndAlso Convert.ToInt32(SizeEach, 16) > 0 AndAlso Convert.ToInt32(BitLengthTotal, 16) >= Convert.ToInt32(StartBitLogOfListRx, 16) Then

                        Dim LogWriteLocation As Integer = 1
                        ' Drops the last four characters (".csv") and appends the 1-based index,
                        ' so LogFile.csv becomes LogFile_3.csv for log index 2.
                        Dim FName As String = FinestraSalva.FileName.Substring(0, FinestraSalva.FileName.Length - 4) + "_" + (NumeroLog + 1).ToString + ".csv"
                        FileWriter = New StreamWriter(FName, False)
                        ' Record width in words: three date/time words plus one word per value;
                        ' start 0x10 and total 0x14 give 8 words, with values at indexes 3 to 7.
                        Dim BufferDim As Integer = Convert.ToInt32(BitLengthTotal, 16) - Convert.ToInt32(StartBitLogOfListRx, 16) + 4
                        Dim BufferArray(BufferDim - 1) As String
                        Dim STmp As String = String.Empty

                        ' The header gets one title per value column (BufferDim - 3), taken only
                        ' where Logs has a title for this log and position.
                        For AddrON = 0 To BufferDim - 4

                            If NumeroLog < Logs.Count AndAlso AddrON < Logs(NumeroLog).Log_Titles.Count Then
                                STmp += Logs(NumeroLog).Log_Titles(AddrON) + If(AddrON < BufferDim - 4, ",", String.Empty)
                            End If

                        Next

                        FileWriter.WriteLine("TIME,DATA," + STmp)

                        Do

                            For AddrON = 0 To BufferDim - 1

                                ' Each word gets up to three attempts, each preceded by a 5 ms
                                ' wait; a fourth pass throws, which aborts the whole download
                                ' through Catch.
                                For TentativiReadByte As Integer = 0 To 3

                                    System.Threading.Thread.Sleep(5)

                                    If TentativiReadByte > 2 Then
                                        Throw New ArgumentException(ResourcesLang(112) & " : " & ResourcesLang(407))
                                    End If

                                    Dim TmpStartAddr As String
                                    Dim TmpWrite As String

                                    If FlgLogInFlash Then

                                        ' Flash addresses count bytes, 2 per word;
                                        ' LogWriteLocation starts at 1, so the -1 puts the first
                                        ' word of a log exactly at nvalAddr past the base.
                                        TmpStartAddr = Hex(33554432 + nvalAddr + LogWriteLocation + AddrON * 2 - 1).PadLeft(8, "0"c)
                                        TmpWrite = "00q" + TmpStartAddr + "01"

                                    Else

                                        ' EEPROM addresses count words; because LogWriteLocation
                                        ' starts at 1, the first word read is one past
                                        ' StartLogAddr + nvalAddr.
                                        TmpStartAddr = Hex(Terminale.StartLogAddr + nvalAddr + LogWriteLocation + AddrON).PadLeft(4, "0"c)
                                        TmpWrite = "00e" + TmpStartAddr + "01"

                                    End If

                                    ' Frame sent: 0x02, the command, the CalcolaCheck checksum of
                                    ' the command, then 0x03.
                                    TmpStartAddr = Convert.ToChar(&H2) + TmpWrite + CalcolaCheck(TmpWrite) + Convert.ToChar(&H3)

                                    Dim StrRitorno As String = SendString(TmpStartAddr)

                                    ' A short reply containing 0x0F counts as a failed read and is
                                    ' retried; any other reply keeps the four characters after the
                                    ' first as the word.
                                    If StrRitorno.Contains(Convert.ToChar(&HF)) And StrRitorno.Length < 8 Then
                                        'Errore
                                    Else
                                        BufferArray(AddrON) = StrRitorno.Substring(1, 4)
                                        Exit For
                                    End If

                                Next

                            Next

                            ' Word 1 holds the month in its high byte and the day in its low byte,
                            ' and word 0 holds the year; 0x0C1F gives day 31, month 12.
                            Dim TmpStr As String = Convert.ToInt32(BufferArray(1).Substring(2, 2), 16).ToString.PadLeft(2, "0"c) + " / " + Convert.ToInt32(BufferArray(1).Substring(0, 2), 16).ToString.PadLeft(2, "0"c) + " / " + Convert.ToInt32(BufferArray(0), 16).ToString
                            ' Word 2 holds the hour in its high byte and the minute in its low
                            ' byte; 0x0E05 gives "14:05".
                            Dim TmpStrTime As String = Convert.ToInt32(BufferArray(2).Substring(0, 2), 16).ToString.PadLeft(2, "0"c) + ":" + Convert.ToInt32(BufferArray(2).Substring(2, 2), 16).ToString.PadLeft(2, "0"c)
                            STmp = String.Empty

                            For AddrON = 0 To BufferDim - 4

                                STmp += Convert.ToInt32(BufferArray(3 + AddrON), 16).ToString + If(AddrON < BufferDim - 4, ",", String.Empty)

                            Next

                            ' A record is written only when its year runs from 1900 to the current
                            ' year and its day, month, hour and minute are in range. A record with
                            ' all-zero date words is skipped but reading continues; any other
                            ' record, such as erased 0xFFFF data, ends this log.
                            If Not BufferArray(0) = "FFFF" AndAlso Convert.ToInt32(BufferArray(0), 16) >= 1900 AndAlso Convert.ToInt32(BufferArray(0), 16) <= Now.Year AndAlso Convert.ToInt32(BufferArray(1).Substring(2, 2), 16) >= 1 AndAlso Convert.ToInt32(BufferArray(1).Substring(2, 2), 16) <= 31 AndAlso Convert.ToInt32(BufferArray(1).Substring(0, 2), 16) >= 1 AndAlso Convert.ToInt32(BufferArray(1).Substring(0, 2), 16) <= 12 AndAlso Convert.ToInt32(BufferArray(2).Substring(2, 2), 16) >= 0 AndAlso Convert.ToInt32(BufferArray(2).Substring(2, 2), 16) <= 59 AndAlso Convert.ToInt32(BufferArray(2).Substring(0, 2), 16) >= 0 AndAlso Convert.ToInt32(BufferArray(2).Substring(0, 2), 16) <= 23 Then

                                FileWriter.WriteLine(TmpStrTime + "," + TmpStr + "," + STmp)

                            ElseIf BufferArray(0) = "0000" AndAlso BufferArray(1) = "0000" AndAlso BufferArray(2) = "0000" Then

                            Else
                                Exit Do
                            End If

                            ' Advances one record: 2 bytes per word in flash, one address per word
                            ' in EEPROM.
                            If FlgLogInFlash Then
                                LogWriteLocation += BufferDim * 2
                            Else
                                LogWriteLocation += BufferDim
                            End If

                            frmWait.lblInfo.Text = "Log " & (NumeroLog + 1).ToString & " : " & LogWriteLocation.ToString
                            frmWait.Refresh()
                            frmWait.BringToFront()

                        Loop While Not If(FlgLogInFlash, LogWriteLocation >= Convert.ToInt32(SizeEach, 16) * 1000 + (BufferDim * 2), LogWriteLocation >= Convert.ToInt32(SizeEach, 16))

                        ' Reached when the position reaches SizeEach in EEPROM, or SizeEach * 1000
                        ' plus one record in flash, or when a record fails the date checks.
                        FileWriter.Close()

                        If FlgLogInFlash Then
                            ' The next log starts SizeEach * 1024 bytes later in flash, or
                            ' SizeEach words later in EEPROM.
                            nvalAddr += Convert.ToInt32(SizeEach, 16) * 1024
                        Else
                            nvalAddr += Convert.ToInt32(SizeEach, 16)
                        End If

                    End If
                Next

                System.Threading.Thread.Sleep(500)

                ChiudiCom()

                ' This flag only reports descriptor read failures; failed record reads arrive
                ' through Catch instead.
                If Not LogScaricatiCorrettamente Then
                    MessageBox.Show(ResourcesLang(894), ResourcesLang(1253) & " " & ResourcesLang(1254), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show(ResourcesLang(353), ResourcesLang(1253) & " " & ResourcesLang(1254), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                frmWait.Close()
                MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Finally also runs after success, so the port and wait form are closed a second
                ' time; the writer is closed here if a log was interrupted mid-file.
                If Not FileWriter Is Nothing Then FileWriter.Close()
                FileWriter = Nothing
                ChiudiCom()
                frmWait.Close()
                If FlgTmpStartDebug Then
                    If FlgMDIMain Then
                        MDIMain.AccendiDebugger()
                    Else
                        AccendiDebugger()
                    End If
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the reply parses as a hexadecimal Int64, such as "00A3"; any parse
    ''' failure, such as a non-hex reply, returns False. Callers then convert the same text again
    ''' with Convert.ToInt32.
    ''' </summary>
    Public Function AnalizzaRisposta(ByVal ReadData As String) As Boolean
        Try
            Dim Check As String = Convert.ToInt64(ReadData, 16).ToString
        Catch ex As Exception
            ReadData = "Read Error"
        End Try

        If ReadData = "Read Error" Then
            Return False
        End If
        Return True
    End Function

#End Region

End Class
