' Reads a range of the terminal's EEPROM into a text file, or writes a range back to the device
' from such a file, over the serial or remote port. btnStart_Click checks the start and end values
' and asks for a file. It then disables the controls, enables TimerEEprom and runs LeggiEEprom or
' ScriviEEprom on ThreadTx. The worker and the timer share ValByteTX, ValByteTotali, MsgError,
' FlgRangeFound, CntWord and FlgClose: the worker updates them and sets FlgClose last, and the
' timer draws progress and, on FlgClose, restores the form and shows the result. FlgRdWrEEprom
' True means reading, and rbBYTE or rbWORD selects byte or word units, which sets StepBW and the
' combo lists.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit
Imports System.IO

Public Class frmEEprom
#Region "Dichiarazioni"
    ''' <summary>
    ''' Copy of FlgStartDebug taken when a transfer starts; the timer uses it to turn the debugger
    ''' back on after the worker has switched it off.
    ''' </summary>
    Private FlgRunDebug As Boolean

    ''' <summary>
    ''' Set by ScriviEEprom once a file line at or past the start address is found; if still False
    ''' after a write, the timer reports that the range was not found.
    ''' </summary>
    Private FlgRangeFound As Boolean
    ''' <summary>
    ''' Number of 4-word blocks sent by ScriviEEprom; the timer compares CntWord*4 (times 2 in byte
    ''' mode) with the requested span.
    ''' </summary>
    Private CntWord As Int32
    ''' <summary>
    ''' Result text set by the worker; empty means success. The timer reads it only after FlgClose
    ''' is set, then clears it.
    ''' </summary>
    Private MsgError As String
    ''' <summary>
    ''' Combo units per 4-word device block: 8 in byte mode, 4 in word mode, set by
    ''' AggiornaElenchiIniFin. Combo values are divided by it to get block numbers.
    ''' </summary>
    Private StepBW As Int32
    ''' <summary>
    ''' Set True as the last step of the worker's Finally, so the timer sees MsgError and the
    ''' counters in their final state; the timer clears it.
    ''' </summary>
    Private FlgClose As Boolean

    ''' <summary>
    ''' Per selezione File
    ''' </summary>
    Private myStream As Stream = Nothing

    ''' <summary>
    ''' Progress total and progress so far, both in combo units, written by the worker and shown by
    ''' TimerEEprom.
    ''' </summary>
    Private ValByteTotali As Int32
    Private ValByteTX As Int32
    ''' <summary>
    ''' Current block number (combo value / StepBW). The device address of a block is StartAddr*4;
    ''' ScriviEEprom advances it by one per block sent.
    ''' </summary>
    Private StartAddr As Integer
    ''' <summary>
    ''' In read mode the end value itself; in write mode end minus start, which is also the progress
    ''' total.
    ''' </summary>
    Private RealEnd As Integer
    ''' <summary>
    ''' Largest value the combos accept, the EEPROM size in the chosen unit, e.g. 16KB is 16384
    ''' bytes or 8192 words; TextChanged clamps to it.
    ''' </summary>
    Private EndWrite As Integer
    ''' <summary>
    ''' In LeggiEEprom the first byte or word number of the current block; in ScriviEEprom the count
    ''' of values collected for the current block.
    ''' </summary>
    Private AddrBase As Integer

    ''' <summary>
    ''' Start and end values copied on the UI thread before ScriviEEprom starts, used for progress,
    ''' the stop test and the final block check.
    ''' </summary>
    Private WordIniziale As Integer
    Private WordFinale As Integer

    Private FileEEprom As String
    ''' <summary>
    ''' Scratch text used by the workers: the address hex, then the framed command; in ScriviEEprom
    ''' it also collects the hex data of the current block.
    ''' </summary>
    Private sTmp As String
    Private StringToSend As String

    ''' <summary>
    ''' Each device request covers 4 words (8 bytes). The read command carries this as two hex
    ''' digits ("04"), the write command as one character with code 4.
    ''' </summary>
    Private Const EEPROM_WORD_WR As Integer = 4
    Private Const EEPROM_WORD_RD As Integer = 4
#End Region

    ''' <summary>
    ''' Only raises FlgAnnulla; the running worker checks it after each block or file line and stops
    ''' with the cancel message.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        FlgAnnulla = True
    End Sub

    ''' <summary>
    ''' Validates the range, picks the file and starts the worker; nothing starts if a check fails
    ''' or a dialog is cancelled.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Try
            ' Non-numeric combo text throws here and is shown by the Catch.
            If Convert.ToInt32(cmbWordFinale.Text) < Convert.ToInt32(cmbWordIniziale.Text) Then
                MessageBox.Show(ResourcesLang(367), If(FlgRdWrEEprom, ResourcesLang(7), ResourcesLang(8)), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' No EEPROM size set for the terminal means nothing is started, with no message.
            If Terminale.EEProm = String.Empty Then Exit Sub

            ' Convert.ToInt32 on the Double quotient rounds to nearest with halves to even: in
            ' word mode a start of 10 gives 2.5 → block 2, a start of 14 gives 3.5 → block 4.
            StartAddr = Convert.ToInt32(Convert.ToInt32(cmbWordIniziale.Text) / StepBW)

            ''Fine
            If FlgRdWrEEprom Then
                RealEnd = Convert.ToInt32(cmbWordFinale.Text)
            Else
                RealEnd = Convert.ToInt32(cmbWordFinale.Text) - Convert.ToInt32(cmbWordIniziale.Text)
            End If

            If RealEnd <= 0 Then
                MessageBox.Show(ResourcesLang(368), If(FlgRdWrEEprom, ResourcesLang(7), ResourcesLang(8)), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim saveFileDialog1 As SaveFileDialog
            Dim FileDialog As OpenFileDialog

            If FlgRdWrEEprom Then
                myStream = Nothing

                saveFileDialog1 = New SaveFileDialog()

                saveFileDialog1.InitialDirectory = My.Settings.DirApriVarie
                saveFileDialog1.Filter = ResourcesLang(604) + " (*.txt)|*.txt"
                saveFileDialog1.FilterIndex = 1
                saveFileDialog1.RestoreDirectory = False
                saveFileDialog1.OverwritePrompt = True

                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    My.Settings.DirApriVarie = IO.Path.GetDirectoryName(saveFileDialog1.FileName)
                    My.Settings.Save()

                    FileEEprom = saveFileDialog1.FileName

                    If FileEEprom = String.Empty Then Exit Sub
                    ' The stream is opened on the UI thread and handed to LeggiEEprom through
                    ' myStream, which wraps and closes it.
                    myStream = saveFileDialog1.OpenFile

                    ' Controls, including the BYTE/WORD radios the worker reads, stay disabled
                    ' until the timer sees FlgClose.
                    GestioneOggetti(False)

                    FlgAnnulla = False

                    TimerEEprom.Enabled = True

                    ThreadTx = New Threading.Thread(AddressOf LeggiEEprom)
                    ThreadTx.Start()
                End If
            Else
                FileDialog = New OpenFileDialog()

                FileDialog.InitialDirectory = My.Settings.DirApriVarie
                FileDialog.Filter = ResourcesLang(604) + " (*.txt)|*.txt"
                FileDialog.FilterIndex = 1
                FileDialog.RestoreDirectory = False

                If FileDialog.ShowDialog = DialogResult.OK Then
                    FileEEprom = FileDialog.FileName

                    If Not File.Exists(FileEEprom) Then
                        MessageBox.Show(ResourcesLang(109) + FileEEprom + " " + ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    ' The combo text is converted to Integer here, so ScriviEEprom can use the
                    ' range without touching the combos.
                    WordIniziale = cmbWordIniziale.Text
                    WordFinale = cmbWordFinale.Text

                    GestioneOggetti(False)

                    FlgAnnulla = False

                    TimerEEprom.Enabled = True

                    ThreadTx = New Threading.Thread(AddressOf ScriviEEprom)
                    ThreadTx.Start()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, If(FlgRdWrEEprom, ResourcesLang(7), ResourcesLang(8)), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Flips read/write mode and reruns the Load logic so captions, icons and lists match the new
    ''' mode.
    ''' </summary>
    Private Sub btnCambio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCambio.Click
        FlgRdWrEEprom = Not FlgRdWrEEprom

        frmEEprom_Load(sender, e)
    End Sub

    Private Sub Controls_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWordIniziale.GotFocus, cmbWordFinale.GotFocus
        Dim prop As KryptonComboBox = CType(sender, KryptonComboBox)
        prop.SelectAll()
    End Sub

    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass; any other key with Alt, Ctrl or Shift is swallowed, as is any key
    ''' that is not a digit or an editing or arrow key, so only decimal digits can be typed.
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbWordIniziale.KeyDown, cmbWordFinale.KeyDown
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            Return
        End If
        If e.Alt Or e.Control Or e.Shift Then
            e.SuppressKeyPress = True
        End If
        If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up) Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub Controls_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWordIniziale.LostFocus, cmbWordFinale.LostFocus
        Try
            Dim prop As KryptonComboBox = CType(sender, KryptonComboBox)

            ' Selects the list item at index value/StepBW, rounded as in btnStart_Click, e.g. word
            ' mode 12 → index 3; an index outside the list throws and is shown. Green marks a
            ' committed value.
            prop.SelectedIndex = CInt(Convert.ToInt32(prop.Text) / StepBW)
            prop.StateCommon.ComboBox.Back.Color1 = Color.Chartreuse
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWordIniziale.TextChanged, cmbWordFinale.TextChanged
        Try
            Dim prop As KryptonComboBox = CType(sender, KryptonComboBox)

            ' Red marks text not yet committed by LostFocus.
            prop.StateCommon.ComboBox.Back.Color1 = Color.Red

            ' Setting Text re-enters this handler with "0".
            If prop.Text = String.Empty Then prop.Text = "0" ''Rischio!!!

            ' Values above EndWrite are clamped to it; non-numeric text throws into the Catch.
            If Convert.ToInt32(prop.Text) > EndWrite Then prop.Text = EndWrite.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Thread"
    ''' <summary>
    ''' Writes a six-line header, then reads blocks StartAddr to RealEnd/StepBW-1 and writes one
    ''' line per byte or word. Example word mode 8..16: StepBW 4, blocks 2 and 3, device addresses
    ''' 0008 and 000C, words 8 to 15, total 8.
    ''' </summary>
    Private Sub LeggiEEprom()
        FlgRunDebug = FlgStartDebug
        FileWriter = Nothing

        FlgRemote = My.Settings.SerRem

        ' With debugging active the debugger is switched off and the thread waits 1 s before using
        ' the port; FlgRunDebug lets the timer turn it back on.
        If FlgStartDebug Then
            MDIMain.SpegniDebugger(True)
            Threading.Thread.Sleep(1000) ''Aspetto 1 sec
        End If

        Try
            ' Even on this early exit Finally runs and sets FlgClose, so the timer restores the
            ' form.
            If myStream Is Nothing Then Exit Sub

            Dim TestStringa As String

            FileWriter = New StreamWriter(myStream)
            FileWriter.WriteLine("Model=" + Terminale.Nome)
            FileWriter.WriteLine(Terminale.Descrizione)
            FileWriter.WriteLine("Date: " + Date.Today)
            FileWriter.WriteLine("EEprom: " + Terminale.EEProm)
            ' Records the unit; ScriviEEprom instead takes the unit from each data line's prefix.
            FileWriter.WriteLine(If(rbBYTE.Checked, "BYTE", "WORD"))
            FileWriter.WriteLine(String.Empty)

            OpenSerRemPort()

            ValByteTX = 0
            ' Example byte mode 16..32: StepBW 8, StartAddr 2, end block 4, total (4-2)*8 = 16
            ' bytes.
            ValByteTotali = (Convert.ToInt32(RealEnd / StepBW) - StartAddr) * StepBW

            For i As Int32 = StartAddr To Convert.ToInt32(RealEnd / StepBW) - 1
                ' Device address is the block number times 4 (4 words per block), as four hex
                ' digits.
                sTmp = Hex(i * 4).PadLeft(4, "0")

                ValByteTX = (i - StartAddr) * StepBW

                ' Read request: "00e", the address and the word count "04"; block 3 gives
                ' "00e000C04".
                StringToSend = "00e" + sTmp + Hex(EEPROM_WORD_RD).PadLeft(2, "0")

                ' Framed with STX, the CalcolaCheck checksum and ETX; sTmp now starts with STX, so
                ' the address sits at index 4 to 7.
                sTmp = Convert.ToChar(STX) + StringToSend + CalcolaCheck(StringToSend) + Convert.ToChar(ETX)

                TestStringa = SendString(sTmp)

                ' A short reply containing the character with code 15 is a refusal; this
                ' ArgumentException becomes the "NACK !" message.
                If TestStringa.Contains(Convert.ToChar(CByte(15))) And TestStringa.Length < 8 Then
                    Throw New ArgumentException("NACK !")
                End If

                If rbBYTE.Checked Then
                    ' The address is read back from the frame; in byte mode the word address times
                    ' 2 is the first byte number, e.g. 000C → 24, and the 8 bytes are two hex
                    ' digits each from index 1 of the reply.
                    AddrBase = Convert.ToInt32(sTmp.Substring(4, 4), 16) * 2

                    For j As Int32 = 0 To 7
                        FileWriter.WriteLine("BYTE " + (AddrBase + j).ToString.PadLeft(5, "0"c) + "[dec]= " + TestStringa.Substring(1 + j * 2, 2) + " h")
                    Next
                Else
                    ' Word mode takes four 4-digit hex words from index 1. The line layout puts
                    ' the address at 5..9 and the value at 17, which ScriviEEprom relies on.
                    AddrBase = Convert.ToInt32(sTmp.Substring(4, 4), 16)

                    For j As Int32 = 0 To 3
                        FileWriter.WriteLine("WORD " + (AddrBase + j).ToString.PadLeft(5, "0"c) + "[dec]= " + TestStringa.Substring(1 + j * 4, 4) + " h")
                    Next
                End If

                ' Cancellation is checked after each block, so the current block is already in the
                ' file when the read stops.
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            Next

            FileWriter.WriteLine(String.Empty)
            FileWriter.WriteLine("END")

            ' Sets progress to 100%, since ValByteTX in the loop only reaches the start of the
            ' last block.
            ValByteTX = ValByteTotali

            MsgError = String.Empty
        Catch ex As ArgumentException
            MsgError = "NACK !"
        Catch ex As ApplicationException
            MsgError = ResourcesLang(316)
        Catch ex As Exception
            MsgError = ex.Message
        Finally
            ' Runs in every outcome: the file is closed, the port released, and FlgClose set last
            ' for the timer.
            If FileWriter IsNot Nothing Then
                FileWriter.Close()
                FileWriter = Nothing
            End If

            If myStream IsNot Nothing Then myStream.Close()

            ChiudiCom()

            FlgClose = True
        End Try
    End Sub

    ''' <summary>
    ''' Reads file lines until "END" and collects values at or past the start address. Each full
    ''' block of 4 words or 8 bytes goes out as one write command, and the loop stops at the end
    ''' address. Expects the line layout that LeggiEEprom writes.
    ''' </summary>
    Private Sub ScriviEEprom()
        FlgRunDebug = FlgStartDebug

        Dim FileReader As StreamReader = Nothing

        FlgRemote = My.Settings.SerRem

        If FlgStartDebug Then
            MDIMain.SpegniDebugger(True)
            Threading.Thread.Sleep(1000) ''Aspetto 1 sec
        End If

        Try
            Dim TestStringa As String
            Dim ValueFromFile As String = String.Empty

            Dim flgFindModel As Boolean
            Dim AddrExamined As Int32

            ''Apro File
            FileReader = New StreamReader(FileEEprom, System.Text.Encoding.UTF8)

            ''Valore Percentuale
            ValByteTX = 0
            ' Progress total is the span (end minus start) from btnStart_Click.
            ValByteTotali = RealEnd

            ' Only the first non-empty line is checked for the "MODEL" prefix; a line shorter than
            ' 5 characters makes Substring throw ArgumentOutOfRangeException, reported with its
            ' own message.
            flgFindModel = True

            FlgRangeFound = False

            CntWord = 0
            AddrBase = 0

            sTmp = String.Empty

            OpenSerRemPort()

            Do While Not FileReader.EndOfStream
                ''Leggo linea
                ValueFromFile = FileReader.ReadLine

                If ValueFromFile = "END" Then Exit Do

                If ValueFromFile.Length > 0 Then
                    If flgFindModel Then
                        flgFindModel = False

                        If ValueFromFile.Substring(0, 5).ToUpper <> "MODEL" Then Throw New ArgumentNullException(ResourcesLang(483))
                    End If

                    ' Only lines starting with ADDR, BYTE or WORD carry data, and ADDR lines are
                    ' handled like BYTE lines (two hex digits, byte addresses); header lines are
                    ' skipped.
                    If ValueFromFile.Length > 4 AndAlso (ValueFromFile.Substring(0, 4).ToUpper = "ADDR" Or ValueFromFile.Substring(0, 4).ToUpper = "BYTE" Or ValueFromFile.Substring(0, 4).ToUpper = "WORD") Then
                        If ValueFromFile.Substring(0, 4).ToUpper = "WORD" Then
                            ' The start threshold is converted from StartAddr into the unit of the
                            ' line kind.
                            AddrExamined = Convert.ToInt32(StartAddr * 4)
                        Else
                            AddrExamined = Convert.ToInt32(StartAddr * 4) * 2
                        End If

                        ' Address digits are at 5..9. Example byte mode start 16: StartAddr 2,
                        ' threshold 16 for BYTE lines and 8 for WORD lines; the threshold moves up
                        ' one block per block sent.
                        If Convert.ToInt32(ValueFromFile.Substring(5, 5)) >= AddrExamined Then
                            FlgRangeFound = True

                            If ValueFromFile.Substring(0, 4).ToUpper = "WORD" Then
                                ' Either kind yields 16 hex digits per block: four 4-digit words
                                ' or eight 2-digit bytes.
                                sTmp += ValueFromFile.Substring(17, 4)
                            Else
                                sTmp += ValueFromFile.Substring(17, 2)
                            End If

                            AddrBase += 1

                            ' AddrBase counts values in the current block: the block is full after
                            ' 4 WORD lines or 8 BYTE or ADDR lines.
                            If AddrBase >= 4 * If(ValueFromFile.Substring(0, 4).ToUpper = "WORD", 1, 2) Then
                                AddrBase = 0

                                ' Progress in combo units is StartAddr*StepBW minus the start
                                ' value, taken before the block is sent.
                                ValByteTX = Convert.ToInt32(StartAddr * StepBW) - WordIniziale


                                ' Write command: "00E", the address from the StartAddr counter
                                ' rather than from the file line, the 16 data digits and the
                                ' character with code 4. Lines must therefore run contiguously
                                ' from the start address.
                                StringToSend = "00E" + Hex(StartAddr * 4).PadLeft(4, "0") + sTmp + Convert.ToChar(EEPROM_WORD_WR)

                                sTmp = Convert.ToChar(STX) + StringToSend + CalcolaCheck(StringToSend) + Convert.ToChar(ETX)

                                TestStringa = SendString(sTmp)

                                ' Same refusal test as in LeggiEEprom.
                                If TestStringa.Contains(Convert.ToChar(CByte(15))) And TestStringa.Length < 8 Then
                                    Throw New ArgumentException("NACK !")
                                End If

                                sTmp = String.Empty

                                ' Advancing StartAddr also raises the start threshold and gives
                                ' the next block's device address.
                                StartAddr += 1
                                CntWord += 1

                                If ValueFromFile.Substring(0, 4).ToUpper = "WORD" Then
                                    ' The stop test runs on the last line of a block and converts
                                    ' the end value to the line's unit: word mode 8..16 stops once
                                    ' word 15 is sent; a byte-mode end of 32 read against WORD
                                    ' lines stops at word 15 (32\2-1).
                                    If Convert.ToInt32(ValueFromFile.Substring(5, 5)) >= (Convert.ToInt32(WordFinale) \ If(rbBYTE.Checked, 2, 1)) - 1 Then Exit Do
                                Else
                                    ' For byte lines a word-mode end is doubled: an end of 16
                                    ' words stops at byte 31.
                                    If Convert.ToInt32(ValueFromFile.Substring(5, 5)) >= (Convert.ToInt32(WordFinale) * If(rbBYTE.Checked, 1, 2)) - 1 Then Exit Do
                                End If
                            End If
                        End If
                    End If
                End If

                ' Checked once per file line, skipped lines included.
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(316))
            Loop

            ' Success sets progress to the total even if the loop ended early at "END"; the timer
            ' then checks CntWord against the span.
            ValByteTX = ValByteTotali

            MsgError = String.Empty
        Catch ex As ArgumentNullException
            MsgError = ResourcesLang(483)
        Catch ex As ArgumentOutOfRangeException
            MsgError = ex.Message
        Catch ex As ArgumentException
            MsgError = "NACK !"
        Catch ex As ApplicationException
            MsgError = ResourcesLang(316)
        Catch ex As Exception
            MsgError = ex.Message
        Finally
            ' File and port are released in every outcome; FlgClose is set last so the timer reads
            ' final values.
            If FileReader IsNot Nothing Then FileReader.Close()

            ChiudiCom()

            FlgClose = True
        End Try
    End Sub
#End Region

#Region "Aggiornamenti Visualizzazione"
    ''' <summary>
    ''' Stato False locks the buttons, range combos and BYTE/WORD radios during a transfer and shows
    ''' the wait label; btnAnnulla is not touched, so it stays usable for cancelling.
    ''' </summary>
    Private Sub GestioneOggetti(ByVal Stato As Boolean)
        btnStart.Enabled = Stato
        btnEsci.Enabled = Stato
        btnCambio.Enabled = Stato

        cmbWordIniziale.Enabled = Stato
        cmbWordFinale.Enabled = Stato

        rbBYTE.Enabled = Stato
        rbWORD.Enabled = Stato

        lblAttendere.Visible = Not Stato
    End Sub

    ''' <summary>
    ''' Polls the worker's shared fields on the UI thread; this is the only place where progress and
    ''' results are shown.
    ''' </summary>
    Private Sub TimerEEprom_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerEEprom.Tick
        Try
            lblValByteTotali.Text = ValByteTotali.ToString
            lblValByteTotali.Refresh()

            ProgressBar.Maximum = ValByteTotali

            ' Value is updated only while it does not exceed Maximum, since a ProgressBar throws
            ' on a larger Value.
            If ValByteTX <= ValByteTotali Then ProgressBar.Value = ValByteTX

            lblValByteTx.Text = ValByteTX.ToString
            lblValByteTx.Refresh()

            If ValByteTotali = 0 Then
                lblPercentuale.Text = "0 %"
            Else
                ' Integer percentage, e.g. 6 of 16 → 37 %; the zero test above avoids dividing by
                ' zero before the worker sets the total.
                lblPercentuale.Text = (100 * ValByteTX \ (ValByteTotali - 0)).ToString + " %"
            End If

            ProgressBar.Refresh()
            ProgressBar.PerformStep()

            ' After the worker finishes: restore the controls, stop the timer and clear the flags
            ' so the next Start begins from a clean state.
            If FlgClose Then
                GestioneOggetti(True)
                ResettaVisualizzazione()

                TimerEEprom.Enabled = False

                FlgAnnulla = False

                FlgClose = False

                If MsgError = String.Empty Then
                    If FlgRdWrEEprom Then
                        MessageBox.Show(ResourcesLang(353), ResourcesLang(7), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' For a write, no line at the start address is an error, and a block count
                        ' that does not cover the span is a warning; e.g. byte 16..32 needs 2
                        ' blocks, 2*4*2 = 16.
                        If Not FlgRangeFound Then
                            MessageBox.Show(ResourcesLang(369), ResourcesLang(8), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ElseIf CntWord * 4 * If(rbBYTE.Checked, 2, 1) <> (WordFinale - WordIniziale) Then
                            MessageBox.Show(ResourcesLang(370), ResourcesLang(8), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(ResourcesLang(353), ResourcesLang(8), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                Else
                    MessageBox.Show(MsgError, ResourcesLang(If(FlgRdWrEEprom, 7, 8)), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                MsgError = String.Empty

                ' Turns the debugger back on if the transfer switched it off.
                If FlgRunDebug Then MDIMain.AccendiDebugger()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Form"
    Private Sub frmEEprom_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Re-enables the main window's TimerLampeggio, which Load switches off while this form is
        ' open.
        MDIMain.TimerLampeggio.Enabled = True
    End Sub

    ''' <summary>
    ''' F1 exit, F2 mode switch and F3/F4 unit choice act only while the control is enabled, so they
    ''' are ignored during a transfer.
    ''' </summary>
    Private Sub frmEEprom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                If btnEsci.Enabled Then btnEsci_Click(sender, e)
            Case Keys.F2
                If btnCambio.Enabled Then btnCambio_Click(sender, e)
            Case Keys.F3
                If rbBYTE.Enabled Then
                    rbBYTE.Checked = True

                    BYTE_WORD_Click(rbBYTE, e)
                End If
            Case Keys.F4
                If rbWORD.Enabled Then
                    rbWORD.Checked = True

                    BYTE_WORD_Click(rbWORD, e)
                End If
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "Info.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Also rerun by btnCambio_Click after a mode switch.
    ''' </summary>
    Private Sub frmEEprom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Icon = SceltaIconaForm()

        GestioneOggetti(True)

        AggiornaTestiEEprom()

        FlgTx = 4

        ''Popola le combo di Inizio e Fine
        AggiornaElenchiIniFin()

        MDIMain.TimerLampeggio.Enabled = False

        FlgAnnulla = False

        FlgClose = False
    End Sub

    Private Sub BYTE_WORD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWORD.Click, rbBYTE.Click
        AggiornaElenchiIniFin()
    End Sub

    Private Sub BYTE_WORD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbWORD.KeyDown, rbBYTE.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim prop As KryptonRadioButton = CType(sender, KryptonRadioButton)
            prop.Checked = True

            AggiornaElenchiIniFin()
        End If
    End Sub

    ''' <summary>
    ''' Sets StepBW and EndWrite from the unit and Terminale.EEProm, updates captions, and fills
    ''' both combos from a resource list file, selecting the first item. Any unrecognised size is
    ''' treated as 16KB.
    ''' </summary>
    Private Sub AggiornaElenchiIniFin()
        Try
            frmWait.lblMessaggio.Text = String.Empty

            frmWait.Show()
            frmWait.Refresh()

            cmbWordIniziale.Items.Clear()
            cmbWordFinale.Items.Clear()

            ''Prendo i valori dai files
            Dim ValueFromFile() As String
            Dim PathFile As String

            If rbBYTE.Checked Then
                StepBW = 8

                Select Case Terminale.EEProm
                    Case "16KB"
                        PathFile = WorkDirectory + "\Resources\Eeprom\EEPROM_16KB_BYTE.txt"
                        EndWrite = 16384
                    Case "64KB"
                        PathFile = WorkDirectory + "\Resources\Eeprom\EEPROM_64KB_BYTE.txt"
                        EndWrite = 65536
                    Case "128KB"
                        PathFile = WorkDirectory + "\Resources\Eeprom\EEPROM_128KB_BYTE.txt"
                        EndWrite = 131072
                    Case Else
                        PathFile = WorkDirectory + "\Resources\Eeprom\EEPROM_16KB_BYTE.txt"
                        EndWrite = 16384
                End Select

                lblWordIniziale.Text = "BYTE - " + ResourcesLang(364)
                lblWordFinale.Text = "BYTE - " + ResourcesLang(365)
            Else
                StepBW = 4

                Select Case Terminale.EEProm
                    Case "16KB"
                        PathFile = WorkDirectory + "\Resources\Eeprom\EEPROM_16KB_WORD.txt"
                        ' Word limits are half the byte counts: 16KB → 8192 words.
                        EndWrite = 8192
                    Case "64KB"
                        PathFile = WorkDirectory + "\Resources\Eeprom\EEPROM_64KB_WORD.txt"
                        EndWrite = 32768
                    Case "128KB"
                        PathFile = WorkDirectory + "\Resources\Eeprom\EEPROM_128KB_WORD.txt"
                        EndWrite = 65536
                    Case Else
                        PathFile = WorkDirectory + "\Resources\Eeprom\EEPROM_16KB_WORD.txt"
                        EndWrite = 8192
                End Select

                lblWordIniziale.Text = "WORD - " + ResourcesLang(364)
                lblWordFinale.Text = "WORD - " + ResourcesLang(365)
            End If

            If FlgRdWrEEprom Then
                If rbBYTE.Checked Then
                    lblDaTrasmettere.Text = "BYTE - " + ResourcesLang(764)
                    lblTrasmessi.Text = "BYTE - " + ResourcesLang(765)
                Else
                    lblDaTrasmettere.Text = "WORD - " + ResourcesLang(764)
                    lblTrasmessi.Text = "WORD - " + ResourcesLang(765)
                End If
            Else
                If rbBYTE.Checked Then
                    lblDaTrasmettere.Text = ResourcesLang(300) + " "
                    lblTrasmessi.Text = ResourcesLang(301) + " "
                Else
                    lblDaTrasmettere.Text = ResourcesLang(762) + " "
                    lblTrasmessi.Text = ResourcesLang(763) + " "
                End If
            End If

            ReDim ValueFromFile(0)
            ' Each line of the file becomes one combo item; LostFocus picks items by value/StepBW.
            ValueFromFile = IO.File.ReadAllLines(PathFile)

            cmbWordIniziale.Items.AddRange(ValueFromFile)
            cmbWordFinale.Items.AddRange(ValueFromFile)

            ' An empty list file makes this throw; the Catch reports it.
            cmbWordIniziale.SelectedIndex = 0
            cmbWordFinale.SelectedIndex = 0

            cmbWordIniziale.StateCommon.ComboBox.Back.Color1 = Color.Chartreuse
            cmbWordFinale.StateCommon.ComboBox.Back.Color1 = Color.Chartreuse

            frmWait.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the mode-dependent captions and the connection label; in remote mode it also fills
    ''' ServerAddress, PortNumber and DatiCOM from Terminale's IP settings.
    ''' </summary>
    Private Sub AggiornaTestiEEprom()
        Me.Text = If(FlgRdWrEEprom, ResourcesLang(7), ResourcesLang(8))

        rbBYTE.Text = If(FlgRdWrEEprom, ResourcesLang(760), ResourcesLang(761)) + " BYTE [F3]"
        rbWORD.Text = If(FlgRdWrEEprom, ResourcesLang(760), ResourcesLang(761)) + " WORD [F4]"

        picLeggiEEprom.Visible = FlgRdWrEEprom

        picScriviEEprom.Visible = Not FlgRdWrEEprom

        lblTitolo.Text = ResourcesLang(366) + " : "

        btnAnnulla.Text = ResourcesLang(10) + " [ESC] "
        btnEsci.Text = ResourcesLang(9) + " [ F1 ] "
        btnCambio.Text = ResourcesLang(136) + If(FlgRdWrEEprom, ResourcesLang(8), ResourcesLang(7)) + " [ F2 ] "

        ResettaVisualizzazione()

        lblAttendere.Text = ResourcesLang(314)
        lblDaTrasmettere.Text = ResourcesLang(300)
        lblTrasmessi.Text = ResourcesLang(301)
        lblStato.Text = ResourcesLang(302)

        If Not My.Settings.SerRem Then
            Dim CntSpeed As String

            If Terminale.CanOpen Then
                CntSpeed = "115200"
            Else
                CntSpeed = "19200"
            End If

            ' PortaComPC is shown plus one, e.g. 0 → "COM 1"; the speed is 115200 for CanOpen
            ' terminals, otherwise 19200.
            lblCOM.Text = "COM " + CStr(My.Settings.PortaComPC + 1) + " : " + CntSpeed

        Else
            ServerAddress = Terminale.IP_Addr(0) + "." + Terminale.IP_Addr(1) + "." + Terminale.IP_Addr(2) + "." + Terminale.IP_Addr(3)
            PortNumber = CInt(Terminale.IP_Port)

            DatiCOM = ServerAddress + " : " + CStr(PortNumber)

            lblCOM.Text = DatiCOM
        End If

        ProgressBar.Value = 0

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Clears the progress display; called from AggiornaTestiEEprom and when a transfer ends.
    ''' </summary>
    Private Sub ResettaVisualizzazione()
        lblValByteTx.Text = "0"
        lblValByteTotali.Text = "0"
        lblPercentuale.Text = "0 %"

        ProgressBar.Value = 0

        lblAttendere.Visible = False
    End Sub
#End Region
End Class
