' Draws the selected ladder network (view 2) or function block (other views) into the dgvNetwork
' image grid and keeps the related controls in step: the line-comment grid, the header group, the
' vertical scrollbar and the properties box. A scrollbar move goes through ControllaScrollNetwork,
' which changes IdNet or IdFB and then rebuilds the grid with AggiornaDataGridViewNetwork. That
' rebuild creates columns and rows from the element's Dimensione_X and Dimensione_Y and fills cell
' images through RefreshNetVisibile and GestioneDisegnaNetwork, which draw images only when they
' are not yet cached. The grid's Tag ("Net" or "FB_" plus an index) records which element is on
' screen, and FlgOnLoad stays True during a rebuild so ControllaScrollNetwork returns at once.
' Deletion walks a rectangle of cells and replaces each one through InserimentoComponente.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits KryptonForm

    ''' <summary>
    ''' Builds the properties text as aligned "label : value" lines: address, tool name, four
    ''' operands each followed by a symbol line, then the unconditional, masked and edge values.
    ''' Labels are padded with StrDup so the colons line up, so each label must be no longer than
    ''' its padding width, because StrDup rejects a negative count.
    ''' </summary>
    Private Sub AggiornaProprietaComponenteLadder(CompToCheck As StrutturaComponente)
        Dim strTemp As String
        rtbProprietaComp.Text = String.Empty
        ' Contacts and function blocks label their address with resource 138. Every other tool
        ' uses resource 272.
        If CompToCheck.Strumento = ElencoStrumenti.Normale_NA_NC Or CompToCheck.Strumento = ElencoStrumenti.Blocco_Funzione Then
            rtbProprietaComp.Text = Variabili_Costanti.ResourcesLang(138) & StrDup(SMALL_DISTANCE - Variabili_Costanti.ResourcesLang(138).Length, " "c) & ": " & CompToCheck.Indirizzo
        Else
            rtbProprietaComp.Text = Variabili_Costanti.ResourcesLang(272) & StrDup(SMALL_DISTANCE - Variabili_Costanti.ResourcesLang(272).Length, " "c) & ": " & CompToCheck.Indirizzo
        End If
        rtbProprietaComp.Text &= vbNewLine
        rtbProprietaComp.Text &= Variabili_Costanti.ResourcesLang(270) & StrDup(SMALL_DISTANCE - Variabili_Costanti.ResourcesLang(270).Length, " "c) & ": "
        ' NomiStrumentiLadder maps the tool value to the resource index of its display name.
        rtbProprietaComp.Text &= Variabili_Costanti.ResourcesLang(Variabili_Costanti.NomiStrumentiLadder(CompToCheck.Strumento))
        With CompToCheck
            rtbProprietaComp.Text &= vbNewLine
            For i As Integer = 0 To 3
                ' The pad is 8 minus the label length, and it follows the label, a space and the
                ' operand number. A 5-character label gives "label 1" plus 3 spaces before ": ".
                rtbProprietaComp.Text &= Variabili_Costanti.ResourcesLang(739) & " " & (i + 1).ToString & StrDup(8 - Variabili_Costanti.ResourcesLang(739).Length, " "c) & ": "
                ' An empty operand shows as "x", and a pointer operand gets a "*" prefix. For
                ' example, Data "M10," with Puntatore True becomes "*M10,", and the next line
                ' trims it to "*M10".
                strTemp = If(.Data(i) = String.Empty, "x", If(.Puntatore(i), "*", String.Empty) & .Data(i))
                If strTemp.EndsWith(",") Then strTemp = strTemp.Substring(0, strTemp.Length - 1)
                rtbProprietaComp.Text &= strTemp & vbNewLine
                ' The symbol lookup uses the untrimmed .Data(i). When there is no match, a
                ' single-space line is still written, so each operand always takes two lines.
                rtbProprietaComp.Text &= If(Variabili_Costanti.IdOperandi.ContainsKey(.Data(i)), StrDup(12, " "c) & Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi.Item(.Data(i))).Simbolico, " ") & vbNewLine
            Next
            rtbProprietaComp.Text &= Variabili_Costanti.ResourcesLang(750) & StrDup(DISTANCE - Variabili_Costanti.ResourcesLang(750).Length, " "c) & ": "
            rtbProprietaComp.Text &= .Incondizionato.ToString & vbNewLine
            rtbProprietaComp.Text &= Variabili_Costanti.ResourcesLang(667) & StrDup(DISTANCE - Variabili_Costanti.ResourcesLang(667).Length, " "c) & ": "
            rtbProprietaComp.Text &= .Mascherato.ToString & vbNewLine
            rtbProprietaComp.Text &= Variabili_Costanti.ResourcesLang(751) & StrDup(DISTANCE - Variabili_Costanti.ResourcesLang(751).Length, " "c) & ": "
            ' Fronte is an offset from resource 671: Fronte 0 shows resource 671 and Fronte 1
            ' shows resource 672.
            rtbProprietaComp.Text &= Variabili_Costanti.ResourcesLang(671 + .Fronte)
        End With
    End Sub

    ''' <summary>
    ''' Moves focus back to the grid so the read-only properties box never keeps keyboard input.
    ''' </summary>
    Private Sub rtbProprietaComp_GotFocus(sender As Object, e As EventArgs) Handles rtbProprietaComp.GotFocus
        dgvNetwork.Focus()
    End Sub

    Private Sub Scroll_Ladder(sender As Object, e As ScrollEventArgs) Handles VScroll_Ladder.Scroll
        ' Passes the index now shown (IdNet in view 2, IdFB otherwise) as the reference to compare
        ' with the new scroll value.
        ControllaScrollNetwork(If(SelectView = 2, IdNet, IdFB))
    End Sub

    Private Sub ControllaScrollNetwork(IdRef As Integer)
        ' Ignores scroll events raised while the grid is being rebuilt or while the
        ' network-management form is open.
        If FlgOnLoad OrElse frmGestioneNetwork.Visible Then Exit Sub
        If Not Terminale.Programmazione Then Exit Sub

        If SelectView = 2 Then
            If Network Is Nothing Then Exit Sub
        Else
            If FunctionBlock Is Nothing Then Exit Sub
        End If

        ' Acts only when the scroll value differs from the reference and lies in 0..Count-1 of the
        ' active list. With 5 networks, a value of 4 is accepted and 5 is ignored.
        If IdRef <> VScroll_Ladder.Value And VScroll_Ladder.Value >= 0 And VScroll_Ladder.Value <= If(SelectView = 2, Network.Count - 1, FunctionBlock.Count - 1) Then
            If SelectView = 2 Then
                IdNet = VScroll_Ladder.Value
            Else
                IdFB = VScroll_Ladder.Value
            End If
            ' Substring(3) removes the three-character "Net"/"FB_" prefix from the Tag. When the
            ' index in the Tag differs from IdRef, the cursor goes back to a single cell at row 0,
            ' column 0.
            If CInt(dgvNetwork.Tag.ToString.Substring(3)) <> IdRef Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
            ' The grid is rebuilt first, so the tree icon and the cursor position are then updated
            ' against the new content.
            AggiornaDataGridViewNetwork()
            CambiaImmagineNodoTreeView(4)
            AggiornaPosizioneCursore()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid for IdNet or IdFB. Passing FlgUpdateVScroll also moves the scrollbar
    ''' to that index. Any exception is shown in a message box, and Finally clears FlgOnLoad on
    ''' every path.
    ''' </summary>
    Public Sub AggiornaDataGridViewNetwork(Optional FlgUpdateVScroll As Boolean = False)
        Try
            FlgOnLoad = True
            Dim iColCount As Integer
            Dim iRowCount As Integer
            Dim iCurrentRow As Integer = 0
            Dim iCurrentCol As Integer = 0
            If SelectView = 2 Then
                ' Keeps the scroll position only when the grid already shows the same element.
                ' With Tag "Net3" and IdNet 3, the first displayed row and column are kept.
                ' Otherwise the grid starts at 0,0.
                If dgvNetwork.Tag.ToString.StartsWith("Net") Then
                    iCurrentRow = If(CInt(dgvNetwork.Tag.ToString.Substring(3)) = IdNet, dgvNetwork.FirstDisplayedScrollingRowIndex, 0)
                    iCurrentCol = If(CInt(dgvNetwork.Tag.ToString.Substring(3)) = IdNet, dgvNetwork.FirstDisplayedScrollingColumnIndex, 0)
                End If
            Else
                If dgvNetwork.Tag.ToString.StartsWith("FB_") Then
                    iCurrentRow = If(CInt(dgvNetwork.Tag.ToString.Substring(3)) = IdFB, dgvNetwork.FirstDisplayedScrollingRowIndex, 0)
                    iCurrentCol = If(CInt(dgvNetwork.Tag.ToString.Substring(3)) = IdFB, dgvNetwork.FirstDisplayedScrollingColumnIndex, 0)
                End If
            End If
            dgvNetwork.Columns.Clear()
            dgvNetwork.DefaultCellStyle.BackColor = My.Settings.BackPlc
            dgvNetwork.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvNetwork.ColumnHeadersDefaultCellStyle.Font = New Font("Agency FB", 8, FontStyle.Regular)

            ' Image.FromFile throws if this bitmap is missing, and that exception ends the rebuild
            ' in the Catch below.
            Dim newImage As Image = Image.FromFile(WorkDirectory & "\Resources\Ladder\00.bmp")
            newImage.Dispose()
            Dim edgeMaterial As New Padding(0)
            ' Adds one image column per unit of Dimensione_X, each 60 pixels scaled by nZoom. For
            ' example, nZoom 1.5 gives 90-pixel columns.
            For i As Integer = 0 To If(SelectView = 2, Network(IdNet).Dimensione_X - 1, FunctionBlock(IdFB).Dimensione_X - 1)
                dgvNetwork.Columns.Add(New DataGridViewImageColumn)
                dgvNetwork.Columns(dgvNetwork.ColumnCount - 1).HeaderText = i.ToString
                dgvNetwork.Columns(i).Resizable = DataGridViewTriState.[False]
                dgvNetwork.Columns(i).Width = CInt(60 * nZoom)
                dgvNetwork.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                dgvNetwork.Columns(i).ValueType = GetType(Image)
                dgvNetwork.Columns(i).DefaultCellStyle.Padding = edgeMaterial
            Next

            dgvNetwork.Rows.Clear()
            dgvNetwork.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvNetwork.RowHeadersDefaultCellStyle.Font = New Font("Agency FB", 8, FontStyle.Regular)
            dgvNetwork.RowHeadersWidth = 60
            iColCount = If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X)
            iRowCount = If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)
            If iRowCount > 0 Then
                For i As Integer = 0 To iRowCount - 1
                    dgvNetwork.Rows.Add()
                    dgvNetwork.Rows(i).HeaderCell.Value = i.ToString
                    dgvNetwork.Rows(i).Height = 30 * nZoom
                Next
            End If
            If dgvNetwork.Rows.Count > 0 Then
                dgvNetwork.Rows(dgvNetwork.Rows.Count - 1).HeaderCell.Value = (dgvNetwork.Rows.Count - 1).ToString
                dgvNetwork.Rows(dgvNetwork.Rows.Count - 1).Height = 30 * nZoom
            End If

            dgvCommLinea.Rows.Clear()

            ' Adds one comment row per ladder row, with the same zoomed height so both grids line
            ' up row by row. One extra row is then added after the loop.
            For i As Integer = 0 To iRowCount - 1
                dgvCommLinea.Rows.Add()
                dgvCommLinea.Columns(0).Width = SplitContainerNetwork.Panel2.Width
                dgvCommLinea.Rows(i).Height = 30 * nZoom
                dgvCommLinea(0, i).Value = If(SelectView = 2, Network(IdNet).CommentiLinea(i), FunctionBlock(IdFB).CommentiLinea(i))
            Next
            dgvCommLinea.Rows.Add()

            ' Images can be assigned only now, because RefreshNetVisibile writes into cells that
            ' must already exist.
            RefreshNetVisibile()

            ' Restores the saved scroll position, falling back to 0 when it is out of range. It
            ' then clamps the cursor into the new grid: a cursor at column 9 on a 6-column network
            ' moves to column 5 before the cell is selected.
            If Not CursoreLadder Is Nothing AndAlso iCurrentCol >= 0 AndAlso iRowCount > 0 Then
                dgvNetwork.ClearSelection()
                dgvNetwork.FirstDisplayedScrollingRowIndex = If(dgvNetwork.Rows.Count <= iCurrentRow, 0, If(iCurrentRow < 0, 0, iCurrentRow))
                dgvNetwork.FirstDisplayedScrollingColumnIndex = If(dgvNetwork.Columns.Count <= iCurrentCol, 0, If(iCurrentCol < 0, 0, iCurrentCol))
                If CursoreLadder.Col > iColCount - 1 Then CursoreLadder.Col = iColCount - 1
                If CursoreLadder.Row > iRowCount - 1 Then CursoreLadder.Row = iRowCount - 1
                dgvNetwork.Item(CursoreLadder.Col, CursoreLadder.Row).Selected = True
                dgvNetwork.CurrentCell = dgvNetwork.Item(CursoreLadder.Col, CursoreLadder.Row)
                Dim NewStr As StrutturaComponente
                If SelectView = 2 Then
                    NewStr = Network(IdNet).Componenti(CursoreLadder.Row)(CursoreLadder.Col)
                Else
                    NewStr = FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(CursoreLadder.Col)
                End If
            End If
            khgLadder.Visible = True
            If SelectView = 2 Then
                khgLadder.ValuesPrimary.Image = ImageListIcone16x16.Images(5)
                ' The heading is the name, then ": title" only when the title is not empty, then
                ' starred markers for masked and read-only elements.
                khgLadder.ValuesPrimary.Heading = Network(IdNet).Nome & If(Network(IdNet).Titolo <> String.Empty, " : ", String.Empty) & Network(IdNet).Titolo & If(Network(IdNet).Mascherato, " *" & Variabili_Costanti.ResourcesLang(667) & "* ", String.Empty) &
                                                  If(Network(IdNet).Read_Only, " *" & Variabili_Costanti.ResourcesLang(1008) & "* ", String.Empty)
                khgLadder.ValuesSecondary.Heading = Variabili_Costanti.ResourcesLang(679) & " : " & Network(IdNet).Commento
                ' The scrollbar covers 0..Count-1. It is enabled here only when there is more than
                ' one element.
                If Network.Count > 1 Then VScroll_Ladder.Enabled = True
                VScroll_Ladder.Maximum = Network.Count - 1
                If FlgUpdateVScroll Then VScroll_Ladder.Value = IdNet
                ' The Tag is written only after a successful rebuild. The next rebuild and
                ' ControllaScrollNetwork both read the shown index from it.
                dgvNetwork.Tag = "Net" & IdNet.ToString
            Else
                khgLadder.ValuesPrimary.Image = ImageListIcone16x16.Images(10)
                khgLadder.ValuesPrimary.Heading = FunctionBlock(IdFB).Nome & If(FunctionBlock(IdFB).Titolo <> String.Empty, " : ", String.Empty) & FunctionBlock(IdFB).Titolo & If(FunctionBlock(IdFB).Mascherato, " *" & Variabili_Costanti.ResourcesLang(667) & "* ", String.Empty) &
                                                  If(FunctionBlock(IdFB).Read_Only, " *" & Variabili_Costanti.ResourcesLang(1008) & "* ", String.Empty)
                khgLadder.ValuesSecondary.Heading = Variabili_Costanti.ResourcesLang(1015) & " : " & FunctionBlock(IdFB).Commento
                If FunctionBlock.Count > 1 Then VScroll_Ladder.Enabled = True
                VScroll_Ladder.Maximum = FunctionBlock.Count - 1
                If FlgUpdateVScroll Then VScroll_Ladder.Value = IdFB
                dgvNetwork.Tag = "FB_" & IdFB.ToString
            End If
            VScroll_Ladder.Refresh()

            ' Scrolls the comment grid to the same first row as the ladder grid.
            If dgvNetwork.FirstDisplayedScrollingRowIndex >= 0 Then
                dgvCommLinea.FirstDisplayedScrollingRowIndex = dgvNetwork.FirstDisplayedScrollingRowIndex
            End If
            ' FlgOnLoad is cleared before the selection handler runs, so the handler does not see
            ' a load still in progress.
            FlgOnLoad = False
            Network_SelectionChanged(dgvNetwork, New EventArgs)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, Variabili_Costanti.ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            FlgOnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' Puts images only into cells near the visible area. The exception is the first view after
    ''' FlgFirstViewNet is set, when every row is filled. Views 0 and 1 have no ladder grid.
    ''' </summary>
    Sub RefreshNetVisibile()
        Try
            If SelectView = 0 OrElse SelectView = 1 Then Exit Sub
            Dim firstVisibleRow As Integer = 0
            Dim lastVisibleRow As Integer = 0
            If FlgFirstViewNet Then
                firstVisibleRow = 0
                lastVisibleRow = dgvNetwork.RowCount - 1
                FlgFirstViewNet = False
            Else
                firstVisibleRow = dgvNetwork.FirstDisplayedScrollingRowIndex
                ' The row and column ranges go one past the displayed counts. The bounds checks
                ' below skip any index beyond the element's size.
                lastVisibleRow = dgvNetwork.FirstDisplayedScrollingRowIndex + dgvNetwork.DisplayedRowCount(True)
            End If
            For RowIndex As Integer = firstVisibleRow To lastVisibleRow
                For colIndex As Integer = dgvNetwork.FirstDisplayedScrollingColumnIndex To dgvNetwork.FirstDisplayedScrollingColumnIndex + dgvNetwork.DisplayedColumnCount(True)
                    ' A negative first index means no row or column is displayed, so the refresh
                    ' stops.
                    If RowIndex < 0 Or colIndex < 0 Then Exit Sub
                    If SelectView = 2 Then
                        If RowIndex <= Network(IdNet).Dimensione_Y - 1 And colIndex <= Network(IdNet).Dimensione_X - 1 Then
                            ' Component images are cached in CompImage, and only missing ones are
                            ' drawn before being placed in the cell.
                            If Network(IdNet).Componenti(RowIndex)(colIndex).CompImage Is Nothing Then
                                GestioneDisegnaNetwork(2, IdNet, RowIndex, colIndex)
                            End If
                            dgvNetwork.Item(colIndex, RowIndex).Value = Network(IdNet).Componenti(RowIndex)(colIndex).CompImage
                        End If
                    Else
                        If RowIndex <= FunctionBlock(IdFB).Dimensione_Y - 1 And colIndex <= FunctionBlock(IdFB).Dimensione_X - 1 Then
                            If FunctionBlock(IdFB).Componenti(RowIndex)(colIndex).CompImage Is Nothing Then
                                GestioneDisegnaNetwork(3, IdFB, RowIndex, colIndex)
                            End If
                            dgvNetwork.Item(colIndex, RowIndex).Value = FunctionBlock(IdFB).Componenti(RowIndex)(colIndex).CompImage
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Redraws one component. A four-cell tool covers a 2x2 block, and CasellaFunzione (1-4) tells
    ''' which corner this cell is, so the rectangle passed covers the whole block. For example, r=4,
    ''' c=7 with CasellaFunzione 4 draws columns 6..7 and rows 3..4.
    ''' </summary>
    Public Sub GestioneDisegnaNetwork(SV As Integer, Id As Integer, r As Integer, c As Integer)
        Dim strComp As StrutturaComponente = If(SV = 2, Network(Id).Componenti(r)(c), FunctionBlock(Id).Componenti(r)(c))
        If StrLadder_4_Caselle(strComp.Strumento) Then
            Select Case strComp.CasellaFunzione
                Case 1
                    DisegnaNetwork(Id, c, r, c + 1, r + 1, My.Settings.BackPlc, My.Settings.ForePlc, True)
                Case 2
                    DisegnaNetwork(Id, c - 1, r, c, r + 1, My.Settings.BackPlc, My.Settings.ForePlc, True)
                Case 3
                    DisegnaNetwork(Id, c, r - 1, c + 1, r, My.Settings.BackPlc, My.Settings.ForePlc, True)
                Case 4
                    DisegnaNetwork(Id, c - 1, r - 1, c, r, My.Settings.BackPlc, My.Settings.ForePlc, True)
            End Select
        Else
            DisegnaNetwork(Id, c, r, c, r, My.Settings.BackPlc, My.Settings.ForePlc, True)
        End If
    End Sub

    Private Sub PulisciAggiornaProgettoLadder()
        If Terminale Is Nothing Then Exit Sub
        ' Runs only in programming mode with a PLC on a ladder view. The wait form stays open
        ' while images are cleared and the display is refreshed.
        If Not Terminale.Programmazione Or Not Terminale.Plc Or SelectView = 0 Or SelectView = 1 Then Exit Sub
        frmWait.lblMessaggio.Text = String.Empty
        frmWait.Show()
        frmWait.Refresh()
        PulisciImg_AggiornaSimb_Comp(False)
        ChiudiFormSempreInPrimoPiano()
        AggiornaDisplay()
        frmWait.Close()
    End Sub

    ''' <summary>
    ''' Copies a component's cached image into its grid cell. Views other than 2 and 3 leave the
    ''' grid unchanged.
    ''' </summary>
    Public Sub VisualizzazioneComponente(Comp_Row As Integer, Comp_Col As Integer)
        If SelectView = 2 Then
            dgvNetwork.Item(Comp_Col, Comp_Row).Value = Network(IdNet).Componenti(Comp_Row)(Comp_Col).CompImage
        ElseIf SelectView = 3 Then
            dgvNetwork.Item(Comp_Col, Comp_Row).Value = FunctionBlock(IdFB).Componenti(Comp_Row)(Comp_Col).CompImage
        End If
    End Sub
    ''' <summary>
    ''' Inserts a tool at the cursor cell after shrinking the cursor to one cell. Nothing happens
    ''' when ModificheAttive refuses editing.
    ''' </summary>
    Private Sub SceltaRapidaComponente(Strumento As Integer)
        If Not ModificheAttive(True) Then Exit Sub
        PosStartX = CursoreLadder.Col
        PosStartY = CursoreLadder.Row
        CursoreLadder.DimRow = 1
        CursoreLadder.DimCol = 1
        InserimentoComponente(Strumento, True)
    End Sub

    ''' <summary>
    ''' Works on the cell at PosStartX/PosStartY. Empty cells (Strumento &lt;= 0) are ignored, and
    ''' only the left button reopens insertion with the cell's current tool.
    ''' </summary>
    Private Sub EditCasella(Button As MouseButtons)
        CursoreLadder.DimRow = 1
        CursoreLadder.DimCol = 1
        Dim IndStruttura As StrutturaComponente = If(SelectView = 2, Network(IdNet).Componenti(PosStartY)(PosStartX), FunctionBlock(IdFB).Componenti(PosStartY)(PosStartX))
        If IndStruttura.Strumento <= 0 Then Exit Sub
        Select Case Button
            Case MouseButtons.Left
                InserimentoComponente(IndStruttura.Strumento, True)
        End Select
    End Sub

    ''' <summary>
    ''' Deletes a rectangle of cells: either the bounding box of the grid selection or the cursor
    ''' area. With FlgSaveUndo, the two SalvaUndo calls bracket the whole deletion.
    ''' </summary>
    Public Sub CancellaSelezioneNetwork(FlgSaveUndo As Boolean, FlgCursoreLadder As Boolean)
        If Not ModificheAttive(True) Then Exit Sub
        ' These are start values for the minimum search. With no selected cells, min stays above
        ' max, so the loops below do not run.
        Dim minRow As Integer = 999999
        Dim maxRow As Integer = 0
        Dim minCol As Integer = 999999
        Dim maxCol As Integer = 0
        If Not FlgCursoreLadder Then
            For Each dgvRow As DataGridViewCell In dgvNetwork.SelectedCells
                If minRow > dgvRow.RowIndex Then minRow = dgvRow.RowIndex
                If maxRow < dgvRow.RowIndex Then maxRow = dgvRow.RowIndex
                If minCol > dgvRow.ColumnIndex Then minCol = dgvRow.ColumnIndex
                If maxCol < dgvRow.ColumnIndex Then maxCol = dgvRow.ColumnIndex
            Next
        Else
            minRow = CursoreLadder.Row
            minCol = CursoreLadder.Col
            ' The cursor area spans DimRow by DimCol cells. For example, Row 2 with DimRow 3 gives
            ' rows 2..4.
            maxRow = CursoreLadder.Row + CursoreLadder.DimRow - 1
            maxCol = CursoreLadder.Col + CursoreLadder.DimCol - 1
        End If
        If FlgSaveUndo Then SalvaUndo(2, True)
        For r As Integer = minRow To maxRow
            For c As Integer = minCol To maxCol
                ' InserimentoComponente works at PosStartX/PosStartY, so they must be set for each
                ' cell before the call.
                PosStartY = r
                PosStartX = c
                InserimentoComponente(ElencoStrumenti.Cancella_Componente, False)
                FlgSecondComp = False
                ' The component is read again after the deletion so SceltaComponente receives the
                ' updated value.
                Dim strTemp As StrutturaComponente = If(SelectView = 2, Network(IdNet).Componenti.Item(r).Item(c), FunctionBlock(IdFB).Componenti.Item(r).Item(c))
                SceltaComponente(strTemp, r, c)
            Next
        Next
        If FlgSaveUndo Then SalvaUndo(2, False)
        AggiornaPosizioneCursore()
    End Sub

End Class
