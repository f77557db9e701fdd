' Handles the main form's File and Edit menu commands: saving and loading the debugger variable
' list, saving and loading a function block file, erasing flash over the remote serial link,
' reopening recent projects, keeping the four-entry recent list, exiting, and undo/redo. The save
' handlers write through the form-level FileWriter, and each handler clears it before use.
' Undo/redo moves ActualID as a step counter and IdUndo as a circular slot index from 0 to 29,
' then calls CaricaUndo and AggiornaUndoRedo so the buttons match the new position. Option Compare
' Text makes every "=" string comparison here case-insensitive, which the recent-file
' deduplication relies on.
Option Compare Text

Imports System.IO
Imports System.Convert
Imports System.Threading
Imports System.Globalization, System.Resources
Imports System.Security.Cryptography
Imports System.Text
Imports System.Drawing.Printing

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Menù File"
    Private Sub tsmSalvaElencoVarDebug_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmSalvaElencoVarDebug.Click
        ' An empty list only shows a warning, so no empty .deb file is ever created.
        If ElencoDebug.Count <= 0 Then
            MessageBox.Show(ResourcesLang(999), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim sdlg As New SaveFileDialog()
        Dim fs As System.IO.Stream = Nothing
        ' FileWriter is a shared form field; clearing it first keeps the Finally block from
        ' closing a writer left over from another operation.
        FileWriter = Nothing
        Try
            sdlg.Title = ResourcesLang(3)
            sdlg.InitialDirectory = My.Settings.DirSalvaVarie

            sdlg.Filter = ResourcesLang(996) & " (*.deb)|*.deb|" & ResourcesLang(604) & " (*.txt)|*.txt"
            sdlg.FilterIndex = 1
            sdlg.RestoreDirectory = False
            sdlg.OverwritePrompt = True

            ' The DialogResult is compared as an integer, where 1 is OK; Cancel or any other
            ' result exits, and the Finally block still runs.
            Dim ris As Integer = CInt(sdlg.ShowDialog())
            If ris <> 1 Then Exit Sub
            fs = sdlg.OpenFile()
            If fs Is Nothing Then Exit Sub

            FileWriter = New StreamWriter(fs)

            My.Settings.DirSalvaVarie = Path.GetDirectoryName(sdlg.FileName)
            My.Settings.Save()

            ' Output is one section header, the count, then three keys per variable with a
            ' zero-based index; two variables give NUM_VAR_DEBUG=2 followed by
            ' VarDebug_0_Indirizzo through VarDebug_1_Dimensione.
            FileWriter.WriteLine("[Variabili Debugger]")
            FileWriter.WriteLine("NUM_VAR_DEBUG=" & ElencoDebug.Count)
            Dim i As Integer = 0
            For Each VarDebug As StrutturaVarDebug In ElencoDebug
                FileWriter.WriteLine("VarDebug_" & i & "_Indirizzo=" & VarDebug.Indirizzo)
                FileWriter.WriteLine("VarDebug_" & i & "_Tipo=" & VarDebug.Tipo)
                FileWriter.WriteLine("VarDebug_" & i & "_Dimensione=" & VarDebug.Dimensione)
                i += 1
            Next

            ' The list name is recorded only after every line has been written, just before the
            ' group box texts are refreshed.
            NomeElencoVarDebug = Path.GetFileName(sdlg.FileName)

            FileWriter.Close()
            AggiornaTestiGroupCasellaStrumenti()
            MessageBox.Show(ResourcesLang(353), ResourcesLang(997), MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' After a normal save the writer and stream are already closed here, and closing them
            ' again has no effect; on an exception this is where they get closed.
            If Not FileWriter Is Nothing Then FileWriter.Close()
            FileWriter = Nothing
            If Not fs Is Nothing Then fs.Close()
        End Try
    End Sub

    Private Sub tsmCaricaElencoVarDebug_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCaricaElencoVarDebug.Click
        Dim FileReader As System.IO.StreamReader = Nothing
        Dim dlg As New OpenFileDialog()
        Dim Riga As String = String.Empty

        FaseApriFile = 0
        dlg.Title = ResourcesLang(1)
        dlg.InitialDirectory = My.Settings.DirSalvaVarie
        dlg.Filter = ResourcesLang(996) & " (*.deb)|*.deb|" & ResourcesLang(604) & " (*.txt)|*.txt"
        dlg.FilterIndex = 1
        dlg.RestoreDirectory = False

        If dlg.ShowDialog() = DialogResult.OK Then
            Try
                My.Settings.DirSalvaVarie = Path.GetDirectoryName(dlg.FileName)
                My.Settings.Save()

                FileReader = New System.IO.StreamReader(dlg.FileName, System.Text.Encoding.UTF8)

                ' The load sits between SalvaUndo(12, True) here and SalvaUndo(12, False) at the
                ' end; if an exception is thrown, the second call is skipped.
                SalvaUndo(12, True)

                ' Every line, including the section header, is handed to ApriFileLogicPaint one at
                ' a time until the end of the stream.
                While FileReader.EndOfStream = False
                    Riga = FileReader.ReadLine()
                    ApriFileLogicPaint(Riga)
                End While

                FileReader.Close()

                ' Correggo eventuali operandi del vecchio debugger
                For Each VarDebug As StrutturaVarDebug In ElencoDebug
                    ' An address without the current separator has its old one replaced: "_" when
                    ' the ladder is interpreted, "." otherwise, so "A.5" becomes "A" & Separatore
                    ' & "5".
                    If Not VarDebug.Indirizzo.Contains(Separatore) Then VarDebug.Indirizzo = VarDebug.Indirizzo.Replace(If(Terminale.LadderInterpretato, "_", "."), Separatore)
                    ' Any address still missing from IdOperandi after conversion falls back to
                    ' DATA & Separatore & "00".
                    If Not IdOperandi.ContainsKey(VarDebug.Indirizzo) Then VarDebug.Indirizzo = "DATA" & Separatore & "00"
                Next

                NomeElencoVarDebug = Path.GetFileName(dlg.FileName)
                AggiornaTestiGroupCasellaStrumenti()
                ' Both debugger grids are refreshed, the one on frmDebug and the one on this form.
                AggiornaElencoDebug(frmDebug.dgvDebugger, 0)
                AggiornaElencoDebug(dgvDebugger, 0)
                SalvaUndo(12, False)
            Catch ex As Exception
                ' On success the reader was closed before the fix-up loop, so it is closed here
                ' only on the error path.
                If FileReader IsNot Nothing Then FileReader.Close()
                MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub tsmSalvaBloccoFunzione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmSalvaBloccoFunzione.Click
        ' Saving needs programming mode on a PLC terminal and is refused in views 0 and 1; Or
        ' evaluates every condition.
        If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = 0 Or SelectView = 1 Then Exit Sub
        Dim fs As System.IO.Stream = Nothing
        Try
            Dim sdlg As New SaveFileDialog()
            FileWriter = Nothing
            Dim ris As Integer = 0

            sdlg.Title = ResourcesLang(3)
            ' The first matching branch picks the folder; SERIES_400 and SERIES_700 share the
            ' ARM200 folder. String.Contains is ordinal, so Option Compare Text does not make it
            ' case-insensitive.
            If Terminale.Microprocessore.Contains("ARM,SERIES_100") Then
                sdlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Cpu-ARM100"
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_200") Then
                sdlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Cpu-ARM200"
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_400") Then
                sdlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Cpu-ARM200"
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
                sdlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Cpu-ARM200"
            ElseIf Terminale.CanOpen Then
                sdlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Fujitsu-M91"
            ElseIf Terminale.Micro36109 Then
                sdlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\36109"
            ElseIf Terminale.Versione_D Then
                sdlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Versione-D"
            Else
                sdlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Standard"
            End If

            sdlg.Filter = ResourcesLang(1000) & " Kernel (*.fb)|*.fb"
            sdlg.FilterIndex = 1
            sdlg.RestoreDirectory = False
            sdlg.OverwritePrompt = True

            ris = CInt(sdlg.ShowDialog())
            If ris <> 1 Then Exit Sub
            fs = sdlg.OpenFile()
            If fs Is Nothing Then Exit Sub

            FileWriter = New StreamWriter(fs)

            ' The header line names the CPU family with the same branch order as the folder
            ' choice, and SERIES_400 and SERIES_700 are written as ARM,SERIES_200.
            If Terminale.Microprocessore.Contains("ARM,SERIES_100") Then
                FileWriter.WriteLine("ARM,SERIES_100")
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_200") Then
                FileWriter.WriteLine("ARM,SERIES_200")
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_400") Then
                FileWriter.WriteLine("ARM,SERIES_200")
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
                FileWriter.WriteLine("ARM,SERIES_200")
            ElseIf Terminale.CanOpen Then
                FileWriter.WriteLine("CanOpen")
            ElseIf Terminale.Micro36109 Then
                FileWriter.WriteLine("Micro36109")
            ElseIf Terminale.Versione_D Then
                FileWriter.WriteLine("Versione_D")
            Else
                FileWriter.WriteLine("Standard")
            End If

            ' The block selected by IdFB is written between the header line and the closing END
            ' line.
            SalvaFunctionBlock(FunctionBlock(IdFB))

            FileWriter.WriteLine("END")
            ' The writer is closed and cleared on success; the Finally block closes only the
            ' stream.
            FileWriter.Close()
            FileWriter = Nothing
            MessageBox.Show(ResourcesLang(353), ResourcesLang(1001), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not fs Is Nothing Then fs.Close()
        End Try
    End Sub

    Private Sub tsmCaricaBloccoFunzione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCaricaBloccoFunzione.Click
        ' Unlike saving, loading is allowed in any view as long as programming mode and a PLC
        ' terminal are active.
        If Not Terminale.Programmazione Or Not Terminale.Plc Then Exit Sub

        Try
            Dim dlg As New OpenFileDialog()

            dlg.Title = ResourcesLang(1)
            If Terminale.Microprocessore.Contains("ARM,SERIES_100") Then
                dlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Cpu-ARM100"
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_200") Then
                dlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Cpu-ARM200"
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_400") Then
                dlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Cpu-ARM200"
            ElseIf Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
                dlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Cpu-ARM200"
            ElseIf Terminale.CanOpen Then
                dlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Fujitsu-M91"
            ElseIf Terminale.Micro36109 Then
                dlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\36109"
            ElseIf Terminale.Versione_D Then
                dlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Versione-D"
            Else
                dlg.InitialDirectory = WorkDirectory & "\Resources\Function_Blocks\Standard"
            End If

            dlg.Filter = ResourcesLang(1000) & " Kernel (*.fb)|*.fb"
            dlg.FilterIndex = 1
            dlg.RestoreDirectory = False

            If dlg.ShowDialog() = DialogResult.OK Then
                ' When ApriFileFunctionBlock returns False, no refresh, undo snapshot or message
                ' happens.
                If ApriFileFunctionBlock(dlg.FileName, True) Then
                    AggiornaAlberoSelezione(True)
                    AggiornaElencoVarFB()
                    CambiaVisualizzazioneDisplay()
                    SalvaUndo(12, False)
                    MessageBox.Show(ResourcesLang(353), ResourcesLang(1002), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsmEraseFlash_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmEraseFlash.Click
        ' The erase runs only after the user confirms with Yes.
        If MessageBox.Show(ResourcesLang(1197) & Chr(13) & Chr(10) & ResourcesLang(1198), ResourcesLang(1196), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' The debugger state is captured before it is stopped so the Finally block can restart it
        ' only if it had been running.
        Dim AttivaDebug As Boolean = FlgStartDebug

        If FlgStartDebug Then
            SpegniDebugger(True)
            ' After stopping the debugger, the code waits 500 ms before starting the erase
            ' sequence.
            Thread.Sleep(500)
        End If

        Try
            ChiudiFormSempreInPrimoPiano()

            frmWait.Show()
            frmWait.lblInfo.Text = ResourcesLang(1196)
            frmWait.Refresh()
            frmWait.BringToFront()

            ' FlgTx and FlgRemote are set before OpenSerRemPort is called.
            FlgTx = 4
            FlgRemote = My.Settings.SerRem
            Call SerRem.OpenSerRemPort()

            ' Each frame is STX (0x02), a payload ending in EOT (0x04), the CalcolaCheck result
            ' over that payload, and ETX (0x03). The second command is sent only if the first
            ' reply passes the check.
            Dim DaInviare As String = "00E00020000" & ChrW(&H4)
            Dim StringaTX As String = ChrW(&H2) & DaInviare & SerRem.CalcolaCheck(DaInviare) & ChrW(&H3)
            Dim StringaRX As String = SerRem.SendString(StringaTX)
            ' A reply counts as a NACK only when it contains 0x0F and is shorter than 8
            ' characters, so a longer reply containing 0x0F passes.
            If StringaRX.Contains(ChrW(&HF)) And StringaRX.Length < 8 Then Throw New ArgumentException("NACK !")

            DaInviare = "00E00030000" & ChrW(&H4)
            StringaTX = ChrW(&H2) & DaInviare & SerRem.CalcolaCheck(DaInviare) & ChrW(&H3)
            StringaRX = SerRem.SendString(StringaTX)
            If StringaRX.Contains(ChrW(&HF)) And StringaRX.Length < 8 Then Throw New ArgumentException("NACK !")

            ' CloseAndMessage is reached only after both commands are accepted, and it reports
            ' success.
            SerRem.CloseAndMessage(ResourcesLang(353), ResourcesLang(1196), MessageBoxIcon.Information)
        Catch Ex As System.ArgumentException
            MessageBox.Show("NACK !", ResourcesLang(1196), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(1196), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs on every path, so the wait form is closed and the debugger restarted even
            ' after a NACK or an error.
            frmTrasmetti.Termina()

            If frmWait.Visible Then frmWait.Close()
            If AttivaDebug Then AccendiDebugger()
        End Try

    End Sub

    Private Sub ApriFileRecente(ByVal sender As Object, ByVal e As EventArgs) Handles _
                tsmRecentFile1.Click, tsmRecentFile2.Click, tsmRecentFile3.Click, tsmRecentFile4.Click
        ' The menu item text is the full file path; an empty slot shows "-", which fails the
        ' existence check below.
        Dim tsmItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim nomeFile As String = tsmItem.Text

        ' A missing file only shows a warning, and the recent list stays as it is.
        If Not File.Exists(nomeFile) Then
            MessageBox.Show(ResourcesLang(483), ResourcesLang(1), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' If the user cancels the save-changes prompt, the current project stays open.
        If Not RichiestaSalvataggioModifiche() Then Exit Sub

        ApriProgettoEsistente(nomeFile, False)
    End Sub

    ''' <summary>
    ''' Removes NewFile from the four slots, closes the gap, shifts the rest down one place and puts
    ''' NewFile first. With A,B,C,D and NewFile C, the result is C,A,B,D; with a new file E, it is
    ''' E,A,B,C and D is dropped.
    ''' </summary>
    Public Sub AggiornaFileRecenti(ByVal NewFile As String)
        'Stringa con i files della Tabella Recenti
        Dim Tabella(3) As String
        Tabella(0) = My.Settings.Recente_1
        Tabella(1) = My.Settings.Recente_2
        Tabella(2) = My.Settings.Recente_3
        Tabella(3) = My.Settings.Recente_4

        For i As Integer = 0 To 3
            ' Text comparison makes this match regardless of case, and a setting that is Nothing
            ' also compares equal to String.Empty.
            If Tabella(i) = NewFile Then Tabella(i) = String.Empty
        Next

        Dim offset As Integer
        ' Each empty slot pulls every entry after it one place left, so A,B,"",D becomes A,B,D,"".
        For i As Integer = 0 To 3
            If Tabella(i) = String.Empty Then
                offset = i
                While offset <= 2
                    Tabella(offset) = Tabella(offset + 1)
                    Tabella(offset + 1) = String.Empty
                    offset += 1
                End While
            End If
        Next

        ' Only the first three compacted entries are kept below NewFile; Tabella(3) is discarded.
        My.Settings.Recente_4 = Tabella(2)
        My.Settings.Recente_3 = Tabella(1)
        My.Settings.Recente_2 = Tabella(0)
        My.Settings.Recente_1 = NewFile
        My.Settings.Save()


        ' Empty slots are shown as "-" in the menu.
        tsmRecentFile1.Text = If(My.Settings.Recente_1 = String.Empty, "-", My.Settings.Recente_1)
        tsmRecentFile2.Text = If(My.Settings.Recente_2 = String.Empty, "-", My.Settings.Recente_2)
        tsmRecentFile3.Text = If(My.Settings.Recente_3 = String.Empty, "-", My.Settings.Recente_3)
        tsmRecentFile4.Text = If(My.Settings.Recente_4 = String.Empty, "-", My.Settings.Recente_4)
    End Sub

    ''' <summary>
    ''' If the user cancels the save-changes prompt, the program keeps running.
    ''' </summary>
    Private Sub tsmEsci_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmEsci.Click
        If Not RichiestaSalvataggioModifiche() Then Exit Sub
        ChiudiFormSempreInPrimoPiano()
        ' The tray icon is disposed explicitly because End stops the process at once without the
        ' normal form closing sequence.
        NotifyIcon.Dispose()
        End
    End Sub
#End Region

#Region "Menù Modifica"
    Private Sub tsmAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmAnnulla.Click, tsbAnnulla.Click
        Try
            ' Nothing happens unless ModificheAttive(False) allows it.
            If Not ModificheAttive(False) Then Exit Sub

            ' In view 2 outside programming mode, undo uses the RichTextBox's own history and
            ' skips the snapshot slots.
            If SelectView = 2 And Not Terminale.Programmazione Then
                If rtbListaIstruzioni.CanUndo Then rtbListaIstruzioni.Undo()
                AggiornaUndoRedo()

                Exit Sub
            End If

            ' IdUndo wraps backwards around the 30 slots: with ActualID 5 and IdUndo 0, undo gives
            ' ActualID 4 and IdUndo 29.
            If ActualID > 0 Then
                ActualID -= 1
                If IdUndo > 0 Then
                    IdUndo -= 1
                Else
                    IdUndo = 29
                End If
                CaricaUndo(True)
                AggiornaUndoRedo()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsmRipeti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmRipeti.Click, tsbRipeti.Click
        Try
            If Not ModificheAttive(False) Then Exit Sub

            If SelectView = 2 And Not Terminale.Programmazione Then
                If rtbListaIstruzioni.CanRedo Then rtbListaIstruzioni.Redo()
                AggiornaUndoRedo()

                Exit Sub
            End If

            ' Redo is bounded by MaxIdOp, and IdUndo wraps forwards from 29 to 0.
            If ActualID < MaxIdOp Then
                ActualID += 1
                If IdUndo < 29 Then
                    IdUndo += 1
                Else
                    IdUndo = 0
                End If
                CaricaUndo(False)
                AggiornaUndoRedo()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar buttons are set first and the menu items copy their state, so both always match.
    ''' </summary>
    Public Sub AggiornaUndoRedo()
        If SelectView = 2 And Not Terminale.Programmazione Then
            tsbAnnulla.Enabled = rtbListaIstruzioni.CanUndo
            tsbRipeti.Enabled = rtbListaIstruzioni.CanRedo
        Else
            tsbAnnulla.Enabled = False
            If ActualID > 0 Then tsbAnnulla.Enabled = True
            tsbRipeti.Enabled = False
            ' Redo also needs MaxIdOp above zero, so with no recorded operations it stays
            ' disabled.
            If ActualID < MaxIdOp And MaxIdOp > 0 Then tsbRipeti.Enabled = True
        End If

        tsmAnnulla.Enabled = tsbAnnulla.Enabled
        tsmRipeti.Enabled = tsbRipeti.Enabled
    End Sub
#End Region

End Class
