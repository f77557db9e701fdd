' Handles keyboard input for the main editor and the editing and deleting of text display pages
' and alarms. The KeyPress handler routes by SelectView: in views 2 and 3 letter keys pick a
' ladder component, and otherwise printable characters go through InserimentoCarattereDisplay into
' the current page or alarm text. That method overwrites one character and reloads the view with
' CaricaPagina or CaricaAllarme. Deletions ask for confirmation or a count, are wrapped in
' SalvaUndo start/end pairs, and call EseguiCancellazione*, which removes an entry, renumbers the
' later ones and clamps the shared current index. Option Compare Text makes string comparisons
' such as Terminale.Display <> "TEXT" case-insensitive.
Option Compare Text

Imports System.Resources
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    Private Sub MDIMain_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' While a cell of dgvCommLinea is being edited in programming mode on view 2, this branch
        ' does nothing, so typed characters are not taken as component shortcuts.
        If (dgvCommLinea.IsCurrentCellInEditMode And Terminale.Programmazione And SelectView = 2) Then

        ElseIf (SelectView = 2 Or SelectView = 3) Then

            ' Shortcuts act only while the network grid has focus, and on a PLC terminal only in
            ' programming mode.
            If dgvNetwork.Focused = False Then Return
            If Terminale.Plc AndAlso Terminale.Programmazione = False Then Return

            ' Each shortcut first selects its toolbar button, then passes a component code to
            ' SceltaRapidaComponente; the codes run 1 to 13 and 11 has no key here.
            Select Case e.KeyChar
                Case Convert.ToChar(Keys.Escape)
                    ' Deseleziona tutti gli ToolStripButtons
                    CambioOggettoLadderToolStripButton(tsbCursore, New EventArgs)

                Case "a", "A"
                    CambioOggettoLadderToolStripButton(tsbContAperto, New EventArgs)
                    SceltaRapidaComponente(1)

                Case "n", "N"
                    CambioOggettoLadderToolStripButton(tsbContNegato, New EventArgs)
                    SceltaRapidaComponente(2)

                Case "u", "U"
                    CambioOggettoLadderToolStripButton(tsbUscita, New EventArgs)
                    SceltaRapidaComponente(3)

                Case "q", "Q"
                    CambioOggettoLadderToolStripButton(tsbUscitaNegata, New EventArgs)
                    SceltaRapidaComponente(4)

                Case "-"
                    CambioOggettoLadderToolStripButton(tsbHBar, New EventArgs)
                    SceltaRapidaComponente(5)

                Case "f", "F"
                    CambioOggettoLadderToolStripButton(tsbFunzione, New EventArgs)
                    SceltaRapidaComponente(6)

                Case "t", "T"
                    ' Timer and counter shortcuts are ignored when VERSIONE_PROGRAMMA is 1.
                    If VERSIONE_PROGRAMMA <> 1 Then
                        CambioOggettoLadderToolStripButton(tsbTimer, New EventArgs)
                        SceltaRapidaComponente(7)
                    End If

                Case "c", "C"
                    If VERSIONE_PROGRAMMA <> 1 Then
                        CambioOggettoLadderToolStripButton(tsbContatore, New EventArgs)
                        SceltaRapidaComponente(8)
                    End If

                Case "i", "I"
                    CambioOggettoLadderToolStripButton(tsbVBar, New EventArgs)
                    SceltaRapidaComponente(9)

                Case "/"
                    CambioOggettoLadderToolStripButton(tsbNegato, New EventArgs)
                    SceltaRapidaComponente(10)

                ' Keys.Cancel converts to character code 3; this key deletes the current network
                ' selection instead of choosing a component.
                Case Convert.ToChar(Keys.Cancel)
                    CambioOggettoLadderToolStripButton(tsbElimina, New EventArgs)
                    CancellaSelezioneNetwork(True, False)

                Case "s", "S"
                    ' View 3 has no subroutine shortcut, and exiting here leaves the toolbar
                    ' selection unchanged.
                    If SelectView = 3 Then Exit Sub
                    CambioOggettoLadderToolStripButton(tsbSub, New EventArgs)
                    SceltaRapidaComponente(12)

                Case "b", "B"
                    CambioOggettoLadderToolStripButton(tsbFunctionBlock, New EventArgs)
                    SceltaRapidaComponente(13)


            End Select

        Else

            ' Character entry needs txtFocus to have focus and the terminal to use a text display.
            If (txtFocus.Focused = False) Or (Terminale.Display.ToUpper <> "TEXT") Then Return

            Select Case e.KeyChar
                Case Convert.ToChar(Keys.ShiftKey), Convert.ToChar(Keys.ControlKey)
                    Return

                Case Convert.ToChar(Keys.Back), Convert.ToChar(Keys.Cancel)
                    Return

                Case Else
                    ' Codes below 32 and from 128 to 159 are dropped, so only printable characters
                    ' reach the page; for example 'A' (65) passes and a tab (9) does not.
                    If (Asc(e.KeyChar) < Keys.Space) OrElse (Asc(e.KeyChar) >= 128 And Asc(e.KeyChar) < 160) Then Return
                    InserimentoCarattereDisplay(Asc(e.KeyChar))
                    AggiornaPosizioneCursore()
            End Select

        End If

    End Sub

    Private Sub MDIMain_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' FlgShift records whether Shift was held when the key was released.
        FlgShift = e.Shift
    End Sub

    ''' <summary>
    ''' Overwrites the character under the display cursor in the current page (view 0) or alarm
    ''' (view 1), then advances the cursor.
    ''' </summary>
    Public Sub InserimentoCarattereDisplay(ByVal IdChar As Integer)

        Dim NewPos As Integer

        If Not ModificheAttive(True) Then Return
        ' Fixed alarms and non-text displays are left untouched before any undo state is saved.
        If (Terminale.Display <> "TEXT") OrElse ControllaAllarmiFissi(True) Then Return
        ' The text is one flat string laid out row by row, so with 20 columns the cursor at row 2,
        ' column 5 maps to offset 45.
        NewPos = (CursoreDisplay.Row * Terminale.NumCols) + CursoreDisplay.Col

        ' This call and the one after CursoreAvanti bracket the edit so it can be undone as one
        ' page change.
        SalvaUndo(enTipoUndo.ModifyPage, True)
        ' With character set 1 and keyboard setting 1 the typed code is first converted by
        ' Converti_Cirillico.
        If Terminale.SetCaratteri = 1 And My.Settings.Tastiera = 1 Then IdChar = Converti_Cirillico(IdChar)

        If SelectView = 0 Then
            ' The string keeps its length because one character replaces one; NewPos must be less
            ' than that length or Substring throws.
            PaginaText(IdPag).Testo(SelLang) = PaginaText(IdPag).Testo(SelLang).Substring(0, NewPos) & Chr(IdChar) & PaginaText(IdPag).Testo(SelLang).Substring(NewPos + 1)
            CaricaPagina()
        ElseIf SelectView = 1 Then
            AllarmeText(IdAlr).Testo(SelLang) = AllarmeText(IdAlr).Testo(SelLang).Substring(0, NewPos) & Chr(IdChar) & AllarmeText(IdAlr).Testo(SelLang).Substring(NewPos + 1)
            CaricaAllarme()
        End If

        CursoreAvanti()
        SalvaUndo(enTipoUndo.ModifyPage, False)

    End Sub

    ''' <summary>
    ''' Deletes the current page, or several pages starting at it when FlgDeleteX is set; any
    ''' exception is shown in a message box.
    ''' </summary>
    Public Sub CancellaPagina(ByVal FlgDeleteX As Boolean)

        Dim i As Integer
        Dim LastAct As Integer

        Try
            If Terminale.Display.ToUpper = "TEXT" Then
                ' The last remaining page can never be deleted.
                If PaginaText.Count = 1 Then
                    MessageBox.Show(ResourcesLang(329), ResourcesLang(331), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Else
                If PaginaGraph.Count = 1 Then
                    MessageBox.Show(ResourcesLang(329), ResourcesLang(331), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            If FlgDeleteX Then

                ImgBackRichiesta = 11
                frmRichiesta.lblRichiesta.Text = ResourcesLang(957)
                frmRichiesta.Text = ResourcesLang(23) & " X " & ResourcesLang(143)
                frmRichiesta.txtRisposta.Text = "1"
                frmRichiesta.txtRisposta.MaxLength = 3
                frmRichiesta.ShowDialog()
                ' An empty Risposta means the dialog was cancelled; a non-numeric answer makes
                ' CInt throw into the Catch below.
                If Risposta = String.Empty Then Exit Sub

                ' A group undo lets the whole batch be undone in one step.
                SalvaUndo(enTipoUndo.Group, True)
                Dim NrPagine As Integer = If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count)
                ' The count is capped by the pages from IdPag to the end and by the total minus
                ' one. Example: 10 pages, IdPag 7, answer 5 gives Min(5, Min(3, 9)) - 1 = 2, so
                ' three deletions; with IdPag 0 and answer 999 it gives 8, leaving one page.
                LastAct = Math.Min(CInt(Risposta), Math.Min(NrPagine - IdPag, NrPagine - 1)) - 1

                For i = 0 To LastAct
                    ' The same index is deleted each time because the following pages shift down
                    ' into it.
                    EseguiCancellazionePagina(IdPag)
                Next

                SalvaUndo(enTipoUndo.Group, False)

            Else

                If MessageBox.Show(ResourcesLang(15) & " " & IdPag.ToString & " : " & ResourcesLang(328), ResourcesLang(331), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    SalvaUndo(enTipoUndo.Delete, True)
                    EseguiCancellazionePagina(IdPag)
                    SalvaUndo(enTipoUndo.Delete, False)
                End If

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Removes the page at IdP, decrements the IdPagina of every page numbered above it, and clamps
    ''' IdPag and the start page when they now point past the end.
    ''' </summary>
    Public Sub EseguiCancellazionePagina(ByVal IdP As Integer)

        If Terminale.Display.ToUpper = "TEXT" Then
            PaginaText.RemoveAt(IdP)
            For Each pg As StrutturaPaginaText In PaginaText
                If pg.IdPagina > IdP Then
                    pg.IdPagina -= 1
                End If
            Next
            If IdPag >= PaginaText.Count Then IdPag -= 1
            If Terminale.Ini_Page >= PaginaText.Count Then Terminale.Ini_Page -= 1
        Else
            PaginaGraph.RemoveAt(IdP)
            For Each pg As StrutturaPaginaGrafica In PaginaGraph
                If pg.IdPagina > IdP Then
                    pg.IdPagina -= 1
                End If
            Next
            If IdPag >= PaginaGraph.Count Then IdPag -= 1
            If Terminale.Ini_Page >= PaginaGraph.Count Then Terminale.Ini_Page -= 1
        End If
    End Sub

    ''' <summary>
    ''' Redraws the current page: text pages become a bitmap set as the panel background, graphic
    ''' pages are redrawn by AggiornaGrafica.
    ''' </summary>
    Public Sub CaricaPagina()

        Try

            AggiornaZoom()
            If Terminale.Display.ToUpper = "TEXT" Then

                Dim Labels As New List(Of GraphItem)
                Labels.Clear()
                If PaginaText Is Nothing Then Exit Sub

                Dim ctr As ColorLabel
                Dim i As Integer

                For i = 0 To Terminale.NumRows - 1
                    ' Each row is a NumCols-wide slice of the flat text; with 20 columns row 1
                    ' takes characters 20 to 39, so the text must hold at least NumRows * NumCols
                    ' characters.
                    ctr = New ColorLabel(PaginaText(IdPag).Testo(SelLang).Substring(i * Terminale.NumCols, Terminale.NumCols))
                    ctr.Flg_Text = True
                    ctr.Location = New Point(0, i * lblCursorePagine.Height + 1)
                    ctr.ForeColor = My.Settings.ForePagine
                    ctr.BackColor = My.Settings.BackPagine
                    Labels.Add(ctr)
                Next

                ' Variables are drawn after the rows, over the row text at their row and column,
                ' using the cursor label's size as the cell size.
                For Each StrutVar As StrutturaVariabilePagina In PaginaText(IdPag).Variabili

                    Dim txt As String = TestoVariabile(StrutVar.IdVar)
                    ctr = New ColorLabel(txt)
                    ctr.Flg_Text = True
                    ctr.Location = New Point(StrutVar.Colonna * lblCursorePagine.Width, StrutVar.Riga * lblCursorePagine.Height + 1)
                    ctr.ForeColor = My.Settings.VarColor
                    ctr.BackColor = My.Settings.BackPagine
                    Labels.Add(ctr)

                Next

                ' The bitmap stays in use as the panel background, so only the Graphics object is
                ' disposed; the previous background bitmap is released once replaced.
                Dim ButtonImage As New Bitmap(DisplayPagine.Width, DisplayPagine.Height)
                Dim gx As Graphics
                gx = Graphics.FromImage(ButtonImage)
                ' No smoothing and nearest-neighbour interpolation keep the character cells sharp.
                gx.SmoothingMode = SmoothingMode.None
                gx.InterpolationMode = InterpolationMode.NearestNeighbor

                For Each cur As GraphItem In Labels
                    cur.Draw(gx)
                Next

                DisplayPagine.BackColor = My.Settings.BackPagine
                Dim OldImage As Image = DisplayPagine.BackgroundImage
                DisplayPagine.BackgroundImage = ButtonImage
                If OldImage IsNot Nothing Then OldImage.Dispose()

                gx.Dispose()

                ' Bit 0 of the page attributes shows the password marker.
                lblPassword.Visible = (CInt(PaginaText(IdPag).Attributi) And &H1)

                ' The text cursor is reset to a single cell on every reload.
                CursoreDisplay.DimRow = 1
                CursoreDisplay.DimCol = 1

            Else

                ' The graphic object selection is cleared before redrawing.
                ReDim OggettiSelezionati(-1)
                SelObj = Nothing

                AggiornaGrafica()
                lblPassword.Visible = (CInt(PaginaGraph(IdPag).Attributi) And &H1)

            End If

            lblPassword.Image = My.Resources.Lock16
            lblPassword.Text = ResourcesLang(371)

            AggiornaMacroPagina()
            AggiornaPosizioneCursore()

            ' The scroll bars and status strip are brought back in front of the redrawn panel.
            VScrollPagine.BringToFront()
            HScrollPagine.BringToFront()
            StatusStripPagine.BringToFront()

            FlgFocus = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the current alarm, or several starting at it, with the same count prompt and undo
    ''' grouping as CancellaPagina.
    ''' </summary>
    Public Sub CancellaAllarme(ByVal FlgDeleteX As Boolean)

        Dim i As Integer
        Dim NrDelete As Integer

        Try
            ' On a PLC terminal without an interpreted ladder, alarms 0 to 3 are fixed and
            ' refused.
            If Terminale.Plc And Not Terminale.LadderInterpretato Then
                If IdAlr <= 3 Then
                    MessageBox.Show(ResourcesLang(894) & " [FIXED ALARM]", ResourcesLang(332), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

            End If

            If Terminale.Display.ToUpper = "TEXT" Then
                If AllarmeText.Count = 1 Then
                    MessageBox.Show(ResourcesLang(330), ResourcesLang(332), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

            Else
                If AllarmeGraph.Count = 1 Then
                    MessageBox.Show(ResourcesLang(330), ResourcesLang(332), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            If FlgDeleteX Then

                ImgBackRichiesta = 11
                frmRichiesta.lblRichiesta.Text = ResourcesLang(958)
                frmRichiesta.Text = ResourcesLang(23) & " X " & ResourcesLang(144)
                frmRichiesta.txtRisposta.Text = "1"
                frmRichiesta.txtRisposta.MaxLength = 3
                frmRichiesta.ShowDialog()
                If Risposta = String.Empty Then Exit Sub

                SalvaUndo(enTipoUndo.Group, True)
                Dim NrAllarmi As Integer = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)
                ' Same cap as for pages: with 8 alarms, IdAlr 6 and answer 4, Min(4, Min(2, 7)) -
                ' 1 = 1, so two alarms are deleted.
                NrDelete = Math.Min(CInt(Risposta), Math.Min(NrAllarmi - IdAlr, NrAllarmi - 1)) - 1

                For i = 0 To NrDelete
                    EseguiCancellazioneAllarme(IdAlr)
                Next

                SalvaUndo(enTipoUndo.Group, False)

            Else

                If MessageBox.Show(ResourcesLang(16) & " " & IdAlr.ToString & " : " & ResourcesLang(326), ResourcesLang(332), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    SalvaUndo(enTipoUndo.Delete, True)
                    EseguiCancellazioneAllarme(IdAlr)
                    SalvaUndo(enTipoUndo.Delete, False)
                End If

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Removes the alarm at IdA, decrements the IdAllarme of every alarm numbered above it, and
    ''' moves IdAlr back one if it now points past the end.
    ''' </summary>
    Public Sub EseguiCancellazioneAllarme(ByVal IdA As Integer)

        If Terminale.Display.ToUpper = "TEXT" Then

            AllarmeText.RemoveAt(IdA)

            For Each al As StrutturaAllarmeText In AllarmeText
                If al.IdAllarme > IdA Then
                    al.IdAllarme -= 1
                End If
            Next

            If IdAlr >= AllarmeText.Count Then IdAlr -= 1

        Else

            AllarmeGraph.RemoveAt(IdA)

            For Each al As StrutturaAllarmeGrafico In AllarmeGraph
                If al.IdAllarme > IdA Then
                    al.IdAllarme -= 1
                End If
            Next

            If IdAlr >= AllarmeGraph.Count Then IdAlr -= 1

        End If

    End Sub

End Class
