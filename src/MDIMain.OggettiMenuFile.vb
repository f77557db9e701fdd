' Part of the main MDI form: it edits the graphic objects of the current screen and handles the
' File menu. SelectView picks the object list to work on: 0 means PaginaGraph(IdPag), anything
' else means AllarmeGraph(IdAlr). OggettiSelezionati holds list indices of the selected objects,
' and each object's IdObj is kept equal to its position in that list so indices and objects can be
' used interchangeably. Menu handlers that replace the project first run the save prompt, and the
' factory-default command pauses the debugger around a serial exchange and restores it afterwards.
Option Compare Text

Imports System.Net.Sockets
Imports System.Threading

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Selezione Oggetti"

    ''' <summary>
    ''' Snaps the selected object (SelObj) to the terminal grid; each flag says whether that
    ''' coordinate may be changed. Width and Height are snapped like X and Y. For LINEE they are
    ''' read as the second endpoint, which matches how NearLine uses them.
    ''' </summary>
    Private Sub SpostaRidimensionaOggetto(ByVal Flg_X As Boolean, ByVal Flg_Y As Boolean, ByVal Flg_W As Boolean, ByVal Flg_H As Boolean)
        Dim ResX As Integer
        Dim ResY As Integer
        ' Snapping applies when the display is monochrome and the tool type uses the grid, when it
        ' is a colour display with "in grid" unchecked, or when the object is any kind of line on
        ' a colour display.
        If (Not Terminale.DisplayColori And GrigliaTools(SelObj.Tipo)) Or (Terminale.DisplayColori And chkInGriglia.Checked = False) OrElse (Terminale.DisplayColori And (SelObj.Tipo = Enum_Oggetti.LINEE Or SelObj.Tipo = Enum_Oggetti.LINEAORIZZONTALE Or SelObj.Tipo = Enum_Oggetti.LINEAVERTICALE)) Then
            ' Rounds to the nearest grid multiple, with an exact half rounding down. With
            ' Griglia_X = 8, X = 13 gives 8 + 8 = 16 because 5 > 4, while X = 12 gives 8 because 4
            ' is not > 4.
            If Flg_X Then SelObj.X = CInt(SelObj.X \ Terminale.Griglia_X) * Terminale.Griglia_X + If(SelObj.X Mod Terminale.Griglia_X > Terminale.Griglia_X \ 2, Terminale.Griglia_X, 0)
            If Flg_Y Then SelObj.Y = CInt(SelObj.Y \ Terminale.Griglia_Y) * Terminale.Griglia_Y + If(SelObj.Y Mod Terminale.Griglia_Y > Terminale.Griglia_Y \ 2, Terminale.Griglia_Y, 0)
            ' These four types get only their position snapped. They also skip the size snapping
            ' and the boundary check below.
            If SelObj.Tipo <> Enum_Oggetti.IMMAGINE2 And SelObj.Tipo <> Enum_Oggetti.MESSAGGIO_LISTA And SelObj.Tipo <> Enum_Oggetti.ALTEZZA_BARRA And SelObj.Tipo <> Enum_Oggetti.RETTANGOLOARROTONDATO Then
                ' Circles stay square: the smaller side is snapped and copied to the other side.
                ' When Width already equals Height, neither side is touched.
                If SelObj.Tipo = Enum_Oggetti.CERCHIO Or SelObj.Tipo = Enum_Oggetti.ROTONDO Then
                    If SelObj.Width <> SelObj.Height Then
                        If SelObj.Width < SelObj.Height Then
                            If Flg_W Then SelObj.Width = CInt(SelObj.Width \ Terminale.Griglia_X) * Terminale.Griglia_X + If(SelObj.Width Mod Terminale.Griglia_X > Terminale.Griglia_X \ 2, Terminale.Griglia_X, 0)
                            If Flg_H Then SelObj.Height = SelObj.Width
                        Else
                            If Flg_H Then SelObj.Height = CInt(SelObj.Height \ Terminale.Griglia_Y) * Terminale.Griglia_Y + If(SelObj.Height Mod Terminale.Griglia_Y > Terminale.Griglia_Y \ 2, Terminale.Griglia_Y, 0)
                            If Flg_W Then SelObj.Width = SelObj.Height
                        End If
                    End If
                Else
                    ' Images and date icons keep their size, but their position is still snapped
                    ' and bounds-checked.
                    If SelObj.Tipo <> Enum_Oggetti.IMMAGINE And SelObj.Tipo <> Enum_Oggetti.ICONADATA Then
                        If Flg_W Then SelObj.Width = CInt(SelObj.Width \ Terminale.Griglia_X) * Terminale.Griglia_X + If(SelObj.Width Mod Terminale.Griglia_X > Terminale.Griglia_X \ 2, Terminale.Griglia_X, 0)
                        If Flg_H Then SelObj.Height = CInt(SelObj.Height \ Terminale.Griglia_Y) * Terminale.Griglia_Y + If(SelObj.Height Mod Terminale.Griglia_Y > Terminale.Griglia_Y \ 2, Terminale.Griglia_Y, 0)
                    End If
                End If
                ' The limit is the full screen resolution for pages, or the available area (given
                ' in grid cells) converted to pixels for alarms.
                ResX = If(SelectView = 0, Terminale.XMax, Terminale.AreaDisponibile(2) * Terminale.Griglia_X)
                ResY = If(SelectView = 0, Terminale.YMax, Terminale.AreaDisponibile(3) * Terminale.Griglia_Y)
                ' For lines each endpoint coordinate is checked on its own and moved back by one
                ' grid step. The shift is applied once, not repeated until the point fits.
                If SelObj.Tipo = Enum_Oggetti.LINEE Then
                    If SelObj.X > ResX Then SelObj.X -= Terminale.Griglia_X
                    If SelObj.Y > ResY Then SelObj.Y -= Terminale.Griglia_Y
                    If SelObj.Width > ResX Then SelObj.Width -= Terminale.Griglia_X
                    If SelObj.Height > ResY Then SelObj.Height -= Terminale.Griglia_Y
                    ' If snapping made both endpoints equal, the second one is pushed one grid
                    ' step right and down so the line keeps a nonzero length.
                    If SelObj.X = SelObj.Width And SelObj.Y = SelObj.Height Then
                        SelObj.Width = SelObj.X + Terminale.Griglia_X
                        SelObj.Height = SelObj.Y + Terminale.Griglia_Y
                    End If
                Else
                    ' For other objects, a right or bottom edge past the limit moves the object
                    ' back by a single grid step.
                    If SelObj.X + SelObj.Width > ResX Then SelObj.X -= Terminale.Griglia_X
                    If SelObj.Y + SelObj.Height > ResY Then SelObj.Y -= Terminale.Griglia_Y
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hit test for a line object: returns True when the cursor, given in zoomed screen pixels,
    ''' lies within about five zoomed pixels of the segment.
    ''' </summary>
    Private Function NearLine(ByVal ObjNearLine As StrutturaOggetto, ByVal CursX As Integer, ByVal CursY As Integer) As Boolean
        Dim Ret_X0, Ret_X1 As Integer
        Dim ret_y0, ret_y1 As Integer
        Dim dist As Double

        Dim qdx As Double
        Dim qdy As Double
        Dim Mm, Qq As Double

        ' Endpoints are scaled by nZoom so they can be compared with the cursor, which is already
        ' in screen coordinates.
        Ret_X0 = CInt(ObjNearLine.X * nZoom)
        Ret_X1 = CInt(ObjNearLine.Width * nZoom)
        ret_y0 = CInt(ObjNearLine.Y * nZoom)
        ret_y1 = CInt(ObjNearLine.Height * nZoom)

        ' A vertical line has no finite slope, so it is tested by its Y range (±2 px) and its
        ' horizontal distance from X alone.
        If ObjNearLine.Width = ObjNearLine.X Then
            If CursY >= ((Math.Min(ret_y0, ret_y1) - 2)) And CursY <= ((Math.Max(ret_y0, ret_y1) + 2)) And Math.Abs(CursX - Ret_X0) < CInt(5 * nZoom) Then
                Return True
            Else
                Return False
            End If
        Else
            qdy = ret_y1 - ret_y0
            qdx = Ret_X1 - Ret_X0

            ' Line y = Mm·x + Qq through the two endpoints. For example, (0,0)-(10,10) gives Mm =
            ' 1 and Qq = 0.
            Mm = qdy / qdx
            Qq = ret_y0 - Mm * Ret_X0

            ' Perpendicular distance from the cursor to the infinite line. Cursor (5,8) on that
            ' example line gives (8-5-0)/√2 ≈ 2.12.
            dist = (CursY - Mm * CursX - Qq) / Math.Sqrt(1 + Mm ^ 2)


            ' The distance only covers the infinite line, so the cursor must also fall inside the
            ' segment's bounding box enlarged by 2 px. This stops points along the extension from
            ' matching.
            If CursY >= Math.Min(ret_y0, ret_y1) - 2 And CursY <= Math.Max(ret_y0, ret_y1) + 2 And _
                CursX >= Math.Min(Ret_X0, Ret_X1) - 2 And CursX <= Math.Max(Ret_X0, Ret_X1) + 2 And Math.Abs(dist) < 5 * nZoom Then
                Return True
            Else
                Return False
            End If
        End If


    End Function

#End Region

#Region "Funzioni di gestione oggetto (Nuovo,Modifica,Cancella)"

    ''' <summary>
    ''' Appends an empty object to the current page or alarm list and makes it the only selection.
    ''' IdObj is set to its index so the index invariant holds.
    ''' </summary>
    Public Function AggiungiNuovoOggetto() As StrutturaOggetto
        ' Resizing to one element discards any previous multiple selection before the new index is
        ' stored.
        ReDim Preserve OggettiSelezionati(0)
        If SelectView = 0 Then
            PaginaGraph(IdPag).Oggetto.Add(New StrutturaOggetto)
            AggiungiNuovoOggetto = PaginaGraph(IdPag).Oggetto(PaginaGraph(IdPag).Oggetto.Count - 1)
            AggiungiNuovoOggetto.IdObj = PaginaGraph(IdPag).Oggetto.Count - 1
            OggettiSelezionati(0) = PaginaGraph(IdPag).Oggetto.Count - 1
        Else
            AllarmeGraph(IdAlr).Oggetto.Add(New StrutturaOggetto)
            AggiungiNuovoOggetto = AllarmeGraph(IdAlr).Oggetto(AllarmeGraph(IdAlr).Oggetto.Count - 1)
            AggiungiNuovoOggetto.IdObj = AllarmeGraph(IdAlr).Oggetto.Count - 1
            OggettiSelezionati(0) = AllarmeGraph(IdAlr).Oggetto.Count - 1
        End If
    End Function

    ''' <summary>
    ''' Deletes every selected object without asking for confirmation, then clears the selection and
    ''' redraws.
    ''' </summary>
    Public Sub CancellaOggettiSelezionati()
        ' Sorting and deleting from the highest index down keeps the indices still waiting to be
        ' deleted valid. Each removal only shifts objects above it.
        Array.Sort(OggettiSelezionati)
        For i As Integer = OggettiSelezionati.Count - 1 To 0 Step -1
            If SelectView = 0 Then
                CancellaOggettoGraph(PaginaGraph(IdPag).Oggetto(OggettiSelezionati(i)), True)
            Else
                CancellaOggettoGraph(AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(i)), True)
            End If
        Next
        ' ReDim to -1 leaves an empty array, so Count is 0 afterwards.
        ReDim Preserve OggettiSelezionati(-1)
        SelObj = Nothing
        AggiornaGrafica()
    End Sub

    ''' <summary>
    ''' Removes one object from the current list, identified by its IdObj. The parameter hides the
    ''' form's SelObj field inside this method.
    ''' </summary>
    Public Sub CancellaOggettoGraph(ByVal SelObj As StrutturaOggetto, Optional ByVal FlgForceDel As Boolean = False)
        Dim Id_Obj, i As Integer

        ' Without FlgForceDel, only an explicit Yes proceeds; No, Cancel and closing the box all
        ' abort.
        If Not FlgForceDel Then
            If MessageBox.Show(ResourcesLang(571) & " [ " & SelObj.IdObj & " : " & NomiTools(SelObj.Tipo) & " ]", ResourcesLang(23), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        End If
        Id_Obj = SelObj.IdObj
        If SelectView = 0 Then
            ' After RemoveAt, every later object moves down one slot, so their IdObj values are
            ' decremented to match. Removing id 2 from five objects turns ids 3 and 4 into 2 and
            ' 3.
            PaginaGraph(IdPag).Oggetto.RemoveAt(Id_Obj)
            For i = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                If PaginaGraph(IdPag).Oggetto(i).IdObj > Id_Obj Then PaginaGraph(IdPag).Oggetto(i).IdObj -= 1
            Next
        Else
            AllarmeGraph(IdAlr).Oggetto.RemoveAt(Id_Obj)
            For i = 0 To AllarmeGraph(IdAlr).Oggetto.Count - 1
                If AllarmeGraph(IdAlr).Oggetto(i).IdObj > Id_Obj Then AllarmeGraph(IdAlr).Oggetto(i).IdObj -= 1
            Next
        End If
    End Sub

#End Region

#Region "Gestione Menù"

    Private Sub Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuovo.Click, tsmNuovo.Click
        If Not RichiestaSalvataggioModifiche() Then Exit Sub
        ' Always-on-top forms are closed before the current project is replaced.
        ChiudiFormSempreInPrimoPiano()
        NuovoProgetto()
    End Sub

    Private Sub Apri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbApri.Click, tsmApri.Click
        If Not RichiestaSalvataggioModifiche() Then Exit Sub
        ChiudiFormSempreInPrimoPiano()
        ApriProgettoEsistente(String.Empty, False)
    End Sub

    ''' <summary>
    ''' Returns False only when the user cancels the "save changes?" prompt. Yes saves the project
    ''' and No discards the changes, and both continue.
    ''' </summary>
    Private Function RichiestaSalvataggioModifiche() As Boolean
        Dim ris As System.Windows.Forms.DialogResult

        ' FlgEditPrj marks unsaved edits; with no edits, no prompt is shown.
        If FlgEditPrj Then
            ris = MessageBox.Show(ResourcesLang(444), ResourcesLang(2), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case ris
                Case System.Windows.Forms.DialogResult.Yes
                    SalvaProgetto(FileName, False, False)
                Case System.Windows.Forms.DialogResult.No
                Case Else
                    Return False
            End Select
        End If

        ' Reached on every path that allows continuing, so the debugger is stopped before any new
        ' or opened project loads.
        SpegniDebugger(False)

        Return True
    End Function

    ''' <summary>
    ''' Loads the temporary instruction list file into both instruction editors.
    ''' </summary>
    Private Sub NuovaLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmNuovaLista.Click
        If Not ApriFileListaIstruzioni() Then Exit Sub
        ' The change is wrapped between SalvaUndo calls with True before and False after, both
        ' using slot 12.
        SalvaUndo(12, True)
        rtbListaIstruzioni.LoadFile(WorkDirectory & "\Resources\TmpIstructionList.txt", RichTextBoxStreamType.PlainText)
        rtbListaIstruzioniSmall.LoadFile(WorkDirectory & "\Resources\TmpIstructionList.txt", RichTextBoxStreamType.PlainText)
        SalvaUndo(12, False)
    End Sub

    Private Sub Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalva.Click, tsmSalva.Click
        SalvaProgetto(FileName, False, False)
    End Sub

    Private Sub SalvaConNome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalvaConNome.Click, tsmSalvaConNome.Click
        SalvaProgetto(FileName, True, False)
    End Sub

    ''' <summary>
    ''' Toggles autosave, updates the menu text with the on/off word, persists the choice and
    ''' restarts the tick count.
    ''' </summary>
    Private Sub AutoSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAutoSave.Click
        tsmAutoSave.Checked = Not tsmAutoSave.Checked
        tsmAutoSave.Text = "&" & ResourcesLang(519) & " : " & ResourcesLang(If(tsmAutoSave.Checked, 895, 896))
        TimerAutoSave.Enabled = tsmAutoSave.Checked
        My.Settings.AutoSave = tsmAutoSave.Checked
        My.Settings.Save()
        CntAutoSave = 0
    End Sub

    Private Sub tscMinAutoSave_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscMinAutoSave.SelectedIndexChanged
        ' A SelectedIndex of -1 means nothing is selected, and it is not stored.
        If tscMinAutoSave.SelectedIndex < 0 Then Exit Sub
        My.Settings.MinAutoSave = tscMinAutoSave.SelectedIndex
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Counts timer ticks and saves the project once the count reaches Limite. The count is reset
    ''' even when the save is skipped, so the next attempt waits a full period.
    ''' </summary>
    Private Sub TimerAutoSave_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAutoSave.Tick
        Dim Limite As Integer

        ' The first two characters of the combo text are read as minutes and multiplied by 60.
        ' "05" gives 300 ticks, and with no selection the limit defaults to 60.
        Limite = If(tscMinAutoSave.SelectedIndex < 0, 60, CInt(tscMinAutoSave.Text.Substring(0, 2)) * 60)

        CntAutoSave += 1
        If CntAutoSave >= Limite Then
            CntAutoSave = 0
            ' No autosave happens while the initial choice dialog is shown.
            If frmSceltaIniziale.Visible Then Exit Sub
            SalvaProgetto(FileName, False, False)
        End If
    End Sub

    Private Sub tsbStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStampa.Click, tsmStampa.Click
        frmPrint.ShowDialog()
    End Sub

    Private Sub tsmImportaTesti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmImportaTesti.Click
        frmImportExportTesti.ShowDialog()
    End Sub

    Public Sub tsmEsportaTesti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEsportaTesti.Click
        ' Sets up the shared request dialog as a language picker, with one combo entry per item in
        ' Lingue.
        ImgBackRichiesta = 5
        frmRichiesta.Text = ResourcesLang(6)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(437)
        frmRichiesta.cmbRichiesta.Items.Clear()
        For i As Integer = 0 To Lingue.Count - 1
            frmRichiesta.cmbRichiesta.Items.Add(Lingue(i))
        Next
        frmRichiesta.cmbRichiesta.SelectedIndex = 0
        frmRichiesta.ShowDialog()
        ' Risposta is read after the dialog closes. An empty string skips the export, and any
        ' other value is converted with CInt and passed as the language index.
        If Risposta <> String.Empty Then frmImportExportTesti.EsportaTesti(False, True, CInt(Risposta))

    End Sub

    Private Sub tsmTabellaStringhe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGestioneTesti.Click
        frmTabellaStringhe.ShowDialog()
        ' The string table dialog can change languages and texts, so the language list and display
        ' are refreshed afterwards.
        AggiornaElencoLingue()
        AggiornaDisplay()
    End Sub

    Private Sub LeggiEEprom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmLeggiEEprom.Click
        ' The same EEPROM dialog serves both directions; FlgRdWrEEprom must be set before it opens
        ' (True = read, False = write).
        FlgRdWrEEprom = True
        frmEEprom.ShowDialog()
    End Sub

    Private Sub ScriviEEprom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmScriviEEprom.Click
        FlgRdWrEEprom = False
        frmEEprom.ShowDialog()
    End Sub

    Private Sub tsmModeEth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmModeEth.Click
        frmModeEth.ShowDialog()
    End Sub

    Private Sub tsmShowConfEth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmShowConfEth.Click
        frmShowConfEth.ShowDialog()
    End Sub

    Private Sub tsmConfigProtEth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmConfigProtEth.Click
        frmConfigProtocolli.ShowDialog()
    End Sub

    Private Sub tsmConfigurazioneWiFi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmConfigurazioneWiFi.Click
        frmWiFiConfig.ShowDialog()
    End Sub

    Private Sub SetDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSetDefault.Click, tsmSetDefault.Click

        ' Restores factory defaults on the terminal over the serial link, which may be local or
        ' remote. Two confirmations are required first.
        If Terminale Is Nothing Then Exit Sub
        If MessageBox.Show(ResourcesLang(1104) & vbNewLine & ResourcesLang(1306) & vbNewLine & ResourcesLang(1307), ResourcesLang(1126) & " [" & If(Not My.Settings.SerRem, ResourcesLang(223), ResourcesLang(1115)) & "]", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If MessageBox.Show(ResourcesLang(1125) & " [" & If(Not My.Settings.SerRem, ResourcesLang(223), ResourcesLang(1115)) & "]" & vbNewLine & ResourcesLang(1235), ResourcesLang(1126) & " [" & If(Not My.Settings.SerRem, ResourcesLang(223), ResourcesLang(1115)) & "]", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim Ris As Integer = 0
        ' The debugger state is remembered so the Finally block can restart it. The debugger is
        ' then stopped and given a second to settle.
        Dim ScriptOn As Boolean = FlgStartDebug

        frmWait.lblMessaggio.Text = ResourcesLang(1126) & " [" & If(Not My.Settings.SerRem, ResourcesLang(223), ResourcesLang(1115)) & "]"
        frmWait.lblInfo.Text = String.Empty
        frmWait.Show()
        frmWait.BringToFront()

        Try

            If FlgStartDebug Then
                SpegniDebugger(True)
                System.Threading.Thread.Sleep(1000)
            End If

            ChiudiFormSempreInPrimoPiano()

            FlgTx = 4
            ' My.Settings.SerRem chooses the remote link. It also selects the text shown in the
            ' window titles and the wait after RESET.
            FlgRemote = My.Settings.SerRem

            SerRem.OpenSerRemPort()
            Dim ResStr, Check, StringToSend As String
            Dim CntErr As Integer = 0
            For Addr As Integer = 0 To 15
                ' An exception counts as a failed attempt like a missing ACK: the address is resent,
                ' and the fourth failure in a row shows the error and ends the loop.
                Try
                    ' Builds one frame per address, 0 to 15: "00E", the address as four hex
                    ' digits, "FFFF", then EOT. Address 10 gives "00E000AFFFF" plus EOT. The
                    ' checksum is computed over that text, and the whole is wrapped in STX and
                    ' ETX.
                    ResStr = "00E" & Hex(Addr).PadLeft(4, "0"c) & "FFFF" & Convert.ToChar(EOT)
                    Check = SerRem.CalcolaCheck(ResStr)
                    StringToSend = Convert.ToChar(STX) & ResStr & Check & Convert.ToChar(ETX)
                    ResStr = SerRem.SendString(StringToSend)
                    ' An ACK anywhere in the reply counts as success for that address and resets
                    ' the consecutive-error count.
                    If ResStr.Contains(Convert.ToChar(ACK)) Then
                        frmWait.lblInfo.Text = "Addr. " & Addr.ToString & " - OK "
                        Ris += 1
                        CntErr = 0
                        System.Threading.Thread.Sleep(100)
                    Else
                        frmWait.lblInfo.Text = ResourcesLang(317) & " Addr. " & Addr.ToString & " - n^ " & (CntErr + 1).ToString
                        ' Decrementing the loop variable makes the For loop resend the same
                        ' address. More than three consecutive failures set Ris to 0 and end the
                        ' loop.
                        Addr = Addr - 1
                        CntErr += 1
                        If CntErr > 3 Then
                            Ris = 0
                            Exit For
                        End If

                    End If
                    frmWait.Refresh()
                Catch ex As Exception
                    frmWait.lblInfo.Text = ex.Message
                    Addr = Addr - 1
                    CntErr += 1
                    If CntErr > 3 Then
                        MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Ris = 0
                        Exit For
                    End If
                End Try
            Next

            ' Invio comando di RESET
            frmTrasmetti.Ker_Command("RESET", False, Convert.ToChar(ETX))
            ' RESET is sent even when the address loop failed. The pause is 1 s on a local link
            ' and 12 s on a remote one.
            System.Threading.Thread.Sleep(If(FlgRemote = False, 1000, 12000))
        Catch ex As Exception
            Ris = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            frmTrasmetti.Termina()
            frmWait.Close()
            ' The debugger is restarted only if it was running before this command.
            If ScriptOn Then AccendiDebugger()
        End Try

        ' Success requires all 16 addresses acknowledged. Any failure leaves Ris below 16, because
        ' the error paths reset it to 0.
        If Ris < 16 Then
            MessageBox.Show(ResourcesLang(399), ResourcesLang(1126) & " [" & If(Not My.Settings.SerRem, ResourcesLang(223), ResourcesLang(1115)) & "]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MessageBox.Show(ResourcesLang(353), ResourcesLang(1126) & " [" & If(Not My.Settings.SerRem, ResourcesLang(223), ResourcesLang(1115)) & "]", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

#End Region


End Class
