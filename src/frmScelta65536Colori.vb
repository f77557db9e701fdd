''' <summary>
''' Lets the user pick a color from either a 6x6 grid of 36 preset colors or a 256x256 grid holding
''' all 65536 colors of a 5-6-5 bit RGB layout, and reports the choice through ColorSelect and
''' FlgOK, which are declared outside this class. On load the grids are built, ImpostaColori fills
''' the large grid and CompattaColori copies 36 of its cells into the small one. CercaColorSelect
''' then looks for the current ColorSelect first in the small grid and then in the large one.
''' FlgCompact decides which grid is visible and which one every handler reads, so ViewBasicColors
''' must run before any search after a mode switch.
''' </summary>
Public Class frmScelta65536Colori
    ''' <summary>
    ''' True while the 36-color grid is shown. The selection handler, the OK button, the search and
    ''' the selection helper all pick their grid from it.
    ''' </summary>
    Private FlgCompact As Boolean
    ''' <summary>
    ''' Set by CercaColorSelect when ColorSelect was matched in the grid being searched.
    ''' </summary>
    Private FlgFindColor As Boolean
    ''' <summary>
    ''' Row and column of the cell that carries the "#" mark, kept so the mark can be cleared before
    ''' the next selection is marked.
    ''' </summary>
    Private IdRow As Integer
    Private IdCol As Integer
    ''' <summary>
    ''' Index of the last cell of the large grid: 256 columns by 256 rows gives indexes 0 to 65535.
    ''' </summary>
    Const MAX_COLOR As Integer = 65535

    '#######################################
    Private Sub frmSceltaColore_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        IdCol = 0
        IdRow = 0
        Me.Icon = SceltaIconaForm()
        Me.Text = ResourcesLang(543)
        Me.btnAnnulla.Text = ResourcesLang(10)
        Me.lblAnteprima.Text = ResourcesLang(449)
        Me.btnMoreColors.Text = ResourcesLang(870)

        ' settaggio condizione 65536 colori \/ \/ \/ \/ \/ \/ \/ \/
        Dim ColCounter As Integer
        ' Clearing first keeps columns from piling up if the form is loaded again. The 256 columns
        ' of 5 pixels each make up the large grid.
        dgvColori.Columns.Clear()
        For ColCounter = 0 To 255
            dgvColori.Columns.Add(ColCounter.ToString, ColCounter.ToString)
            dgvColori.Columns(ColCounter).ValueType = GetType(CheckBox)
            dgvColori.Columns(ColCounter).Resizable = DataGridViewTriState.[False]
            dgvColori.Columns(ColCounter).Width = 5
            dgvColori.Columns(ColCounter).SortMode = DataGridViewColumnSortMode.NotSortable
            dgvColori.Columns(ColCounter).ReadOnly = True
        Next
        Dim RowCounter As Integer
        dgvColori.Rows.Clear()
        For RowCounter = 0 To 255
            dgvColori.Rows.Add()
            dgvColori.Rows(RowCounter).Height = 5
        Next
        ' settaggio condizione 65536 colori /\ /\ /\ /\ /\ /\ /\ /\

        ' settaggio condizione 36 colori \/ \/ \/ \/ \/ \/ \/ \/
        Dim ColSmallCounter As Integer
        ' The small grid uses 6 columns of 30 pixels and rows of 20 pixels to show 36 larger
        ' swatches.
        dgvColoriSmall.Columns.Clear()
        For ColSmallCounter = 0 To 5
            dgvColoriSmall.Columns.Add(ColSmallCounter.ToString, ColSmallCounter.ToString)
            dgvColoriSmall.Columns(ColSmallCounter).ValueType = GetType(CheckBox)
            dgvColoriSmall.Columns(ColSmallCounter).Resizable = DataGridViewTriState.[False]
            dgvColoriSmall.Columns(ColSmallCounter).Width = 30
            dgvColoriSmall.Columns(ColSmallCounter).SortMode = DataGridViewColumnSortMode.NotSortable
            dgvColoriSmall.Columns(ColSmallCounter).ReadOnly = True
        Next
        Dim RowSmallCounter As Integer
        dgvColoriSmall.Rows.Clear()
        For RowSmallCounter = 0 To 5
            dgvColoriSmall.Rows.Add()
            dgvColoriSmall.Rows(RowSmallCounter).Height = 20
        Next
        ' settaggio condizione 36 colori /\ /\ /\ /\ /\ /\ /\ /\

        ImpostaColori()

        'Cerca Colore Selezionato [36]
        FlgCompact = True
        ' The small grid is tried first. The large grid is searched only when ColorSelect is not
        ' among the 36 colors, and the form then opens in the mode where the last search was made.
        CercaColorSelect()
        If FlgFindColor = False Then
            'Cerca Colore Selezionato [65536]
            FlgCompact = False
            CercaColorSelect()
        End If

        ' Passing FlgCompact keeps the layout in step with the grid that was searched last.
        ViewBasicColors(FlgCompact)
    End Sub

    ''' <summary>
    ''' Shared by both grids. FlgCompact decides which one is read, so events from the hidden grid
    ''' do not move the mark.
    ''' </summary>
    Private Sub dgvColori_SelectionChanged(sender As Object, e As EventArgs) Handles dgvColori.SelectionChanged,
                                                                                     dgvColoriSmall.SelectionChanged
        If FlgCompact Then
            ' The selection can be empty, for instance while ClearSelection runs, and
            ' SelectedCells(0) would then fail.
            If dgvColoriSmall.SelectedCells.Count = 0 Then
                Return
            End If
            lblColorSelect.BackColor = dgvColoriSmall.SelectedCells(0).Style.BackColor
            ' The "#" moves: the old cell at IdCol, IdRow is blanked, then the new cell is marked
            ' and its position stored.
            If IdCol >= 0 And IdRow >= 0 Then
                dgvColoriSmall(IdCol, IdRow).Value = String.Empty
            End If
            dgvColoriSmall.SelectedCells(0).Value = "#"
            IdCol = dgvColoriSmall.SelectedCells(0).ColumnIndex
            IdRow = dgvColoriSmall.SelectedCells(0).RowIndex
        Else
            If dgvColori.SelectedCells.Count = 0 Then
                Return
            End If
            lblColorSelect.BackColor = dgvColori.SelectedCells(0).Style.BackColor
            If IdCol >= 0 And IdRow >= 0 Then
                dgvColori(IdCol, IdRow).Value = String.Empty
            End If
            dgvColori.SelectedCells(0).Value = "#"
            IdCol = dgvColori.SelectedCells(0).ColumnIndex
            IdRow = dgvColori.SelectedCells(0).RowIndex
        End If
        ' Shows the hex code of the chosen color, as produced by ConvertiColore16Bit.
        lblAnteprima.Text = ResourcesLang(563) + " : 0x" + ConvertiColore16Bit(lblColorSelect.BackColor, False)
    End Sub

    '#######################################
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' The color is read from the selected cell of the visible grid, not from lblColorSelect.
        ' FlgOK tells the caller whether ColorSelect holds a new choice.
        If FlgCompact Then
            ColorSelect = dgvColoriSmall.SelectedCells(0).Style.BackColor
        Else
            ColorSelect = dgvColori.SelectedCells(0).Style.BackColor
        End If
        FlgOK = True
        Me.Close()
    End Sub

    '#######################################
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        ' ColorSelect is left untouched on cancel.
        FlgOK = False
        Me.Close()
    End Sub

    '#######################################
    Private Sub btnMoreColors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMoreColors.Click
        ' Switches to the other grid. The mark is cleared in the grid being left, ViewBasicColors
        ' flips FlgCompact, and only then does CercaColorSelect search the newly shown grid.
        If FlgCompact Then
            If IdCol >= 0 And IdRow >= 0 Then
                dgvColoriSmall(IdCol, IdRow).Value = String.Empty
            End If
            ViewBasicColors(False)
        Else
            If IdCol >= 0 And IdRow >= 0 Then
                dgvColori(IdCol, IdRow).Value = String.Empty
            End If
            ViewBasicColors(True)
        End If
        ' Resetting to the first cell keeps the next selection change from blanking a cell
        ' position that belonged to the other grid.
        IdCol = 0
        IdRow = 0
        CercaColorSelect()
        ' If the small grid has no match, its top-left cell is selected instead. A search of the
        ' large grid always ends with FlgFindColor True, so this branch is taken only when
        ' switching to the small grid.
        If FlgFindColor = False Then
            SelezionaColoreTrovato(0, 0)
        End If
    End Sub

    '#######################################
    Private Sub lblAnteprima_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblAnteprima.Click
        ' Opens a separate color table form.
        My.Forms.frmTabellaColori.Show()
    End Sub

    '#######################################
    Private Sub ImpostaColori()
        ' Fills the large grid in index order. B steps fastest from 0 to 31, then G from 0 to 63,
        ' then R from 0 to 31, so index = R*2048 + G*32 + B, column = index mod 256 and row =
        ' index \ 256.
        Dim R As Integer = 0, G As Integer = 0, B As Integer = 0
        Dim ColCounter As Integer = 0, RowCounter As Integer = 0
        Dim CountIndex As Integer = 0
        For CountIndex = 0 To MAX_COLOR
            ' Each channel is scaled to 0..255 by value*255/max, with CInt rounding. For example,
            ' index 1029 sits in column 5, row 4 and has R=0, G=32, B=5, giving 0, 130 (129.52
            ' rounded) and 41 (41.13 rounded).
            dgvColori(ColCounter, RowCounter).Style.BackColor = Color.FromArgb(255, CInt(R * 255 / 31), CInt(G * 255 / 63), CInt(B * 255 / 31))
            If ColCounter >= 255 Then
                ColCounter = 0
                RowCounter += 1
            Else
                ColCounter += 1
            End If

            ' When B wraps from 31 to 0, G advances. When G also wraps, R advances, and after the
            ' last index R returns to 0.
            If B >= 31 Then
                If G >= 63 Then
                    If (R >= 31) Then
                        R = 0
                    Else
                        R += 1
                        If R > 31 Then R = 31
                    End If
                    G = 0
                Else
                    G += 1
                    If G > 63 Then G = 63
                End If
                B = 0
            Else
                B += 1
                If B > 31 Then B = 31
            End If
        Next CountIndex
        ' The small grid copies cells of the large grid, so it can only be filled after the loop
        ' above.
        CompattaColori()
    End Sub

    '#######################################
    Private Sub ViewBasicColors(ByVal FlgBasicColors As Boolean)
        ' False shows the wide layout with the large grid; True shows the narrow layout with the
        ' 36-color grid. The button caption names the mode the button switches to.
        If FlgBasicColors = False Then
            Me.Height = 357
            Me.Width = 688
            Me.btnOK.Left = 558
            Me.btnAnnulla.Left = 558
            Me.btnMoreColors.Left = 558
            Me.lblAnteprima.Left = 558
            Me.lblColorSelect.Top = Me.lblAnteprima.Bottom
            Me.lblColorSelect.Left = 558
            Me.lblColorSelect.Height = 104
            Me.lblColorSelect.Width = Me.lblAnteprima.Width
            Me.btnMoreColors.Text = ResourcesLang(871)
            Me.dgvColori.Visible = True
        Else
            Me.Height = 245
            Me.Width = 331
            Me.btnOK.Left = 203
            Me.btnAnnulla.Left = 203
            Me.btnMoreColors.Left = 203
            Me.lblAnteprima.Left = 203
            Me.lblColorSelect.Top = Me.lblAnteprima.Top
            Me.lblColorSelect.Left = Me.dgvColoriSmall.Left
            Me.lblColorSelect.Height = Me.lblAnteprima.Height
            Me.lblColorSelect.Width = Me.dgvColoriSmall.Width
            Me.btnMoreColors.Text = ResourcesLang(870)
            Me.dgvColori.Visible = False
        End If
        ' Setting visibility and FlgCompact in one place keeps the visible grid and the flag in
        ' agreement.
        Me.dgvColoriSmall.Visible = FlgBasicColors
        FlgCompact = FlgBasicColors
    End Sub

    ''' <summary>
    ''' Copies 36 fixed cells of the large grid, all within its first 18 columns and 15 rows, into
    ''' the 6x6 grid row by row. ImpostaColori must have filled those cells first.
    ''' </summary>
    Private Sub CompattaColori()
        dgvColoriSmall(0, 0).Style.BackColor = dgvColori(0, 0).Style.BackColor
        dgvColoriSmall(1, 0).Style.BackColor = dgvColori(3, 0).Style.BackColor
        dgvColoriSmall(2, 0).Style.BackColor = dgvColori(5, 0).Style.BackColor
        dgvColoriSmall(3, 0).Style.BackColor = dgvColori(5, 4).Style.BackColor
        dgvColoriSmall(4, 0).Style.BackColor = dgvColori(10, 4).Style.BackColor
        dgvColoriSmall(5, 0).Style.BackColor = dgvColori(5, 11).Style.BackColor
        dgvColoriSmall(0, 1).Style.BackColor = dgvColori(0, 2).Style.BackColor
        dgvColoriSmall(1, 1).Style.BackColor = dgvColori(6, 3).Style.BackColor
        dgvColoriSmall(2, 1).Style.BackColor = dgvColori(0, 4).Style.BackColor
        dgvColoriSmall(3, 1).Style.BackColor = dgvColori(0, 5).Style.BackColor
        dgvColoriSmall(4, 1).Style.BackColor = dgvColori(0, 11).Style.BackColor
        dgvColoriSmall(5, 1).Style.BackColor = dgvColori(3, 11).Style.BackColor
        dgvColoriSmall(0, 2).Style.BackColor = dgvColori(15, 0).Style.BackColor
        dgvColoriSmall(1, 2).Style.BackColor = dgvColori(3, 6).Style.BackColor
        dgvColoriSmall(2, 2).Style.BackColor = dgvColori(5, 7).Style.BackColor
        dgvColoriSmall(3, 2).Style.BackColor = dgvColori(11, 7).Style.BackColor
        dgvColoriSmall(4, 2).Style.BackColor = dgvColori(17, 6).Style.BackColor
        dgvColoriSmall(5, 2).Style.BackColor = dgvColori(17, 10).Style.BackColor
        dgvColoriSmall(0, 3).Style.BackColor = dgvColori(12, 0).Style.BackColor
        dgvColoriSmall(1, 3).Style.BackColor = dgvColori(0, 6).Style.BackColor
        dgvColoriSmall(2, 3).Style.BackColor = dgvColori(6, 6).Style.BackColor
        dgvColoriSmall(3, 3).Style.BackColor = dgvColori(12, 6).Style.BackColor
        dgvColoriSmall(4, 3).Style.BackColor = dgvColori(14, 8).Style.BackColor
        dgvColoriSmall(5, 3).Style.BackColor = dgvColori(15, 9).Style.BackColor
        dgvColoriSmall(0, 4).Style.BackColor = dgvColori(6, 9).Style.BackColor
        dgvColoriSmall(1, 4).Style.BackColor = dgvColori(12, 9).Style.BackColor
        dgvColoriSmall(2, 4).Style.BackColor = dgvColori(14, 9).Style.BackColor
        dgvColoriSmall(3, 4).Style.BackColor = dgvColori(12, 10).Style.BackColor
        dgvColoriSmall(4, 4).Style.BackColor = dgvColori(12, 11).Style.BackColor
        dgvColoriSmall(5, 4).Style.BackColor = dgvColori(15, 11).Style.BackColor
        dgvColoriSmall(0, 5).Style.BackColor = dgvColori(5, 14).Style.BackColor
        dgvColoriSmall(1, 5).Style.BackColor = dgvColori(7, 14).Style.BackColor
        dgvColoriSmall(2, 5).Style.BackColor = dgvColori(9, 14).Style.BackColor
        dgvColoriSmall(3, 5).Style.BackColor = dgvColori(11, 14).Style.BackColor
        dgvColoriSmall(4, 5).Style.BackColor = dgvColori(13, 14).Style.BackColor
        dgvColoriSmall(5, 5).Style.BackColor = dgvColori(15, 14).Style.BackColor
    End Sub

    '#######################################
    Private Sub CercaColorSelect()
        Dim CounterCol, CounterRow As Integer
        Dim TrueColor As Color
        Dim ColorCode As Integer
        Dim CounterRowC65536 As Integer
        Dim CounterColC65536 As Integer

        ' Colors are compared by ToArgb, so alpha counts too. Every cell of the large grid has
        ' alpha 255.
        FlgFindColor = False
        If FlgCompact Then
            For CounterCol = 0 To 35
                ' The 36 cells are walked as one index: CounterCol Mod 6 is the column and
                ' CounterCol \ 6 the row, so index 14 is column 2, row 2.
                TrueColor = dgvColoriSmall(CounterCol Mod 6, CounterCol \ 6).Style.BackColor
                If TrueColor.ToArgb = ColorSelect.ToArgb Then
                    SelezionaColoreTrovato(CounterCol Mod 6, CounterCol \ 6)
                    FlgFindColor = True
                    Return
                End If
            Next
            Return
        End If

        ' Scans the large grid row by row and stops at the first cell whose color equals
        ' ColorSelect.
        For CounterRow = 0 To 255
            For CounterCol = 0 To 255
                TrueColor = dgvColori(CounterCol, CounterRow).Style.BackColor
                If TrueColor.ToArgb = ColorSelect.ToArgb Then
                    SelezionaColoreTrovato(CounterCol, CounterRow)
                    FlgFindColor = True
                    Return
                End If
            Next
        Next
        If FlgFindColor = False Then
            ColorCode = Convert.ToInt32(ConvertiColore8Bit(ColorSelect, False), 16)

            For CounterRowC65536 = 0 To 255
                For CounterColC65536 = 0 To 255
                    TrueColor = dgvColori(CounterColC65536, CounterRowC65536).Style.BackColor
                    If TrueColor.ToArgb = ColorSelect.ToArgb Then
                        SelezionaColoreTrovato(CounterColC65536, CounterRowC65536)
                        FlgFindColor = True
                        Return
                    End If
                Next
            Next
            ' Reached when no cell matches. FlgFindColor is set True all the same, and no cell is
            ' selected.
            FlgFindColor = True
        End If
    End Sub

    '#######################################
    Private Sub SelezionaColoreTrovato(ByVal IdCol As Integer, ByVal IdRow As Integer)
        ' The parameters shadow the fields IdCol and IdRow, so updating the fields is left to the
        ' SelectionChanged handler that the new selection raises.
        If FlgCompact Then
            dgvColoriSmall.ClearSelection()
            dgvColoriSmall(IdCol, IdRow).Selected = True
            ' Setting CurrentCell as well brings the chosen cell into view.
            dgvColoriSmall.CurrentCell = dgvColoriSmall(IdCol, IdRow)
            lblColorSelect.BackColor = dgvColoriSmall.SelectedCells(0).Style.BackColor
        Else
            dgvColori.ClearSelection()
            dgvColori(IdCol, IdRow).Selected = True
            dgvColori.CurrentCell = dgvColori(IdCol, IdRow)
            lblColorSelect.BackColor = dgvColori.SelectedCells(0).Style.BackColor
        End If
        ' Sets the preview text the same way the selection handler does.
        lblAnteprima.Text = ResourcesLang(563) + " : 0x" + ConvertiColore16Bit(lblColorSelect.BackColor, False)
    End Sub

End Class
