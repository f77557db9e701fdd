' Menu handlers on the main MDI form for the programming, link and ladder menus. Each handler
' first checks the loaded terminal's capabilities (Terminale.Plc, Programmazione, Microprocessore,
' Display) and the active view (SelectView), and returns silently if they do not fit. The serial
' operations share one routine: save FlgStartDebug, stop the debugger, do the work, then restart
' the debugger in Finally. Modal dialogs return their input through the shared Risposta field, and
' ImgBackRichiesta is set before the dialog opens. Option Compare Text makes the = and <> string
' tests here case-insensitive, but String.Contains and String.Replace stay case-sensitive.
Option Compare Text

Imports System.IO
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits KryptonForm

#Region "Menu Programmazione"

    Private Sub tsmRemoteControl_Click(sender As Object, e As EventArgs) Handles tsmRemoteControl.Click

        ' Launching is allowed only on terminals whose processor string contains "ARM" and whose
        ' option slot 18 is enabled; the check is case-sensitive.
        If Not Terminale.Microprocessore.Contains("ARM") Then Exit Sub
        If Terminale.Opzioni(18) = False Then Exit Sub

        Dim PathDeB As String
        Dim Msg, Tit As String
        ' The user must first resolve any unsaved changes, because the external tool gets the
        ' project file name (FileName) as its argument.
        If Not RichiestaSalvataggioModifiche() Then Exit Sub

        If Not Terminale.RemoteControl Then
            MessageBox.Show(ResourcesLang(1409), ResourcesLang(1408), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The same setup routine the debugger menu uses runs before the external tool starts.
        btnSpecDebugger_Click(New Object, New EventArgs)

        ' The tool is expected in a folder beside the application's own. For example,
        ' "C:\Apps\LogicPaint" becomes "C:\Apps\RemoteControl".
        PathDeB = WorkDirectory.Replace("LogicPaint", "RemoteControl")
        If Not File.Exists(PathDeB & "\RemoteControl.exe") Then
            Msg = ResourcesLang(483) & " Er06" & " : " & PathDeB & "\RemoteControl.exe !"
            Tit = ResourcesLang(1406)
            FlgOK = False
            MessageBox.Show(Msg, Tit, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Both paths are quoted so that spaces survive. Wait=True blocks this UI thread until the
        ' tool exits, so FlgOK is set only after it closes.
        Shell(Chr(34) & PathDeB & "\RemoteControl.exe" & Chr(34) & " " & Chr(34) & FileName & Chr(34), AppWinStyle.NormalFocus, True)
        FlgOK = True

    End Sub

    Private Sub tsmDebugger_Click(sender As Object, e As EventArgs) Handles tsmDebugger.Click, tsbDebugger.Click
        If Not Terminale.Plc Then Exit Sub
        btnSpecDebugger_Click(New Object, New EventArgs)
        frmDebug.ShowDialog()
    End Sub

    Private Sub tsmAccendiSpegniDebug_Click(sender As Object, e As EventArgs) Handles tsmAccendiSpegniDebug.Click
        If Not Terminale.Plc Then Exit Sub
        ' The item's Checked state decides the action: when checked, the debugger is prepared and
        ' started; when unchecked, it is stopped.
        If tsmAccendiSpegniDebug.Checked Then
            btnSpecDebugger_Click(New Object, New EventArgs)
            AccendiDebugger()
        Else
            SpegniDebugger(True)
        End If

    End Sub

    Private Sub tsmImpostaNetAddr_Click(sender As Object, e As EventArgs) Handles tsmImpostaNetAddr.Click
        If MessageBox.Show(ResourcesLang(1299) & vbCrLf & ResourcesLang(1327) & vbCrLf & ResourcesLang(1300), ResourcesLang(1298), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The debugger state is remembered here so that Finally can restart it only if it was
            ' running before. The 500 ms pause lets the stop settle before the port is reused.
            Dim FlgDebugger As Boolean = FlgStartDebug
            Dim Msg, Com As String
            Dim Cnt As Integer
            If FlgStartDebug Then
                SpegniDebugger(True)
                Thread.Sleep(500)
            End If
            Try
                ChiudiFormSempreInPrimoPiano()
                ImgBackRichiesta = 25
                frmRichiesta.lblRichiesta.Text = ResourcesLang(400) & " - " & ResourcesLang(224) & " : "
                With frmRichiesta.lblRichiesta
                    ' The prompt label gets the accepted bounds 0 and 255 appended to it.
                    .Text &= vbCrLf & ResourcesLang(773) & " 0 " & ResourcesLang(468) & " 255"
                End With
                frmRichiesta.Text = ResourcesLang(1298)
                FlgTx = 4
                FlgRemote = My.Settings.SerRem
                SerRem.OpenSerRemPort()
                frmWait.Show()
                frmWait.lblInfo.Text = ResourcesLang(1298)
                frmWait.Refresh()
                frmWait.BringToFront()
                Com = "00d005A01"
                ' Each frame is STX (Chr 2), then the command text, then the checksum from
                ' CalcolaCheck over that text, then ETX (Chr 3).
                Msg = Convert.ToChar(2) & Com & SerRem.CalcolaCheck(Com) & Convert.ToChar(3)
                Dim Ris As String = SerRem.SendString(Msg)
                ' The input box opens prefilled with "1" and accepts at most three characters.
                frmRichiesta.txtRisposta.Text = "1"
                frmRichiesta.txtRisposta.MaxLength = 3
                frmRichiesta.ShowDialog()
                ' An empty Risposta means no value was entered, so nothing is written and only the
                ' Finally cleanup runs.
                If Risposta <> String.Empty Then
                    ' The decimal answer is sent as four hex digits, and the command text ends
                    ' with Chr 4 before the checksum. For example, "200" becomes "C8" and then
                    ' "00C8".
                    Com = "00D005A" & Hex(Risposta).PadLeft(4, "0") & Convert.ToChar(4)
                    Msg = Convert.ToChar(2) & Com & SerRem.CalcolaCheck(Com) & Convert.ToChar(3)
                    Ris = SerRem.SendString(Msg)
                    ' A short reply (under 8 characters) that contains Chr 15 counts as a
                    ' rejection. The ArgumentException thrown here reaches the "NACK !" handler
                    ' below.
                    If Ris.Contains(Convert.ToChar(15)) And Ris.Length < 8 Then
                        Throw New ArgumentException("NACK !")
                    End If
                    ' After the write, the device is reset and the port is closed. The port is
                    ' reopened after 9 s in remote mode or 1 s otherwise, giving the device time
                    ' to restart.
                    frmTrasmetti.Ker_Command("RESET", False, Convert.ToChar(3))
                    SerRem.ChiudiCom()
                    Thread.Sleep(If(FlgRemote, 9000, 1000))
                    SerRem.OpenSerRemPort()
                    Cnt = 0
                    Com = "00d005A01"
                    Msg = Convert.ToChar(2) & Com & SerRem.CalcolaCheck(Com) & Convert.ToChar(3)
                    ' The read command is polled once a second, for up to 11 tries (Cnt 0 to 10).
                    ' The loop stops at the first reply that has ETX and at least 6 characters.
                    Do
                        Thread.Sleep(1000)
                        Ris = SerRem.SendString(Msg)
                        If Ris.Contains(Convert.ToChar(3)) And Ris.Length >= 6 Then
                            ' Characters 1 to 4 of the reply are parsed as hex and compared with
                            ' the entered text as a decimal string. For example, "00C8" gives 200,
                            ' which matches "200".
                            If Risposta = Convert.ToInt32(Ris.Substring(1, 4), 16).ToString Then
                                SerRem.CloseAndMessage(ResourcesLang(353), ResourcesLang(1298), MessageBoxIcon.Information)
                            Else
                                SerRem.CloseAndMessage(ResourcesLang(399), ResourcesLang(1298), MessageBoxIcon.Exclamation)
                            End If
                            Exit Do
                        Else
                            ' The failure message is shown only on the last try. Cnt then becomes
                            ' 11 and the loop ends.
                            If Cnt = 10 Then SerRem.CloseAndMessage(ResourcesLang(399), ResourcesLang(1298), MessageBoxIcon.Exclamation)
                        End If
                        Cnt += 1
                    Loop Until Cnt > 10
                End If
            Catch ex As ArgumentException
                MessageBox.Show("NACK !", ResourcesLang(1298), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                MessageBox.Show(ex.Message, ResourcesLang(1298), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                frmTrasmetti.Termina()
                If frmWait.Visible Then frmWait.Close()
                If FlgDebugger Then AccendiDebugger()
            End Try
        End If
    End Sub

    Private Sub ImpostaDataOra_Click(sender As Object, e As EventArgs) Handles tsmImpostaDataOra.Click
        If Not Terminale.Plc Then Exit Sub
        SerRem.Invia_DataOra()
    End Sub

    Private Sub tsmImpostaSimboliciFissi_Click(sender As Object, e As EventArgs) Handles tsmImpostaSimboliciFissi.Click
        If Not Terminale.Plc Then
            Exit Sub
        End If

        ' When the terminal blocks symbol editing, only a warning is shown.
        If Terminale.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show(ResourcesLang(352), ResourcesLang(55), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The undo snapshot is taken before the current symbols are saved and replaced. The
            ' closing undo call happens only if FlgOK reports success.
            SalvaUndo(3, True)
            SalvaSimboliciAttuali()
            ImpostaSimboliciFissi()
            AggiornaSimbolici()
            If FlgOK Then
                SalvaUndo(3, False)
                MessageBox.Show(ResourcesLang(353), ResourcesLang(55), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(ResourcesLang(316), ResourcesLang(55), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

#Region "Controlla e compila"
    Private Sub tsmControllaDimensione_Click(sender As Object, e As EventArgs) Handles tsmControllaDimensione.Click, tsbControllaDimensione.Click
        ' The handler exits only when the terminal is neither ARM-based nor a PLC, so either one
        ' is enough.
        If Not Terminale.Microprocessore.Contains("ARM") AndAlso Not Terminale.Plc Then Exit Sub
        If FlgOnCompTx Then Exit Sub
        ' Compiling is optional, but the size dialog opens either way, even if the user declines.
        If MessageBox.Show(ResourcesLang(1312), ResourcesLang(50), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then LanciaCompilazione()
        frmControllaDimensione.ShowDialog()
    End Sub

    Private Sub tsmControlloPagine_Click(sender As Object, e As EventArgs) Handles tsmControlloPagine.Click
        ' Page checking exists only for terminals whose name contains KS_667, tested after
        ' upper-casing.
        If Not Terminale.Nome.ToUpper.Contains("KS_667") Then Exit Sub
        If FlgOnCompTx Then Exit Sub
        If MessageBox.Show(ResourcesLang(1447), ResourcesLang(1446), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The directory part of PathSys, up to its last backslash, is appended to
            ' SysDlcDirectory. For example, "A\B\x.sys" gives "A\B".
            Dim SysDlcDir As String = SysDlcDirectory & Terminale.PathSys.Substring(0, Terminale.PathSys.LastIndexOf("\"))
            ' Compilation runs only when pages.s20 is missing. If FlgOnCompTx is still set
            ' afterwards, the transfer is abandoned.
            If Not File.Exists(SysDlcDir & "\pages.s20") Then LanciaCompilazione()
            If FlgOnCompTx Then
                FlgRemote = False
                Exit Sub
            End If
            ' Setting FlgOnCompTx blocks re-entry from this and the size-check handler until
            ' Finally clears it.
            FlgOnCompTx = True

            Dim FlgDebugger As Boolean = FlgStartDebug
            If FlgStartDebug Then
                SpegniDebugger(True)
                Thread.Sleep(1000)
            End If
            Try
                ChiudiFormSempreInPrimoPiano()
                FlgTxPages = False
                FlgTxPLC = False

                ' With FlgTx set to 7 and both page and PLC transfer flags cleared, the modal
                ' frmTrasmetti performs the transfer.
                FlgTx = 7
                frmTrasmetti.ShowDialog()

            Catch ex As Exception
                frmWait.Close()
                MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If FlgDebugger Then AccendiDebugger()
                FlgOnCompTx = False
                FlgRemote = False
            End Try
        End If

    End Sub

    Private Sub tsmImpostaTabMOVT_Click(sender As Object, e As EventArgs) Handles tsmImpostaTabMOVT.Click, tsbImpostaTabMOVT.Click
        ' The handler uses Or, not OrElse, so both flags are always evaluated. Either one being
        ' False exits.
        If Not Terminale.Programmazione Or Not Terminale.Plc Then Exit Sub
        frmTabelleMOVT.ShowDialog()
    End Sub

    Private Sub tsmGestioneLog_Click(sender As Object, e As EventArgs) Handles tsmGestioneLog.Click
        frmLog.ShowDialog()
    End Sub

    Private Sub tsmDownloadLogEEprom_Click(sender As Object, e As EventArgs) Handles tsmDownloadLogEEprom.Click
        ' Both download items call the same routine and differ only in the second argument: False
        ' here and True for flash.
        frmDebug.ScaricaFileLog(True, False)
    End Sub

    Private Sub tsmDownloadLogFlash_Click(sender As Object, e As EventArgs) Handles tsmDownloadLogFlash.Click
        frmDebug.ScaricaFileLog(True, True)
    End Sub

#End Region

#Region "Menu Modifica\Link"

    Private Sub tsmListaIstruzioni_Click(sender As Object, e As EventArgs) Handles tsmListaIstruzioni.Click, tsbListaIstruzioni.Click
        If Not Terminale.Programmazione Or Not Terminale.Plc Then Exit Sub
        ' Views 0 and 1 are excluded. Only the ladder views (network or function block) have an
        ' instruction list.
        If SelectView = 0 Or SelectView = 1 Then Exit Sub

        ' A successful compile can still report rungs with errors; their count (CntRamiErr) is
        ' shown before the list opens. On failure, the compiler leaves its message in MsgCompila
        ' and its title in TitCompila.
        If CompilazioneLadder(False) Then
            If CntRamiErr > 0 Then
                MessageBox.Show(ResourcesLang(916) & vbNewLine & vbNewLine & ResourcesLang(917) & " : " & CntRamiErr.ToString & vbNewLine & vbNewLine & ResourcesLang(913), ResourcesLang(427), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            frmIstruzioni.Show()
        Else
            MessageBox.Show(MsgCompila, TitCompila, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub tsmAutoLink_Click(sender As Object, e As EventArgs) Handles tsmAutoLink.Click, tsbAutoLink.Click
        If Not ModificheAttive(False) Then Exit Sub
        ' Linking needs at least two pages in the active page set: PaginaText for TEXT displays
        ' and PaginaGraph otherwise.
        If Terminale.Display = "TEXT" Then
            If PaginaText.Count <= 1 Then
                MessageBox.Show(ResourcesLang(354), ResourcesLang(51), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            If PaginaGraph.Count <= 1 Then
                MessageBox.Show(ResourcesLang(354), ResourcesLang(51), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        ' The add-link and remove-link commands open the same frmLink dialog. They differ only in
        ' the ImgBackRichiesta value (0 or 1) and the title text.
        ImgBackRichiesta = 0
        frmLink.lblTitolo.Text = ResourcesLang(361)
        frmLink.ShowDialog()
    End Sub

    Private Sub tsmRimuoviLink_Click(sender As Object, e As EventArgs) Handles tsmRimuoviLink.Click, tsbRimuoviLink.Click
        If Not ModificheAttive(False) Then Exit Sub
        If Terminale.Display = "TEXT" Then
            If PaginaText.Count <= 1 Then
                MessageBox.Show(ResourcesLang(354), ResourcesLang(52), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            If PaginaGraph.Count <= 1 Then
                MessageBox.Show(ResourcesLang(354), ResourcesLang(52), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        ImgBackRichiesta = 1
        frmLink.lblTitolo.Text = ResourcesLang(362)
        frmLink.ShowDialog()
    End Sub

#End Region

#Region "Menu Modifica\Ladder"

    Private Sub tsmImporta_Click(sender As Object, e As EventArgs) Handles tsmImporta.Click
        If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = 0 Or SelectView = 1 Then Exit Sub
        If Not ModificheAttive(False) Then Exit Sub
        frmImportaNet.ShowDialog()
    End Sub

    Private Sub tsmEsporta_Click(sender As Object, e As EventArgs) Handles tsmEsporta.Click
        If Not Terminale.Programmazione Or Not Terminale.Plc Then Exit Sub
        frmEsportaNet.ShowDialog()
    End Sub

    Private Sub tsmCheckErrori_Click(sender As Object, e As EventArgs) Handles tsmCheckErrori.Click, tsbCheckErrori.Click
        ' Because only view 2 passes this guard, the If below always selects IdNet.
        If Not Terminale.Programmazione OrElse Not Terminale.Plc OrElse SelectView <> 2 Then Exit Sub
        If ControllaNetwork(SelectView, If(SelectView = 2, IdNet, IdFB), False) Then
            MessageBox.Show(ResourcesLang(725), ResourcesLang(62), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(MsgCompila, TitCompila, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub tsmGestioneNetwork_Click(sender As Object, e As EventArgs) Handles tsmGestioneNetwork.Click, tsbGestioneNetwork.Click
        If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = 0 Or SelectView = 1 Then Exit Sub
        If Not ModificheAttive(False) Then Exit Sub
        frmGestioneNetwork.ShowDialog()
    End Sub

    Private Sub tsmMascheraIstruzione_Click(sender As Object, e As EventArgs) Handles tsmMascheraIstruzione.Click, tsbMascheraIstruzione.Click
        If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = 0 Or SelectView = 1 Then Exit Sub
        ' The selection rectangle is walked cell by cell from (Row, Col), DimRow by DimCol. A cell
        ' is toggled only if its Strumento is in 1 to 4 or it is a four-cell element, and each
        ' toggle gets its own pair of undo calls.
        If Not ModificheAttive(True) Then Exit Sub
        Dim r, c As Integer
        For r = 0 To CursoreLadder.DimRow - 1
            For c = 0 To CursoreLadder.DimCol - 1
                Dim StrLadder As StrutturaComponente = If(SelectView = 2, Network(IdNet).Componenti(CursoreLadder.Row + r)(CursoreLadder.Col + c), FunctionBlock(IdFB).Componenti(CursoreLadder.Row + r)(CursoreLadder.Col + c))
                If (StrLadder.Strumento >= 1 And StrLadder.Strumento <= 4) Or StrLadder_4_Caselle(StrLadder.Strumento) Then
                    SalvaUndo(1, True)
                    ' Masking is a toggle, so running the command twice restores the original
                    ' state. CompImage is reset to Nothing along with the toggle.
                    StrLadder.Mascherato = Not StrLadder.Mascherato
                    StrLadder.CompImage = Nothing
                    AggiornaPosizioneCursore()
                    SalvaUndo(1, False)
                End If
            Next
        Next
        RefreshNetVisibile()
    End Sub

#End Region

#Region "Menu Modifica\Ladder\Display"
    Private Sub tscGrigliaLadder_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscGrigliaLadder.SelectedIndexChanged
        ' This event can fire before any terminal is loaded, so a missing Terminale is ignored.
        If Terminale Is Nothing Then Exit Sub
        If Not Terminale.Programmazione OrElse Not Terminale.Plc OrElse SelectView = 0 OrElse SelectView = 1 Then Exit Sub

        ' The grid choice is saved to user settings at once, and the ladder project is then
        ' redrawn.
        My.Settings.GrigliaLadder = tscGrigliaLadder.SelectedIndex

        My.Settings.Save()
        PulisciAggiornaProgettoLadder()
    End Sub

    Private Sub tsmVaiRiga_Click(sender As Object, e As EventArgs) Handles tsmVaiRiga.Click
        If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = 0 Or SelectView = 1 Then Exit Sub
        ImgBackRichiesta = 9
        frmGoTo.ShowDialog()

        ' An empty Risposta means the go-to dialog returned nothing, and the cursor is left
        ' unchanged.
        If Risposta = String.Empty Then Exit Sub
        ' Only the row changes, and the current column is kept. The selection collapses to one
        ' cell, or becomes 2x2 when the target holds a four-cell element.
        CursoreLadder.Row = Risposta
        CursoreLadder.DimRow = 1
        CursoreLadder.DimCol = 1

        If StrLadder_4_Caselle(If(SelectView = 2, Network(IdNet).Componenti(CursoreLadder.Row)(CursoreLadder.Col).Strumento, FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(CursoreLadder.Col).Strumento)) Then
            CursoreLadder.DimCol = 2
            CursoreLadder.DimRow = 2
        End If

        PagineAllarmiPLC(SelectView)
    End Sub

    Private Sub tsmLibreriaImmaginiKernel_Click(sender As Object, e As EventArgs) Handles tsmLibreriaImmaginiKernel.Click
        If Terminale.Display.ToUpper <> "GRAPHIC" Then Exit Sub
        ' The menu item and the toolbar button mirror each other's Checked state, but only on
        ' GRAPHIC displays.
        tsbLibreriaImmaginiKernel.Checked = tsmLibreriaImmaginiKernel.Checked
    End Sub

    Private Sub tsmMostraCommenti_Click(sender As Object, e As EventArgs) Handles tsmMostraCommenti.Click
        If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = 0 Or SelectView = 1 Then Exit Sub
        ' The caption alternates between resources 69 and 770, depending on the new Checked state.
        ' The toolbar handler below applies the same mapping in the opposite direction so the two
        ' controls stay in sync.
        tsmMostraCommenti.Text = If(Not tsmMostraCommenti.Checked, "&" & ResourcesLang(69), "&" & ResourcesLang(770))
        tsbMostraCommenti.Checked = tsmMostraCommenti.Checked
        tsbMostraCommenti.ToolTipText = If(Not tsbMostraCommenti.Checked, ResourcesLang(69), ResourcesLang(770))
        MostraCommenti(tsmMostraCommenti.Checked)
    End Sub

    Private Sub tsbLibreriaImmaginiKernel_Click(sender As Object, e As EventArgs) Handles tsbLibreriaImmaginiKernel.Click
        If Terminale.Display.ToUpper <> "GRAPHIC" Then Exit Sub
        tsmLibreriaImmaginiKernel.Checked = tsbLibreriaImmaginiKernel.Checked
    End Sub

    Private Sub tsbMostraCommenti_Click(sender As Object, e As EventArgs) Handles tsbMostraCommenti.Click
        If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = 0 Or SelectView = 1 Then Exit Sub
        tsbMostraCommenti.ToolTipText = If(Not tsbMostraCommenti.Checked, ResourcesLang(69), ResourcesLang(770))
        tsmMostraCommenti.Checked = tsbMostraCommenti.Checked
        tsmMostraCommenti.Text = If(Not tsmMostraCommenti.Checked, "&" & ResourcesLang(69), "&" & ResourcesLang(770))
        MostraCommenti(tsbMostraCommenti.Checked)
    End Sub

    ''' <summary>
    ''' Comments are hidden by moving the splitter to the full width and fixing it in place; they
    ''' are shown again by restoring the saved distance. For example, with a width of 1000 and a
    ''' distance of 700, hiding stores 700 and sets 1000, and showing sets 700 again.
    ''' </summary>
    Private Sub MostraCommenti(FlgShow As Boolean)
        If FlgShow Then
            SplitContainerNetwork.SplitterDistance = SaveSplitterDistance_A
            SplitContainerNetwork.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile

            SplitContainerNetwork.IsSplitterFixed = False
        Else
            ' The distance must be saved before the splitter moves, or the restore would read the
            ' full width back.
            SaveSplitterDistance_A = SplitContainerNetwork.SplitterDistance
            SplitContainerNetwork.SplitterDistance = SplitContainerNetwork.Width
            SplitContainerNetwork.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.LowProfile
            SplitContainerNetwork.IsSplitterFixed = True
        End If
        AggiornaDisplay()
    End Sub

#End Region

#End Region
End Class
