' Drives the editing of the ladder grid dgvNetwork and its row-comment grid dgvCommLinea, for
' either the current network (IdNet) or the current function block (IdFB), depending on
' SelectView. Mouse handlers turn pixel positions into cells and keep CursoreLadder and the grid
' selection in step. MouseDown stores the start cell in PosStartX/PosStartY, and MouseMove later
' reads it to build a drag rectangle. Toolbar buttons and menu items set OggettoLadder, and mouse
' clicks use it to insert or delete components. Other methods add, delete and renumber networks
' and add rows, with SalvaUndo calls placed around each change. FlgOnLoad is set during
' programmatic changes, so that handlers which test it exit.
Option Compare Text

Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Double-click edits the cell under CursoreLadder rather than the pixel position; the
    ''' preceding MouseDown has already moved the cursor to the clicked cell.
    ''' </summary>
    Private Sub Network_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvNetwork.MouseDoubleClick

        ' OggettoLadder is used here as a Boolean, so any nonzero value ends the handler.
        If OggettoLadder Then Exit Sub

        ' Clicks on the row or column headers are ignored.
        If e.X <= dgvNetwork.RowHeadersWidth Or e.Y <= dgvNetwork.ColumnHeadersHeight Then Exit Sub

        PosStartX = CursoreLadder.Col
        PosStartY = CursoreLadder.Row

        ' The grid can show cells beyond the structure, so the cell must lie inside the
        ' Dimensione_X by Dimensione_Y of the network or function block being shown.
        If PosStartY >= If(SelectView = View.Network, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y) Or PosStartX >= If(SelectView = View.Network, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X) Then Exit Sub

        AggiornaPosizioneCursore()

        ' ModificheAttive(True) decides whether editing may go on; when it returns False, nothing
        ' is changed.
        If Not ModificheAttive(True) Then Exit Sub

        EditCasella(e.Button)

    End Sub

    ''' <summary>
    ''' Items 0 to 2, 5 and 6 are always shown. Items 3 and 4 appear only outside network view, and
    ''' only when SelVarInPage is 0 or more.
    ''' </summary>
    Private Sub ViewContextMenuGraph()
        ContextMenuGraph.Items(0).Visible = True
        ContextMenuGraph.Items(1).Visible = True
        ContextMenuGraph.Items(2).Visible = True

        If SelectView = View.Network Then
            ContextMenuGraph.Items(3).Visible = False
            ContextMenuGraph.Items(4).Visible = False
        Else
            ContextMenuGraph.Items(3).Visible = SelVarInPage >= 0
            ContextMenuGraph.Items(4).Visible = SelVarInPage >= 0
        End If
        ContextMenuGraph.Items(5).Visible = True
        ContextMenuGraph.Items(6).Visible = True
    End Sub

    Private Sub Network_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvNetwork.MouseDown


        If e.X <= dgvNetwork.RowHeadersWidth Or e.Y <= dgvNetwork.ColumnHeadersHeight Then Exit Sub

        ' Cells are 60*nZoom pixels wide and 30*nZoom pixels tall. For example, with nZoom 1,
        ' RowHeadersWidth 40, no scrolling and e.X 190, the column is (190-40)\60 = 2.
        PosStartX = (e.X + dgvNetwork.HorizontalScrollingOffset - dgvNetwork.RowHeadersWidth) \ CInt(60 * nZoom)
        PosStartY = (e.Y + dgvNetwork.VerticalScrollingOffset - dgvNetwork.ColumnHeadersHeight) \ CInt(30 * nZoom)

        If PosStartY >= If(SelectView = View.Network, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y) Or PosStartX >= If(SelectView = View.Network, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X) Then Exit Sub

        ' A right click inside the current cursor rectangle keeps that multi-cell selection and
        ' only opens the menu. With Row 2 and DimRow 3, rows 2 to 4 count as inside.
        If e.Button = Windows.Forms.MouseButtons.Right And (CursoreLadder.Row <= PosStartY And CursoreLadder.Row + CursoreLadder.DimRow > PosStartY) And (CursoreLadder.Col <= PosStartX And CursoreLadder.Col + CursoreLadder.DimCol > PosStartX) Then
            ViewContextMenuGraph()
            ContextMenuGraph.Show(Me, KryptonContextMenuPositionH.Before, KryptonContextMenuPositionV.Above)
            Exit Sub
        End If

        ' Any other click collapses the cursor to the single clicked cell.
        CursoreLadder.Col = PosStartX
        CursoreLadder.Row = PosStartY
        CursoreLadder.DimRow = 1
        CursoreLadder.DimCol = 1
        AggiornaPosizioneCursore()

        ' Mono's DataGridView drops the cells of the old selection one at a time, each raising SelectionChanged, which
        ' rebuilds the box of what is still selected: a plain left click clears them first, as the right click does.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso ModifierKeys = Keys.None Then FlgOnLoad = True : dgvNetwork.ClearSelection() : FlgOnLoad = False

        ' A right click outside the cursor rectangle resets the selection to just the new cell
        ' before the menu opens. FlgOnLoad is held around ClearSelection for that step.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            FlgOnLoad = True
            dgvNetwork.ClearSelection()
            FlgOnLoad = False
            dgvNetwork.Item(CursoreLadder.Col, CursoreLadder.Row).Selected = True
            ViewContextMenuGraph()
            ContextMenuGraph.Show(Me, KryptonContextMenuPositionH.Before, KryptonContextMenuPositionV.Above)
            Exit Sub
        End If

        ' Components are placed only when OggettoLadder is above zero and editing is allowed.
        ' AggiornaCursoreLadder first receives the component already at the cursor.
        If OggettoLadder <= 0 Then Exit Sub
        If Not ModificheAttive(True) Then Exit Sub

        If SelectView = View.Network Then
            AggiornaCursoreLadder(True, Network(IdNet).Componenti(CursoreLadder.Row)(CursoreLadder.Col))
        Else
            AggiornaCursoreLadder(True, FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(CursoreLadder.Col))
        End If
        ' Only the left button acts. Ladder.Delete removes the selection; any other tool inserts a
        ' component of that kind.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If OggettoLadder = Ladder.Delete Then
                CancellaSelezioneNetwork(True, True)
            Else
                InserimentoComponente(OggettoLadder, True)
            End If
        End If

    End Sub

    ' Mono's DataGridView has no drag selection: a drag with the left button from the cell of the mouse down selects the
    ' rectangle up to the cell under the mouse, as the .NET grid does.
    Private Sub Network_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvNetwork.MouseMove
        ' Only a left-button drag over the cells counts.
        If e.Button <> Windows.Forms.MouseButtons.Left OrElse e.X <= dgvNetwork.RowHeadersWidth OrElse e.Y <= dgvNetwork.ColumnHeadersHeight Then Exit Sub
        ' The start cell from MouseDown must exist in the grid, because it is one corner of the
        ' rectangle.
        If PosStartX >= dgvNetwork.ColumnCount OrElse PosStartY >= dgvNetwork.RowCount Then Exit Sub
        ' Column and row are clamped to the last grid index, so dragging past the end stops at the
        ' edge.
        Dim Col As Integer = Math.Min((e.X + dgvNetwork.HorizontalScrollingOffset - dgvNetwork.RowHeadersWidth) \ CInt(60 * nZoom), dgvNetwork.ColumnCount - 1)
        Dim Riga As Integer = Math.Min((e.Y + dgvNetwork.VerticalScrollingOffset - dgvNetwork.ColumnHeadersHeight) \ CInt(30 * nZoom), dgvNetwork.RowCount - 1)
        ' The corners are put in order so the drag can go in any direction. For example, start
        ' (3,5) and mouse (1,2) give X0 1, X1 3, Y0 2, Y1 5, which is 12 cells.
        Dim X0 As Integer = Math.Min(PosStartX, Col), X1 As Integer = Math.Max(PosStartX, Col)
        Dim Y0 As Integer = Math.Min(PosStartY, Riga), Y1 As Integer = Math.Max(PosStartY, Riga)
        ' If the selection already has the rectangle's cell count and both corner cells are
        ' selected, it is not rebuilt. This avoids clearing and reselecting on every pixel of
        ' movement.
        If dgvNetwork.SelectedCells.Count = (X1 - X0 + 1) * (Y1 - Y0 + 1) AndAlso dgvNetwork.Item(X0, Y0).Selected AndAlso dgvNetwork.Item(X1, Y1).Selected Then Exit Sub
        ' FlgOnLoad is held while the rectangle is rebuilt cell by cell. Afterwards,
        ' Network_SelectionChanged is called once with the finished selection.
        FlgOnLoad = True
        dgvNetwork.ClearSelection()
        For r As Integer = Y0 To Y1
            For c As Integer = X0 To X1
                dgvNetwork.Item(c, r).Selected = True
            Next
        Next
        FlgOnLoad = False
        Network_SelectionChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Each toolbar button's Tag holds its tool code. The matching button is checked and its
    ''' tooltip and image are copied to tssToolLadder, and the drop-down items are checked to match.
    ''' </summary>
    Public Sub CambioOggettoLadderToolStripButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCursore.Click, tsbContAperto.Click, tsbContNegato.Click, tsbUscita.Click, _
        tsbUscitaNegata.Click, tsbHBar.Click, tsbFunzione.Click, tsbTimer.Click, tsbContatore.Click, tsbVBar.Click, tsbNegato.Click, tsbElimina.Click, tsbSub.Click, tsbFunctionBlock.Click
        Try
            If FlgOnLoad Then Exit Sub
            Dim tsb As ToolStripButton = sender

            ' Picking the tool that is already active does nothing.
            If OggettoLadder = CInt(tsb.Tag) Then Exit Sub
            OggettoLadder = tsb.Tag
            ' FlgOnLoad stays set while the other buttons and menu items are updated, so handlers
            ' that test it exit at once.
            FlgOnLoad = True

            For Each ts As ToolStripItem In ToolStripLadder.Items
                If TypeOf ts Is ToolStripButton Then
                    tsb = ts
                    If CInt(tsb.Tag) = OggettoLadder Then
                        tssToolLadder.Text = tsb.ToolTipText
                        tssToolLadder.Image = tsb.Image
                        tsb.Checked = True
                    Else
                        tsb.Checked = False
                    End If
                End If
            Next

            ' Separators are skipped. Every other drop-down item is cast to ToolStripMenuItem, and
            ' its Tag is read as a tool code.
            For j As Integer = 0 To tssToolLadder.DropDownItems.Count - 1
                If TypeOf tssToolLadder.DropDownItems(j) Is ToolStripSeparator Then
                Else
                    Dim tsd As ToolStripMenuItem = tssToolLadder.DropDownItems(j)
                    tsd.Checked = CInt(tsd.Tag) = OggettoLadder
                End If
            Next

            AggiornaCursorMouseLadder()
        Catch ex As Exception
            MessageBox.Show(ResourcesLang(723), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            FlgOnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' Menu counterpart of the toolbar handler. It also exits when the clicked item is already
    ''' checked, and it lets AggiornaTestoOggettoLadder update the drop-down label.
    ''' </summary>
    Private Sub CambioOggettoLadderToolStripMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmToolContattoAperto.Click, tsmToolContattoNegato.Click, tsmToolUscita.Click, tsmToolUscitaNegata.Click, tsmToolBarraH.Click, tsmToolFunzione.Click, tsmToolTimer.Click, tsmToolContatore.Click, tsmToolBarraV.Click, tsmToolNegato.Click, tsmToolElimina.Click, tsmToolNone.Click, tsmToolSub.Click, tsmToolFunctionBlock.Click
        Try
            If FlgOnLoad Then Exit Sub
            Dim tsm As ToolStripMenuItem = sender

            If OggettoLadder = CInt(tsm.Tag) Or tsm.Checked Then Exit Sub
            OggettoLadder = tsm.Tag
            FlgOnLoad = True
            AggiornaTestoOggettoLadder()

            For Each ts As ToolStripItem In ToolStripLadder.Items
                If TypeOf ts Is ToolStripButton Then
                    Dim tsb As ToolStripButton = ts
                    tsb.Checked = CInt(tsb.Tag) = OggettoLadder
                End If

            Next

            AggiornaCursorMouseLadder()
        Catch ex As Exception
            MessageBox.Show(ResourcesLang(723), ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            FlgOnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' Checks the drop-down item whose Tag equals OggettoLadder and copies its Text and Image onto
    ''' tssToolLadder. If no item matches, the label keeps its previous text and image.
    ''' </summary>
    Public Sub AggiornaTestoOggettoLadder()

        For j As Integer = 0 To tssToolLadder.DropDownItems.Count - 1
            If TypeOf tssToolLadder.DropDownItems(j) Is ToolStripSeparator Then
            Else
                Dim tsd As ToolStripMenuItem = tssToolLadder.DropDownItems(j)
                tsd.Checked = CInt(tsd.Tag) = OggettoLadder
                If CInt(tsd.Tag) = OggettoLadder Then
                    tssToolLadder.Text = tsd.Text
                    tssToolLadder.Image = tsd.Image
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' With no tool, the default cursor is used. Otherwise the icon is read from
    ''' WorkDirectory\Resources\Cursori\ under the name OggettoLadder+21; for example, OggettoLadder
    ''' 3 opens 24.ico. A missing file throws to the caller.
    ''' </summary>
    Private Sub AggiornaCursorMouseLadder()
        Dim ucx As Cursor
        If OggettoLadder = Ladder.None Then
            ucx = Cursors.Default
        Else
            Dim fs As New FileStream(WorkDirectory & "\Resources\Cursori\" & (OggettoLadder + 21).ToString & ".ico", FileMode.Open)
            ucx = New Cursor(fs)
            fs.Close()
        End If
        ' The same cursor is set on both the panel and the grid, so it does not change as the
        ' mouse crosses between them.
        SplitContainerLadder.Panel1.Cursor = ucx
        dgvNetwork.Cursor = ucx
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Inserts an empty network at PosNet and renumbers the ones after it. For example, with
    ''' networks 0 to 2, inserting at 1 moves the old 1 and 2 to Posizione 2 and 3 (names Net.2 and
    ''' Net.3), and the new one becomes Net.1.
    ''' </summary>
    Public Sub AggiungiNetwork(ByVal PosNet As Integer)
        Try
            ' Appending at the end (PosNet = Count) shifts nothing, so the loop is skipped.
            If Not PosNet = Network.Count Then
                For Each Net As StrutturaNetwork In Network
                    If Net.Posizione >= PosNet Then
                        Net.Posizione += 1
                        Net.Nome = "Net." & Net.Posizione
                    End If
                Next
            End If
            Network.Insert(PosNet, New StrutturaNetwork)

            ' The new network becomes current, and the cursor returns to a single cell at the top
            ' left.
            IdNet = PosNet
            CursoreLadder.Col = 0
            CursoreLadder.DimCol = 1
            CursoreLadder.Row = 0
            CursoreLadder.DimRow = 1

            Network(IdNet).Posizione = PosNet
            Network(IdNet).Nome = "Net." & PosNet
            ' IdNet already points at the new network when its six starting rows (0 to 5) are
            ' created.
            For i As Integer = 0 To 5
                CreaRigaVuotaComponenti(View.Network, i, False)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Deleting is refused while only one network is left. FlgDeleteX asks how many networks to
    ''' delete; otherwise a single network is deleted after a Yes/No confirmation.
    ''' </summary>
    Public Sub CancellaNetwork(ByVal PosNet As Integer, ByVal FlgDeleteX As Boolean)
        Try
            If Network.Count = 1 Then
                MessageBox.Show(ResourcesLang(696), ResourcesLang(104), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If FlgDeleteX Then
                ImgBackRichiesta = 11
                frmRichiesta.lblRichiesta.Text = ResourcesLang(959)
                frmRichiesta.Text = ResourcesLang(023) & " X " & ResourcesLang(057)
                ' The count prompt starts at 1 and accepts up to three characters. An empty
                ' Risposta means the dialog was cancelled.
                frmRichiesta.txtRisposta.Text = "1"
                frmRichiesta.txtRisposta.MaxLength = 3

                frmRichiesta.ShowDialog()

                If Risposta = String.Empty Then Exit Sub

                ' The whole batch sits inside one SalvaUndo pair. It deletes at IdNet repeatedly
                ' and stops when one network is left; for example, with 5 networks and an answer
                ' of 10, 4 are deleted. A non-numeric answer makes CInt throw, and the error is
                ' shown by the Catch.
                SalvaUndo(UndoInfo.CancXNetwork, True)
                For i As Integer = 0 To CInt(Risposta) - 1
                    If Network.Count = 1 Then Exit For
                    EseguiCancellazioneNetwork(IdNet)
                Next
                SalvaUndo(UndoInfo.CancXNetwork, False)
            Else

                If MessageBox.Show(ResourcesLang(697) & " '" & Network(IdNet).Nome & " : " & Network(IdNet).Titolo & "' ! " & ResourcesLang(436), ResourcesLang(023) & " " & ResourcesLang(057), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    SalvaUndo(UndoInfo.CancNetwork, True)
                    EseguiCancellazioneNetwork(PosNet)
                    SalvaUndo(UndoInfo.CancNetwork, False)

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Removes the network at IdN and shifts the later ones down by one. For example, removing 1
    ''' from 0 to 3 turns 2 and 3 into Net.1 and Net.2. There is no confirmation or undo here;
    ''' callers add both.
    ''' </summary>
    Public Sub EseguiCancellazioneNetwork(ByVal IdN As Integer)
        Network.RemoveAt(IdN)

        For i As Integer = 0 To Network.Count - 1
            If Network(i).Posizione > IdN Then
                Network(i).Posizione -= 1
                Network(i).Nome = "Net." & Network(i).Posizione
            End If
        Next
        ' IdNet is clamped to the last index, so deleting the last network leaves a valid current
        ' one. The cursor then resets to the top-left cell.
        If IdNet >= Network.Count Then IdNet = Network.Count - 1
        CursoreLadder.Col = 0
        CursoreLadder.DimCol = 1
        CursoreLadder.Row = 0
        CursoreLadder.DimRow = 1
    End Sub

    ''' <summary>
    ''' The grid Tag, read from its fourth character onward, gives the index of the network or
    ''' function block shown. The settings dialog is wrapped in an undo pair, and Finally closes the
    ''' pair even if an error occurs.
    ''' </summary>
    Private Sub Impostazioni_Network(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecImpostazioni.Click
        Try
            SalvaUndo(UndoInfo.Ladder, True)

            If SelectView = View.Network Then
                IdNet = dgvNetwork.Tag.ToString.Substring(3)
            Else
                IdFB = dgvNetwork.Tag.ToString.Substring(3)
            End If
            frmImpostazioniNetwork.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            SalvaUndo(UndoInfo.Ladder, False)
        End Try
    End Sub

    ''' <summary>
    ''' Each finished edit in the comment grid is written straight back to the comment list.
    ''' </summary>
    Private Sub dgvCommLinea_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCommLinea.CellEndEdit
        MemorizzaCommentiLinea()
    End Sub

    Private Sub dgvCommLinea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCommLinea.KeyDown
        ' Ctrl+V pastes through IncollaStringaDGV instead of the grid's own handling.
        If e.Control And e.KeyCode = System.Windows.Forms.Keys.V Then IncollaStringaDGV(dgvCommLinea, True)
    End Sub

    ''' <summary>
    ''' Scrolling the comment grid moves the ladder grid to the same first row, so each comment
    ''' stays beside its ladder row.
    ''' </summary>
    Private Sub dgvCommLinea_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvCommLinea.Scroll
        If Not dgvNetwork.FirstDisplayedScrollingRowIndex = dgvCommLinea.FirstDisplayedScrollingRowIndex Then
            dgvNetwork.FirstDisplayedScrollingRowIndex = dgvCommLinea.FirstDisplayedScrollingRowIndex
        End If
        RefreshNetVisibile()
    End Sub

    ''' <summary>
    ''' The comment column is resized to fill its panel. The row sync is skipped while the ladder
    ''' grid reports a negative first row, which it does when no row is displayed.
    ''' </summary>
    Private Sub SplitContainerNetwork_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainerNetwork.SplitterMoved
        dgvCommLinea.Columns(0).Width = SplitContainerNetwork.Panel2.Width
        If Not dgvNetwork.FirstDisplayedScrollingRowIndex < 0 Then dgvCommLinea.FirstDisplayedScrollingRowIndex = dgvNetwork.FirstDisplayedScrollingRowIndex
        RefreshNetVisibile()
    End Sub

    ''' <summary>
    ''' Caps networks and function blocks at 2000 rows. A Dimensione_Y of 1999 passes and allows one
    ''' more row, while 2000 is refused.
    ''' </summary>
    Public Function CheckNumRow() As Boolean
        Dim TmpNum As Integer = If(SelectView = View.Network, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)

        If TmpNum >= 2000 Then
            MessageBox.Show(ResourcesLang(894) & vbNewLine & "Max Num Row : " & 2000.ToString, ResourcesLang(572), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True

    End Function

    '-> Memorizza i commenti in Ladder
    Public Sub MemorizzaCommentiLinea()
        ' Stores the current comment cell in CommentiLinea of the network or function block being
        ' shown. Rows past the end of the list are ignored, and an empty cell (Nothing) is stored
        ' as an empty string.
        If SelectView = View.Network Then
            If dgvCommLinea.CurrentCellAddress.Y >= Network(IdNet).CommentiLinea.Count Then Exit Sub
            If dgvCommLinea.CurrentCell.Value Is Nothing Then
                Network(IdNet).CommentiLinea(dgvCommLinea.CurrentCellAddress.Y) = String.Empty
            Else
                Network(IdNet).CommentiLinea(dgvCommLinea.CurrentCellAddress.Y) = dgvCommLinea.CurrentCell.Value.ToString
            End If
        Else
            If dgvCommLinea.CurrentCellAddress.Y >= FunctionBlock(IdFB).CommentiLinea.Count Then Exit Sub
            If dgvCommLinea.CurrentCell.Value Is Nothing Then
                FunctionBlock(IdFB).CommentiLinea(dgvCommLinea.CurrentCellAddress.Y) = String.Empty
            Else
                FunctionBlock(IdFB).CommentiLinea(dgvCommLinea.CurrentCellAddress.Y) = dgvCommLinea.CurrentCell.Value.ToString
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts an empty row at the cursor row. This is allowed only when Terminale.Programmazione
    ''' and Terminale.Plc are both set, the view is neither StructureData nor Graphics, editing is
    ''' allowed and the 2000-row cap is not reached.
    ''' </summary>
    Private Sub tsmInsRowLadder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmInsRowLadder.Click, tsmInserisciRiga.Click
        Try
            If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = View.StructureData Or SelectView = View.Graphics Then Exit Sub
            If Not ModificheAttive(True) Then Exit Sub
            If Not CheckNumRow() Then Exit Sub
            SalvaUndo(UndoInfo.Ladder, True)
            CreaRigaVuotaComponenti(SelectView, CursoreLadder.Row, True)
            SalvaUndo(UndoInfo.Ladder, False)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same guards as the insert. The new row index is the current Dimensione_Y, so the row goes
    ''' after the last one.
    ''' </summary>
    Private Sub tsmAddRowLadder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmAddRowLadder.Click, tsmAggiungiRiga.Click
        Try
            If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = View.StructureData Or SelectView = View.Graphics Then Exit Sub
            If Not ModificheAttive(True) Then Exit Sub
            If Not CheckNumRow() Then Exit Sub
            SalvaUndo(UndoInfo.Ladder, True)
            If SelectView = View.FunctionBlock Then
                CreaRigaVuotaComponenti(View.FunctionBlock, FunctionBlock(IdFB).Dimensione_Y, True)
            Else
                CreaRigaVuotaComponenti(View.Network, Network(IdNet).Dimensione_Y, True)
            End If
            SalvaUndo(UndoInfo.Ladder, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
