' Handles the main window's Home, Compile, Send, Configure and Tools menu commands. Compile
' commands go through LanciaCompilazione, and the compile-and-send variants start a transfer only
' when the compile left FlgOK set. Each transfer handler follows the same steps: it refuses to run
' while FlgOnCompTx is set, takes FlgRemote from the saved setting and pauses a running debugger.
' It then sets FlgTx and the page/PLC flags that tell frmTrasmetti what to do, and shows that
' dialog. A Finally block restores the debugger and clears FlgOnCompTx and FlgRemote. Option
' Compare Text makes the string = and <> comparisons here case-insensitive.
Option Compare Text

Imports System.IO

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Menu Home"
    ''' <summary>
    ''' Jumps to the last item of the active view: SelectView 0 uses pages, 1 uses alarms, 2 uses
    ''' networks, and any other value uses function blocks. Example: with 5 text pages and IdPag 2,
    ''' IdPag becomes 4; with IdPag already 4 the sub returns without redrawing.
    ''' </summary>
    Private Sub Ultimo(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmUltimo.Click, tsbUltimo.Click
        Dim UltimoPag, UltimoAlr As Integer

        ' A display of type "TEXT" takes its counts from the text lists, and any other display
        ' type from the graphic lists. An empty list gives -1, so the guard below exits for any
        ' index of -1 or more.
        UltimoPag = If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count)
        UltimoAlr = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)

        If SelectView = 0 Then
            If IdPag >= UltimoPag - 1 Then Exit Sub
            IdPag = UltimoPag - 1
        ElseIf SelectView = 1 Then
            If IdAlr >= UltimoAlr - 1 Then Exit Sub
            IdAlr = UltimoAlr - 1
        ElseIf SelectView = 2 Then
            If IdNet >= Network.Count - 1 Then Exit Sub
            IdNet = Network.Count - 1
            ' The grid tag names the network it currently shows. When it differs from the new
            ' index, the ladder cursor is reset to a 1x1 selection at the top-left cell so it does
            ' not point outside the network about to be drawn.
            If dgvNetwork.Tag.ToString <> "Net" & IdNet.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        Else 'Last Function Block
            If IdFB >= FunctionBlock.Count - 1 Then Exit Sub
            IdFB = FunctionBlock.Count - 1
            ' Same cursor reset as for networks, but function blocks are tagged with the "FB_"
            ' prefix.
            If dgvNetwork.Tag.ToString <> "FB_" & IdFB.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        End If
        ' Only reached when the index actually moved, since every "already last" case exits
        ' earlier.
        AggiornaDisplay()
    End Sub

    Private Sub tsmInfomazioniProgetto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmInfomazioniProgetto.Click, tsbInfomazioniProgetto.Click
        HTML_Info(Id_TabHtml) = False
        frmInfoProgetto.ShowDialog()
        Exit Sub
    End Sub

    Private Sub tsmFinestraGestioneProgetto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFinestraGestioneProgetto.Click
        buttonSpecLeftRight_Click(sender, e)
    End Sub

    Private Sub tsmCasellaStrumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCasellaStrumenti.Click
        buttonSpecUpDown_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows or collapses the right-hand panel of the display splitter. When hiding it, the current
    ''' distance is saved first so it can be restored on the next check. Panel2MinSize is lowered to
    ''' 0 before the splitter is pushed to the full width, and raised again before the saved
    ''' distance is restored. The scrollbars are recalculated because the visible display area
    ''' changes.
    ''' </summary>
    Private Sub tsmImpostazioniPagine_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmImpostazioniPagine.CheckStateChanged
        If tsmImpostazioniPagine.Checked Then
            SplitContainerDisplay.Panel2MinSize = SMALL_DISTANCE
            SplitContainerDisplay.SplitterDistance = SaveSplitterDistance_B
            SplitContainerDisplay.SeparatorStyle = Global.ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
            SplitContainerDisplay.IsSplitterFixed = False
        Else
            SaveSplitterDistance_B = SplitContainerDisplay.SplitterDistance
            SplitContainerDisplay.Panel2MinSize = 0
            SplitContainerDisplay.SplitterDistance = SplitContainerDisplay.Width
            SplitContainerDisplay.SeparatorStyle = Global.ComponentFactory.Krypton.Toolkit.SeparatorStyle.LowProfile
            SplitContainerDisplay.IsSplitterFixed = True
        End If
        AggiornaScrollBar()
    End Sub

    ''' <summary>
    ''' Vertical counterpart of the same idea for the project panel, except that showing it uses the
    ''' fixed values 200 and 388 instead of a saved distance.
    ''' </summary>
    Private Sub tsmFinestraProprieta_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmFinestraProprieta.CheckStateChanged
        If tsmFinestraProprieta.Checked Then
            SplitContainerGestioneProgetto.Panel2MinSize = 200
            SplitContainerGestioneProgetto.SplitterDistance = 388
        Else
            SplitContainerGestioneProgetto.Panel2MinSize = 0
            SplitContainerGestioneProgetto.SplitterDistance = SplitContainerGestioneProgetto.Height
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the toolbox contents. The debug list is rebuilt around the grid's current row,
    ''' which is -1 when no cell is current.
    ''' </summary>
    Public Sub AggiornaCasellaStrumenti()
        AggiornaCaratteriSpeciali()
        AggiornaElencoDebug(dgvDebugger, dgvDebugger.CurrentCellAddress.Y)
        RiempiComboTrova()
    End Sub

    ''' <summary>
    ''' Rebuilds the list of search targets. It does nothing when no terminal is loaded. A terminal
    ''' without a display gets a single entry: "Ladder" when Programmazione is set, otherwise
    ''' resource 70. Other terminals get two fixed entries, a third unless VERSIONE_PROGRAMMA is 1,
    ''' and the ladder entry only for PLC terminals.
    ''' </summary>
    Private Sub RiempiComboTrova()
        If IsNothing(Terminale) Then Exit Sub
        cmbCerca.Items.Clear()
        If Terminale.Display.ToUpper = "NONE" Then
            cmbCerca.Items.Add(If(Terminale.Programmazione, "Ladder", ResourcesLang(70)))
        Else
            cmbCerca.Items.Add(ResourcesLang(466))
            cmbCerca.Items.Add(ResourcesLang(143))
            If VERSIONE_PROGRAMMA <> 1 Then cmbCerca.Items.Add(ResourcesLang(144))
            If Terminale.Plc Then cmbCerca.Items.Add(If(Terminale.Programmazione, "Ladder", ResourcesLang(70)))
        End If
        ' At least one item was added above, so index 0 is valid. The search state is reset along
        ' with the list.
        cmbCerca.SelectedIndex = 0
        txtTrova.Text = String.Empty
        txtSostituisci.Text = String.Empty
        lblCntTrova.Visible = False
    End Sub

    Private Sub tsmTrova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTrova.Click, tsbTrova.Click
        btnSpecTrova_Click(sender, e)
    End Sub

    Private Sub tsmIndirizziVariabili_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmIndirizziVariabili.Click
        ' Only the page view shows variable addresses, so no other view is redrawn.
        If SelectView = 0 Then AggiornaDisplay()
    End Sub
#End Region

#Region "Compila Applicazione"
    ''' <summary>
    ''' Runs the modal compile dialog with FlgOnCompTx raised, so every compile or send command
    ''' triggered meanwhile exits at its guard.
    ''' </summary>
    Public Sub LanciaCompilazione()
        FlgOnCompTx = True
        ChiudiFormSempreInPrimoPiano()
        frmCompila.ShowDialog()
        ' CntRamiErr holds the number of branches counted as faulty after the dialog. The last
        ' line of the warning uses resource 913 when VERSIONE_PROGRAMMA is 0 and resource 1219
        ' otherwise.
        If CntRamiErr > 0 Then
            MessageBox.Show  _
            (ResourcesLang(916) & vbCrLf & vbCrLf & ResourcesLang(917) & " : " & CntRamiErr.ToString & vbCrLf & vbCrLf & ResourcesLang(If(VERSIONE_PROGRAMMA = 0, 913, 1219)), _
             ResourcesLang(427), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ' Cleared before the caller continues, so the send routine called next is not blocked by
        ' its own FlgOnCompTx guard.
        FlgOnCompTx = False
    End Sub

    Private Sub Compila(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCompila.Click, tsmCompila.Click
        If FlgOnCompTx Then Exit Sub
        LanciaCompilazione()
    End Sub

    Private Sub CompilaInvia(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCompilaInvia.Click, tsmCompilaInviaApp.Click
        If FlgOnCompTx Then Exit Sub
        LanciaCompilazione()
        ' FlgOK as left by the compile decides whether the whole application is sent.
        If FlgOK Then InviaApplicazioneSeriale(sender, e)
    End Sub

    Private Sub tsmCompilaInviaPag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCompilaInviaPag.Click, tsbCompilaInviaPag.Click
        If FlgOnCompTx Then Exit Sub
        LanciaCompilazione()
        ' Same as the handler above, but only the pages are sent after a successful compile.
        If FlgOK Then TrasmettiPagine(sender, e)
    End Sub

    Private Sub tsmCompilaInviaPLC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCompilaInviaPLC.Click, tsbCompilaInviaPLC.Click
        If FlgOnCompTx Then Exit Sub
        LanciaCompilazione()
        ' Same again, but only the PLC program is sent.
        If FlgOK Then TrasmettiPLC(sender, e)
    End Sub
#End Region

#Region "Invia Applicazione Seriale"
    Private Sub tscInvioSerRem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscInvioSerRem.SelectedIndexChanged
        ' Skipped while FlgAggiornaLingua is set, so index changes made in that state do not
        ' overwrite the saved setting.
        If FlgAggiornaLingua Then Exit Sub
        ' Index 0 is stored as False; any other index is stored as True.
        My.Settings.SerRem = If(tscInvioSerRem.SelectedIndex = 0, False, True)
        My.Settings.Save()
        AggiornaLinguaTrasmissioni()
        AggiornaStatusStripMain()
    End Sub

    ''' <summary>
    ''' Invia l'applicazione come da impostazione del menù di configurazione
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InviaApplicazioneSeriale(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmInviaApplicazione.Click, tsbInviaApplicazione.Click
        ' Thin event wrapper so InviaApplicazione can also be called without event arguments.
        InviaApplicazione()
    End Sub

    Public Sub InviaApplicazione()
        ' If another compile or transfer is running, the sub only clears FlgRemote and leaves.
        If FlgOnCompTx Then
            FlgRemote = False
            Exit Sub
        End If

        FlgRemote = My.Settings.SerRem
        FlgOnCompTx = True
        ' The debugger state is remembered so the Finally block restarts the debugger only if it
        ' was running. The one-second pause follows its shutdown before any transfer starts.
        Dim SaveDebug As Boolean = FlgStartDebug
        If FlgStartDebug Then
            SpegniDebugger(True)
            System.Threading.Thread.Sleep(1000)
        End If
        Try
            ChiudiFormSempreInPrimoPiano()
            ' When the model check fails, an error is shown and FlgClose is set; nothing is sent.
            If Not frmTrasmetti.CheckModelNumber Then
                If MessageBox.Show(ResourcesLang(1330), ResourcesLang(1329),
                                   MessageBoxButtons.OK, MessageBoxIcon.Error) = DialogResult.OK Then
                    FlgClose = True
                End If
            Else
                ' And binds tighter than OrElse, so this reads Plc OrElse (Opzioni(13) And
                ' ModePLCTerm). A PLC terminal always takes this branch; a non-PLC terminal takes
                ' it only when both option 13 and ModePLCTerm are set.
                If Terminale.Plc OrElse Terminale.Opzioni(13) And Terminale.ModePLCTerm Then
                    FlgOK = True
                    ' FlgLoadAppli marks that the system update is part of an application send.
                    ' With automatic updates checked, this lets AggiornaSistemaOperativo skip its
                    ' confirmation.
                    FlgLoadAppli = True
                    FlgClose = False
                    FlgAnnulla = False
                    If frmTrasmetti.Aggiornamento_Automatico() Then AggiornaSistemaOperativo()
                    FlgLoadAppli = False
                    ' Abandons the send if the update step cleared FlgOK or set FlgAnnulla. Exit
                    ' Sub inside Try still runs the Finally block.
                    If Not FlgOK Or FlgAnnulla Then Exit Sub
                    FlgTxPages = True
                    FlgTxPLC = True
                    ' Mode 2 with both page and PLC flags set sends the full application.
                    ' Terminals outside the branch above use mode 3 instead.
                    FlgTx = 2
                Else
                    FlgTx = 3
                End If
                frmTrasmetti.ShowDialog()
                ' On "KS_667" models with automatic page checking enabled, a second pass of the
                ' dialog runs in mode 7 after the transfer.
                If My.Settings.AutoCheckPages AndAlso Terminale.Nome.ToUpper.Contains("KS_667") Then
                    FlgTx = 7
                    frmTrasmetti.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ' frmWait may still be open from the dialog when an exception arrives, so it is closed
            ' before the error is shown.
            frmWait.Close()
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SaveDebug Then AccendiDebugger()
            FlgOnCompTx = False
            FlgRemote = False
        End Try
    End Sub

    ''' <summary>
    ''' Comando per mettere le pagine nella coda di invio a comPC
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TrasmettiPagine(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTrasmettiPagine.Click, tsmTrasmettiPagine.Click
        ' Same guard, debugger pause and Finally clean-up as InviaApplicazione.
        If FlgOnCompTx Then
            FlgRemote = False
            Exit Sub
        End If

        FlgRemote = My.Settings.SerRem
        FlgOnCompTx = True
        Dim SaveDebug As Boolean = FlgStartDebug
        If FlgStartDebug Then
            SpegniDebugger(True)
            System.Threading.Thread.Sleep(1000)
        End If

        Try
            ChiudiFormSempreInPrimoPiano()

            ' Only PLC terminals go through the system update check first. Its outcome can cancel
            ' the page send just as in InviaApplicazione.
            If Terminale.Plc Then
                FlgOK = True
                FlgLoadAppli = True
                FlgClose = False
                FlgAnnulla = False
                If frmTrasmetti.Aggiornamento_Automatico() Then AggiornaSistemaOperativo()
                FlgLoadAppli = False
                If Not FlgOK Or FlgAnnulla Then Exit Sub
            End If
            ' CanOpen or version D terminals send pages alone in mode 2, with the PLC flag
            ' cleared. Terminals with option 1 use mode 3. Others get no transfer dialog, but the
            ' "KS_667" check below still runs.
            If Terminale.CanOpen Or Terminale.Versione_D Then
                FlgTxPages = True
                FlgTxPLC = False
                FlgTx = 2
                frmTrasmetti.ShowDialog()
            ElseIf Terminale.Opzioni(1) Then
                FlgTx = 3
                frmTrasmetti.ShowDialog()
            End If
            If My.Settings.AutoCheckPages AndAlso Terminale.Nome.ToUpper.Contains("KS_667") Then
                FlgTx = 7
                frmTrasmetti.ShowDialog()
            End If
        Catch ex As Exception
            frmWait.Close()
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SaveDebug Then AccendiDebugger()
            FlgOnCompTx = False
            FlgRemote = False
        End Try
    End Sub

    ''' <summary>
    ''' Comando per mettere il programma PLC nella coda di invio a comPC
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TrasmettiPLC(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTrasmettiPLC.Click, tsmTrasmettiPLC.Click
        ' Same guard, debugger pause and Finally clean-up as InviaApplicazione.
        If FlgOnCompTx Then
            FlgRemote = False
            Exit Sub
        End If

        FlgRemote = My.Settings.SerRem
        FlgOnCompTx = True
        Dim SaveDebug As Boolean = FlgStartDebug
        If FlgStartDebug Then
            SpegniDebugger(True)
            System.Threading.Thread.Sleep(1000)
        End If

        Try
            ChiudiFormSempreInPrimoPiano()

            If Terminale.Plc Then
                FlgOK = True
                FlgLoadAppli = True
                FlgClose = False
                FlgAnnulla = False
                If frmTrasmetti.Aggiornamento_Automatico() Then AggiornaSistemaOperativo()
                FlgLoadAppli = False
                If Not FlgOK Or FlgAnnulla Then Exit Sub
            End If
            ' A PLC-only transfer is offered only to CanOpen or version D terminals; other
            ' terminals see no transfer dialog here.
            If Terminale.CanOpen Or Terminale.Versione_D Then
                FlgTxPages = False
                FlgTxPLC = True
                FlgTx = 2
                frmTrasmetti.ShowDialog()
            End If
            ' Both flags are set back to True so later transfers start with pages and PLC
            ' selected. This reset runs only on the normal path, not after an early exit or an
            ' exception.
            FlgTxPages = True
            FlgTxPLC = True

        Catch ex As Exception
            frmWait.Close()
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SaveDebug Then AccendiDebugger()
            FlgOnCompTx = False
            FlgRemote = False
        End Try
    End Sub

    ''' <summary>
    ''' FlgRicevi is raised only while frmWait runs, which receives the program from the device.
    ''' Success is read from FlgOK, cleared beforehand.
    ''' </summary>
    Private Sub Ricevi(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmRicevi.Click
        FlgOK = False
        FlgRicevi = True
        frmWait.ShowDialog() 'Receipt Program
        FlgRicevi = False
        If FlgOK Then
            ' A received program has no file on disk, so the file name is cleared and the title
            ' shows only the application title.
            FileName = String.Empty
            Me.Text = My.Application.Info.Title & If(FileName = String.Empty, String.Empty, " : " & FileName)
            NomeElencoVarDebug = Path.GetFileName(FileName)
            ' Each resource table is rebuilt only when its configured count no longer matches the
            ' list size held in memory.
            If NumENCO <> Encoders.Count Then InizializzaCanaliENCO()
            If NumPID <> CanaliPID.Count Then InizializzaCanaliPID()
            If NumWeekProgs <> WeekProgs.Count Then InizializzaProgrammiSettimanali()
            If NumLogs <> Logs.Count Then InizializzaLog()
            ' Resets the undo history and marks the project as edited but not new.
            ImpostaInterfacciaDLC(False)
            InizializzaUndo()
            FlgEditPrj = True
            FlgNewPrj = False
        End If
    End Sub

    ''' <summary>
    ''' Boot updates always run locally: FlgRemote is forced off. The debugger is stopped here
    ''' without the one-second pause used by the send commands.
    ''' </summary>
    Private Sub AggiornaBoot(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAggiornaBoot.Click, tsmAggiornaBoot.Click
        If FlgOnCompTx Then Exit Sub
        FlgRemote = False
        FlgOnCompTx = True
        Dim SaveDebug As Boolean = FlgStartDebug
        SpegniDebugger(True)
        Try
            ' The boot load (mode 0) runs only after the user answers Yes.
            If MessageBox.Show(ResourcesLang(303), ResourcesLang(305), _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ChiudiFormSempreInPrimoPiano()
                FlgTx = 0
                frmTrasmetti.ShowDialog()
            End If
        Catch ex As Exception
            frmWait.Close()
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SaveDebug Then AccendiDebugger()
            FlgOnCompTx = False
            FlgRemote = False
        End Try
    End Sub

    Private Sub AggiornaSistemaOperativoSeriale(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAggiornaSistemaOperativo.Click, tsbAggiornaSistemaOperativo.Click
        ' A system update started from the menu always runs locally.
        FlgRemote = False
        AvviaAggiornaSistemaOperativo()
    End Sub

    Private Sub AvviaAggiornaSistemaOperativo()
        If FlgOnCompTx Then
            FlgRemote = False
            Exit Sub
        End If

        FlgOnCompTx = True
        Dim SaveDebug As Boolean = FlgStartDebug
        SpegniDebugger(True)
        Try
            ' As in InviaApplicazione, a failed model check shows an error and sets FlgClose
            ' instead of updating.
            If Not frmTrasmetti.CheckModelNumber Then
                If MessageBox.Show(ResourcesLang(1330), ResourcesLang(1329),
                                   MessageBoxButtons.OK, MessageBoxIcon.Error) = DialogResult.OK Then
                    FlgClose = True
                End If
            Else
                AggiornaSistemaOperativo()
            End If
        Catch ex As Exception
            frmWait.Close()
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SaveDebug Then AccendiDebugger()
            FlgOnCompTx = False
            FlgRemote = False
        End Try
    End Sub

    Private Sub AggiornaSistemaOperativo()
        ' A confirmation is asked unless FlgForceLoadSys is set, or automatic updates are checked
        ' during an application send. Example: from the menu FlgLoadAppli is False, so the
        ' question appears; from InviaApplicazione with automatic updates checked, the update runs
        ' directly.
        If Not FlgForceLoadSys AndAlso (Not tsmAggionamentiAutomatici.Checked Or Not FlgLoadAppli) Then
            If MessageBox.Show(ResourcesLang(304), ResourcesLang(421), _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ChiudiFormSempreInPrimoPiano()
                FlgTx = 1
                frmTrasmetti.ShowDialog()
                ' After the mode 1 transfer the terminal is queried again for its version.
                frmTrasmetti.AskVersion() 'VER_2.0.5.2
            End If
        Else
            ChiudiFormSempreInPrimoPiano()
            FlgTx = 1
            frmTrasmetti.ShowDialog()
            frmTrasmetti.AskVersion() 'VER_2.0.5.2
        End If
        ' FlgForceLoadSys is cleared after every call, so a forced load applies to one update
        ' only.
        FlgForceLoadSys = False
    End Sub

#End Region

#Region "Menu Configura"
    Private Sub tsmAggionamentiAutomatici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAggionamentiAutomatici.Click
        ' Copies the item's current Checked state into the settings and saves it at once, so the
        ' choice persists across sessions.
        My.Settings.AutoUpdate = tsmAggionamentiAutomatici.Checked
        My.Settings.Save()
    End Sub

    Private Sub tsmAutoControlloPagine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAutoControlloPagine.Click
        ' Same persistence for the automatic page check used by the "KS_667" pass in the send
        ' routines.
        My.Settings.AutoCheckPages = tsmAutoControlloPagine.Checked
        My.Settings.Save()
    End Sub
#End Region

#Region "Menu Strumenti"
    Private Sub tsmGestioneFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGestioneFont.Click
        ' Font management opens only when the microprocessor string contains "ARM,SERIES" and
        ' NumColors equals &H10000. Contains compares case-sensitively, regardless of Option
        ' Compare Text.
        If Not Terminale.Microprocessore.Contains("ARM,SERIES") Or NumColors <> &H10000 Then Exit Sub
        frmGestioneFont.ShowDialog()
    End Sub

#Region "Strumenti PLC"
    Private Sub tsmEncoders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEncoders.Click
        ' Each of these dialogs opens only for PLC terminals that have at least one channel of
        ' that kind configured.
        If Terminale.Plc And NumENCO > 0 Then frmEncoders.ShowDialog()
    End Sub

    Private Sub tsmRegolatorePID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRegolatorePID.Click
        If Terminale.Plc And NumPID > 0 Then frmRegolatorePID.ShowDialog()
    End Sub

    Private Sub tsmRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRTC.Click
        If Terminale.Plc Then
            ' The enable flag follows the menu item's Checked state, and the active resources are
            ' then recalculated from it.
            Terminale.Ena_RTC = tsmRTC.Checked
            AggiornaRisorseAttive()
        End If
    End Sub

    Private Sub tsmAnalogica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAnalogica.Click
        If Terminale.Plc Then
            ' Same pattern as RTC, for the analog inputs.
            Terminale.Ena_ANA = tsmAnalogica.Checked
            AggiornaRisorseAttive()
        End If
    End Sub

    Private Sub tsmEnaWeekProgs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEnaWeekProgs.Click
        If Terminale.Plc Then
            ' Same pattern, for the weekly programs; their editing dialog is opened by the
            ' separate handler below.
            Terminale.Ena_WeekProgs = tsmEnaWeekProgs.Checked
            AggiornaRisorseAttive()
        End If
    End Sub

    Private Sub tsmWeekProgs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmWeekProgs.Click
        If Terminale.Plc And NumWeekProgs > 0 Then frmWeekProgs.ShowDialog()
    End Sub

    Private Sub tsmConfigSerInp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmConfigSerInp.Click
        frmInputCfg.ShowDialog()
    End Sub

    Private Sub tsmConfigurazioneEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmConfigurazioneEth.Click
        frmConfigEth.ShowDialog()
    End Sub

    Private Sub tsmEditorSimbolico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEditorSimbolico.Click, tsbEditorSimbolico.Click
        If Terminale.Plc Then
            ' The editor is reopened as long as it sets FlgOK on close. FlgOK is cleared before
            ' each showing, so the dialog must set it again to get another round. FlgOnLoad marks
            ' each opening as coming from the menu.
            Do
                FlgOnLoad = True  'Vuol dire che arriva da fuori
                FlgOK = False
                frmEditorSimbolico.ShowDialog()
            Loop While FlgOK
        End If
    End Sub

    Private Sub tsmRiferimentiIncrociati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRiferimentiIncrociati.Click, tsbRiferimentiIncrociati.Click
        If Not Terminale.Plc Then Exit Sub
        ' FlgOK is raised before the cross-reference dialog opens, so the dialog starts with it
        ' already set.
        FlgOK = True
        frmRiferimenti.ShowDialog()
    End Sub
#End Region

    Private Sub tsmSimulatore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSimulatore.Click, tsbSimulatore.Click
        If Not Terminale.Plc Then Exit Sub
        ' FlgOnLoad is raised before the simulator opens, as for the symbolic editor.
        FlgOnLoad = True
        frmSimul.ShowDialog()
    End Sub
#End Region

#Region "Dichiarazioni variabili"
#End Region

End Class
