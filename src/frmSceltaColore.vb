' Presents a color picker dialog with two palettes: a compact 6x6 grid and an 18x15 grid holding a
' 216-color cube plus red, green, blue and gray ramps. Load builds both grids, fills the large one
' with ImpostaColori and copies 36 of its cells into the small one. It then looks for the incoming
' ColorSelect in the compact grid first and the large one next, and opens in whichever view it
' settled on. FlgCompact decides which grid every handler reads, and IdCol/IdRow remember the cell
' currently marked with "#". OK copies the selected cell's color back into ColorSelect and sets
' FlgOK, while Cancel clears FlgOK.
Option Compare Text

Public Class frmSceltaColore
    ''' <summary>
    ''' True while the 6x6 grid is the one in use; every handler branches on it to choose
    ''' dgvColoriSmall or dgvColori.
    ''' </summary>
    Dim FlgCompact As Boolean
    ''' <summary>
    ''' Set by CercaColorSelect when a cell was selected for ColorSelect.
    ''' </summary>
    Dim FlgFindColor As Boolean
    ''' <summary>
    ''' Gives six levels per channel: 0, 51, 102, 153, 204, 255.
    ''' </summary>
    Private Const STEP_PALETTA As Byte = 51 '255/5
    Private Const MAX_COLOR As Byte = 255
    ''' <summary>
    ''' Column and row of the cell carrying the "#" marker, shared by both grids; SelectionChanged
    ''' blanks that cell before marking the new one.
    ''' </summary>
    Private IdRow As Integer
    Private IdCol As Integer

    ''' <summary>
    ''' F1 toggles between compact and full palette, F2 confirms like OK.
    ''' </summary>
    Private Sub frmSceltaColore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F1
                btnMoreColors_Click(sender, e)

            Case Keys.F2
                btnOK_Click(sender, e)

        End Select
    End Sub

    Private Sub frmSceltaColore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Start the marker position at the top-left cell so the first selection change has a valid
        ' cell to blank.
        IdCol = 0
        IdRow = 0

        Me.Icon = Funzioni_Programma.SceltaIconaForm
        Me.Text = ResourcesLang(543)
        btnAnnulla.Text = ResourcesLang(10)
        lblAnteprima.Text = ResourcesLang(449)
        btnMoreColors.Text = ResourcesLang(870) & " [F1]"

        ' Large grid: 18 columns x 15 rows = 270 cells, exactly the cells ImpostaColori colors.
        With dgvColori
            .Columns.Clear()
            For i As Integer = 0 To 17
                .Columns.Add(i.ToString, i.ToString)
                .Columns(i).ValueType = GetType(System.Windows.Forms.CheckBox)
                .Columns(i).Resizable = DataGridViewTriState.[False]
                .Columns(i).Width = 30
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(i).ReadOnly = True
            Next

            .Rows.Clear()
            For i As Integer = 0 To 14
                .Rows.Add()
                .Rows(i).Height = 20
            Next
        End With

        ' Small grid: 6 x 6 = 36 cells, filled by CompattaColori from chosen large-grid cells.
        With dgvColoriSmall

            .Columns.Clear()
            For i As Integer = 0 To 5
                .Columns.Add(i.ToString, i.ToString)
                .Columns(i).ValueType = GetType(System.Windows.Forms.CheckBox)
                .Columns(i).Resizable = DataGridViewTriState.[False]
                .Columns(i).Width = 30
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(i).ReadOnly = True
            Next

            .Rows.Clear()
            For i As Integer = 0 To 5
                .Rows.Add()
                .Rows(i).Height = 20
            Next

        End With

        'Carico Colori
        ImpostaColori()

        ' Try the compact palette first; if ColorSelect is not among its 36 colors, search the
        ' full grid, whose search always leaves FlgFindColor True, so the form then opens in full
        ' view.
        FlgCompact = True
        CercaColorSelect()

        If Not FlgFindColor Then
            FlgCompact = False
            CercaColorSelect()
        End If

        ViewBasicColors(FlgCompact)

    End Sub

    ''' <summary>
    ''' Handles both grids, but the branch depends only on FlgCompact, not on sender, so it always
    ''' acts on the visible grid.
    ''' </summary>
    Private Sub dgvColori_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvColori.SelectionChanged, dgvColoriSmall.SelectionChanged

        If FlgCompact Then

            ' Selection can be empty, for example right after ClearSelection in
            ' SelezionaColoreTrovato, so return before indexing SelectedCells(0).
            If dgvColoriSmall.SelectedCells.Count = 0 Then Exit Sub

            lblColorSelect.BackColor = dgvColoriSmall.SelectedCells(0).Style.BackColor

            ' Move the "#" marker: blank the previously marked cell, mark the new one, then
            ' remember its position for the next change.
            If IdCol >= 0 And IdRow >= 0 Then dgvColoriSmall(IdCol, IdRow).Value = String.Empty
            dgvColoriSmall.SelectedCells(0).Value = "#"
            IdCol = dgvColoriSmall.SelectedCells(0).ColumnIndex
            IdRow = dgvColoriSmall.SelectedCells(0).RowIndex

        Else

            If dgvColori.SelectedCells.Count = 0 Then Exit Sub

            lblColorSelect.BackColor = dgvColori.SelectedCells(0).Style.BackColor

            If IdCol >= 0 And IdRow >= 0 Then dgvColori(IdCol, IdRow).Value = String.Empty
            dgvColori.SelectedCells(0).Value = "#"
            IdCol = dgvColori.SelectedCells(0).ColumnIndex
            IdRow = dgvColori.SelectedCells(0).RowIndex

        End If

        ' The preview caption shows the chosen color as a 0x-prefixed hex string from
        ' ConvertiColore8Bit.
        lblAnteprima.Text = ResourcesLang(563) & " : " & "0x" & ConvertiColore8Bit(lblColorSelect.BackColor, False)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Reads SelectedCells(0) of the visible grid, so a cell must be selected; the color comes
        ' from the cell style, not from its "#" value.
        If FlgCompact Then
            ColorSelect = dgvColoriSmall.SelectedCells(0).Style.BackColor
        Else
            ColorSelect = dgvColori.SelectedCells(0).Style.BackColor
        End If

        FlgOK = True
        Me.Close()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        FlgOK = False
        Me.Close()
    End Sub

    Private Sub btnMoreColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoreColors.Click

        'Mostro altri Colori
        If FlgCompact Then
            ' Blank the marker in the grid being left, then switch to the other view; the indices
            ' restart at (0,0) because they now refer to the other grid.
            If IdCol >= 0 And IdRow >= 0 Then dgvColoriSmall(IdCol, IdRow).Value = String.Empty
            ViewBasicColors(False)
        Else
            If IdCol >= 0 And IdRow >= 0 Then dgvColori(IdCol, IdRow).Value = String.Empty
            ViewBasicColors(True)
        End If
        IdCol = 0
        IdRow = 0

        ' Re-select ColorSelect in the new grid; only in compact mode can the search report no
        ' match, and then the top-left cell is selected instead.
        CercaColorSelect()
        If Not FlgFindColor Then SelezionaColoreTrovato(0, 0)
    End Sub

    Private Sub lblAnteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAnteprima.Click
        frmTabellaColori.Show()
    End Sub

#Region "Funzioni Private"

    ''' <summary>
    ''' Fills all 270 large-grid cells. The first loop walks the 6x6x6 cube with Blue changing
    ''' fastest, then Green, then Red, so i = 36*r + 6*g + b for level indices r, g, b in 0..5.
    ''' </summary>
    Private Sub ImpostaColori()

        Dim Red As Integer
        Dim Green As Integer
        Dim Blue As Integer

        Red = 0
        Green = 0
        Blue = 0

        For i As Integer = 0 To 215

            ' Red levels 0-2 go to rows 0-5 and levels 3-5 to rows 6-11: column = b + 6*(r mod 3),
            ' row = g (+6). Example i=150: r=4, g=1, b=0, giving column 6, row 7, color (204, 51,
            ' 0).
            If i < 108 Then
                dgvColori(i Mod 6 + 6 * (i \ 36), i \ 6 - 6 * (i \ 36)).Style.BackColor = Color.FromArgb(MAX_COLOR, Red, Green, Blue)
            Else
                dgvColori(i Mod 6 + 6 * ((i - 108) \ 36), i \ 6 - 12 - 6 * ((i - 108) \ 36)).Style.BackColor = Color.FromArgb(MAX_COLOR, Red, Green, Blue)
            End If

            ' Odometer step: Blue wraps to 0 after 255 and carries into Green, which wraps into
            ' Red; after the last cell (255,255,255) Red also wraps to 0.
            If Blue >= MAX_COLOR Then
                If Green < MAX_COLOR Then
                    Green += STEP_PALETTA

                    If Green > MAX_COLOR Then Green = MAX_COLOR
                Else
                    If Red >= MAX_COLOR Then
                        Red = 0
                    Else
                        Red += STEP_PALETTA
                        If Red > MAX_COLOR Then Red = MAX_COLOR
                    End If

                    Green = 0

                End If
                Blue = 0
            Else
                Blue += STEP_PALETTA
                If Blue > MAX_COLOR Then Blue = MAX_COLOR
            End If

        Next

        ' Rows 12-13 hold three 8-step ramps from 60 rising by 25 to 235: red in columns 0-3,
        ' green in 4-7, blue in 8-11, four cells per row.
        Red = 15 * 4
        Green = 0
        Blue = 0

        For i As Integer = 216 To 223

            dgvColori((i - 216) Mod 4, 12 + (i - 216) \ 4).Style.BackColor = Color.FromArgb(MAX_COLOR, Red, Green, Blue)

            Red += 25
        Next

        Red = 0
        Green = 15 * 4
        Blue = 0

        For i As Integer = 224 To 231

            dgvColori((i - 224) Mod 4 + 4, 12 + (i - 224) \ 4).Style.BackColor = Color.FromArgb(MAX_COLOR, Red, Green, Blue)

            Green += 25
        Next

        Red = 0
        Green = 0
        Blue = 15 * 4

        For i As Integer = 232 To 239

            dgvColori((i - 232) Mod 4 + 8, 12 + (i - 232) \ 4).Style.BackColor = Color.FromArgb(MAX_COLOR, Red, Green, Blue)

            Blue += 25
        Next

        ' Row 14, columns 0-15: gray ramp 15, 31, ..., 255 in steps of 16.
        Red = 15
        Green = 15
        Blue = 15

        For i As Integer = 240 To 255

            dgvColori(i - 240, 14).Style.BackColor = Color.FromArgb(MAX_COLOR, Red, Green, Blue)

            Red += 16
            Green += 16
            Blue += 16

        Next

        ' The remaining cells (columns 12-17 of rows 12-13, columns 16-17 of row 14) are set to
        ' black so every cell has a color.
        For i As Integer = 0 To 1
            For j As Integer = 0 To 5
                dgvColori(12 + j, 12 + i).Style.BackColor = Color.FromArgb(MAX_COLOR, 0, 0, 0)
            Next
        Next

        dgvColori(16, 14).Style.BackColor = Color.FromArgb(MAX_COLOR, 0, 0, 0)
        dgvColori(17, 14).Style.BackColor = Color.FromArgb(MAX_COLOR, 0, 0, 0)

        ' The small grid copies colors from the large one, so this must run after the large grid
        ' is filled.
        CompattaColori()

    End Sub

    ''' <summary>
    ''' True shows the compact 6x6 layout, False the full grid with a taller preview swatch; it also
    ''' sets FlgCompact to match the visible grid.
    ''' </summary>
    Private Sub ViewBasicColors(ByVal FlgBasicColors As Boolean)

        If Not FlgBasicColors Then

            Me.Height = 417
            Me.Width = 688

            btnOK.Left = 476
            btnOK.Top = 328
            btnAnnulla.Left = 576
            btnAnnulla.Top = 328
            btnMoreColors.Left = 12
            btnMoreColors.Top = 328

            lblAnteprima.Left = 558
            lblColorSelect.Top = lblAnteprima.Bottom
            lblColorSelect.Left = 558
            lblColorSelect.Height = 104
            lblColorSelect.Width = lblAnteprima.Width

            ' The button text alternates between resource strings 870 and 871 with the view.
            btnMoreColors.Text = ResourcesLang(871) & " [F1]"
            dgvColori.Height = 300
            dgvColori.Visible = True
        Else

            Me.Height = 223
            Me.Width = 338

            btnOK.Left = 131
            btnOK.Top = 138
            btnAnnulla.Left = 228
            btnAnnulla.Top = 138
            btnMoreColors.Left = 12
            btnMoreColors.Top = 138

            lblAnteprima.Left = 203
            ' The swatch sits just below the caption and takes its left edge and size, so
            ' lblAnteprima must be placed first.
            lblColorSelect.Top = lblAnteprima.Bottom
            lblColorSelect.Left = lblAnteprima.Left
            lblColorSelect.Height = lblAnteprima.Height
            lblColorSelect.Width = lblAnteprima.Width

            btnMoreColors.Text = ResourcesLang(870) & " [F1]"
            dgvColori.Visible = False

        End If

        dgvColoriSmall.Visible = FlgBasicColors
        FlgCompact = FlgBasicColors

    End Sub

    ''' <summary>
    ''' Copies 36 fixed cells of the large grid into the small one, row by row; sources are (column,
    ''' row) in dgvColori, so changing the layout in ImpostaColori changes the compact palette too.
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

    ''' <summary>
    ''' Selects the first cell, scanning row by row, whose color equals ColorSelect as a full ARGB
    ''' value; palette colors all have alpha 255, so a ColorSelect with another alpha never matches.
    ''' </summary>
    Private Sub CercaColorSelect()

        Dim Color As Color
        Dim Idx As Integer
        Dim a As Integer
        Dim b As Integer


        FlgFindColor = False
        If FlgCompact Then

            ' Idx 0..35 maps to column Idx Mod 6 and row Idx \ 6; for example Idx 14 is column 2,
            ' row 2.
            For Idx = 0 To 35
                Color = dgvColoriSmall(Idx Mod 6, Idx \ 6).Style.BackColor

                If Color.ToArgb = ColorSelect.ToArgb Then
                    SelezionaColoreTrovato(Idx Mod 6, Idx \ 6)
                    FlgFindColor = True
                    Exit Sub
                End If
            Next
        Else

            ' Outer loop over rows 0-14, inner over columns 0-17, matching dgvColori(column, row)
            ' indexing.
            For a = 0 To 14

                For b = 0 To 17
                    Color = dgvColori(b, a).Style.BackColor

                    If Color.ToArgb = ColorSelect.ToArgb Then
                        SelezionaColoreTrovato(b, a)
                        FlgFindColor = True
                        Exit Sub
                    End If
                Next

            Next

            If Not FlgFindColor Then

                Idx = Convert.ToInt32(ConvertiColore8Bit(ColorSelect, False), 16)

                For a = 0 To 14

                    For b = 0 To 17
                        Color = dgvColori(b, a).Style.BackColor

                        If Color.ToArgb = ColorSelect.ToArgb Then
                            SelezionaColoreTrovato(b, a)
                            FlgFindColor = True
                            Exit Sub
                        End If
                    Next

                Next

                'non trova il colore
                FlgFindColor = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' The parameters shadow the IdCol/IdRow fields, which stay untouched here; the selection
    ''' change this causes is handled by SelectionChanged, which moves the "#" marker and updates
    ''' the fields.
    ''' </summary>
    Private Sub SelezionaColoreTrovato(ByVal IdCol As Integer, ByVal IdRow As Integer)

        If FlgCompact Then

            dgvColoriSmall.ClearSelection()
            dgvColoriSmall(IdCol, IdRow).Selected = True
            ' Setting CurrentCell as well moves the current-cell focus to the chosen cell and
            ' scrolls it into view.
            dgvColoriSmall.CurrentCell = dgvColoriSmall(IdCol, IdRow)
            lblColorSelect.BackColor = dgvColoriSmall.SelectedCells(0).Style.BackColor

        Else

            dgvColori.ClearSelection()
            dgvColori(IdCol, IdRow).Selected = True
            dgvColori.CurrentCell = dgvColori(IdCol, IdRow)
            lblColorSelect.BackColor = dgvColori.SelectedCells(0).Style.BackColor

        End If

        lblAnteprima.Text = ResourcesLang(563) & " : " & "0x" & ConvertiColore8Bit(lblColorSelect.BackColor, False)

    End Sub

#End Region

End Class
