' Keeps the main window's two editing cursors in step with user input: a cell rectangle over the
' ladder grid dgvNetwork for networks and function blocks, and a character rectangle over the text
' display pages. Mouse handlers and the forward, back and reset routines change CursoreDisplay,
' and AggiornaPosizioneCursore then redraws the cursor label, updates the status labels and picks
' the property panel. AggiornaCursoreLadder grows the grid selection so that four-cell
' instructions are selected as whole 2x2 blocks. The blink timer makes the display cursor blink
' and applies focus requests that click handlers leave in FlgFocus. Option Compare Text makes the
' = comparisons against "TEXT" case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit
Imports LogicPaint.Costanti_e_Enumerazioni
Imports LogicPaint.Funzioni_Generali
Imports LogicPaint.Funzioni_IO
Imports LogicPaint.Funzioni_Ladder
Imports LogicPaint.Funzioni_LogicPaint
Imports LogicPaint.Funzioni_Mouse
Imports LogicPaint.Funzioni_Netlist
Imports LogicPaint.Funzioni_Seriali
Imports LogicPaint.Funzioni_Programma
Imports LogicPaint.Funzioni_Tastiera
Imports LogicPaint.Variabili_Costanti


Partial Public Class MDIMain

    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Controlli di sistema"

    'Impostazione del flag di disegno della pagina di programmazione

#End Region

    ''' <summary>
    ''' Runs on each blink-timer tick and does nothing until Terminale exists and FlgEnaTimerLamp is
    ''' set. Focus requested through FlgFocus is applied here one tick later, to the grid on ladder
    ''' pages or to txtFocus otherwise, and the flag is cleared so the request is applied once. On
    ''' other pages a TEXT display's cursor label switches each tick between two half-transparent
    ''' colors (alpha 150), blue and black, which makes it blink.
    ''' </summary>
    Private Sub TimerLampeggio_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLampeggio.Tick

        If (Terminale Is Nothing OrElse FlgEnaTimerLamp = False) Then Exit Sub
        ' On ladder pages in programming mode, ControllaScrollNetwork gets IdNet or IdFB,
        ' whichever page is shown.
        If SelectView = SelectPage.NetWorkPage Or SelectView = SelectPage.FunctionBlockPage Then

            'Lampeggio cursore rete 
            If Terminale.Programmazione = True Then ControllaScrollNetwork(If(SelectView = SelectPage.NetWorkPage, IdNet, IdFB))
            If FlgFocus = True Then
                dgvNetwork.Focus()
                FlgFocus = False
            End If

        Else

            'Lampeggio cursore display LCD o 7 segmenti
            If Terminale.Display = "TEXT" Then lblCursorePagine.BackColor = If(lblCursorePagine.BackColor = Color.FromArgb(150, 0, 0, 255), Color.FromArgb(150, 0, 0, 0), Color.FromArgb(150, 0, 0, 255))
            If FlgFocus = True Then
                txtFocus.Focus()
                FlgFocus = False
            End If

        End If

    End Sub

    'Aggiornamento cursore display in display e ladder in base al tipo di azione svolta (selezione nella rette, spostamento del cursore,ecc..)
    Public Sub AggiornaCursoreLadder(ByVal FlgCursoreLadder As Boolean, ByVal CompToCheck As StrutturaComponente)

        'Aggiornamento cursore ladder
        Dim STR As StrutturaComponente
        Dim y, i, f, x, ix, fx As Integer
        Dim Istruzione As Boolean
        ' FlgOnLoad stays True while the grid selection is rewritten and goes back to False at the
        ' end. One of two modes runs: a single picked component (tool click or one selected cell),
        ' or a rectangle from CursoreLadder that grows until it no longer cuts a four-cell
        ' instruction in half.
        FlgOnLoad = True
        If FlgCursoreLadder = True OrElse dgvNetwork.SelectedCells.Count = 1 Then
            ' A click with a tool starts a new selection, as the right click does.
            If FlgCursoreLadder Then dgvNetwork.ClearSelection()
            STR = CompToCheck
            Istruzione = StrLadder_4_Caselle(STR.Strumento)
            If Istruzione = True Then
                ' CasellaFunzione gives the component's cell in its 2x2 block: 2 is right of the
                ' top-left, 3 below it, 4 diagonal. Stepping Col and Row back puts the cursor on
                ' the block's top-left, e.g. cell 4 at row 3, col 6 gives row 2, col 5.
                Select Case STR.CasellaFunzione
                    Case 2
                        CursoreLadder.Col -= 1
                    Case 3
                        CursoreLadder.Row -= 1
                    Case 4
                        CursoreLadder.Row -= 1
                        CursoreLadder.Col -= 1
                End Select
                ' Expects a 1x1 cursor on entry, so the size becomes exactly the 2x2 selected
                ' below.
                CursoreLadder.DimCol += 1
                CursoreLadder.DimRow += 1
                For y = 0 To 1
                    For i = 0 To 1
                        dgvNetwork.Item(CursoreLadder.Col + i, CursoreLadder.Row + y).Selected = True
                    Next
                Next
            End If
            STR = Nothing
        Else
            dgvNetwork.ClearSelection()
            ' f is the column offset in the rectangle and x the row offset. When a four-cell
            ' component on an edge has part of its block outside, the rectangle grows by one on
            ' that side, f is set to -1 and the For is left, so f += 1 restarts the scan at column
            ' 0 over the new size; the Do ends once a full pass changes nothing.
            f = 0
            Do
                For x = 0 To CursoreLadder.DimRow - 1
                    If SelectView = SelectPage.NetWorkPage Then
                        CompToCheck = Network(IdNet).Componenti(CursoreLadder.Row + x)(CursoreLadder.Col + f)
                    Else
                        CompToCheck = FunctionBlock(IdFB).Componenti(CursoreLadder.Row + x)(CursoreLadder.Col + f)
                    End If
                    STR = CompToCheck
                    Istruzione = StrLadder_4_Caselle(STR.Strumento)
                    If Istruzione = True Then
                        Select Case STR.CasellaFunzione
                            ' A right cell on the left edge, or in a one-column rectangle, needs
                            ' its left neighbour, so the rectangle shifts one column left and
                            ' widens; on the bottom row it needs the row below.
                            Case 2
                                'Ingresso NO
                                If f = 0 Or CursoreLadder.DimCol = 1 Then
                                    CursoreLadder.Col -= 1
                                    CursoreLadder.DimCol += 1
                                    f = -1
                                    Exit For
                                ElseIf x = CursoreLadder.DimRow - 1 Then
                                    CursoreLadder.DimRow += 1
                                    f = -1
                                    Exit For
                                End If
                            ' A bottom-left cell on the right edge needs the column to its right;
                            ' on the top row it needs the row above, so Row moves up while DimRow
                            ' grows.
                            Case 3
                                'Ingresso NC
                                If f = CursoreLadder.DimCol - 1 Or CursoreLadder.DimCol = 1 Then
                                    CursoreLadder.DimCol += 1
                                    f = -1
                                    Exit For
                                ElseIf x = 0 Then
                                    CursoreLadder.Row -= 1
                                    CursoreLadder.DimRow += 1
                                    f = -1
                                    Exit For
                                End If
                            ' A bottom-right cell needs the column to its left when on the left
                            ' edge, or the row above when on the top row.
                            Case 4
                                'Ingresso Fronti
                                If f = 0 Or CursoreLadder.DimCol = 1 Then
                                    CursoreLadder.Col -= 1
                                    CursoreLadder.DimCol += 1
                                    f = -1
                                    Exit For
                                ElseIf x = 0 Then
                                    CursoreLadder.Row -= 1
                                    CursoreLadder.DimRow += 1
                                    f = -1
                                    Exit For
                                End If
                            ' A top-left cell needs the column to its right when on the right
                            ' edge, or the row below when on the bottom row.
                            Case Else
                                'Sinistra
                                If f = CursoreLadder.DimCol - 1 Or CursoreLadder.DimCol = 1 Then
                                    CursoreLadder.DimCol += 1
                                    f = -1
                                    Exit For
                                ElseIf x = CursoreLadder.DimRow - 1 Then
                                    CursoreLadder.DimRow += 1
                                    f = -1
                                    Exit For
                                End If
                        End Select
                    End If
                    STR = Nothing
                Next
                f += 1
            Loop While f <= CursoreLadder.DimCol - 1
            ' Example: a 1x1 cursor on a cell 2 at row 3, col 5 becomes col 4, width 2; if col 4
            ' holds that block's cell 1, the next pass adds row 4, and the 2x2 over rows 3-4, cols
            ' 4-5 then passes unchanged and is selected.
            For y = 0 To CursoreLadder.DimRow - 1
                For i = 0 To CursoreLadder.DimCol - 1
                    dgvNetwork.Item(CursoreLadder.Col + i, CursoreLadder.Row + y).Selected = True
                Next
            Next
        End If

        FlgOnLoad = False

    End Sub

    'Aggiornamento posizione cursore display in display e ladder in base al tipo di azione svolta (selezione nella lista,modifica dell'oggetto,ecc..)
    Public Sub AggiornaPosizioneCursore()

        Dim STR As StrutturaComponente
        Dim NX, NY As Integer

        'Aggiornamento cursore pagine display lcd e 7 segmenti
        If SelectView = SelectPage.TextPage Then

            ' The label shows the current index and the last index, the count minus one, so with 5
            ' text pages it ends in 4.
            NX = If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count)
            lblPagina.Text = ResourcesLang(15) & ": " + IdPag.ToString() + " - " + ResourcesLang(475) + ": " + (NX - 1).ToString()

        ElseIf SelectView = SelectPage.AlarmPage Then

            NY = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)
            lblPagina.Text = ResourcesLang(16) & ": " + IdAlr.ToString() + " - " + ResourcesLang(475) + ": " + (NY - 1).ToString()

            'Aggiornamento cursore ladder network 
        ElseIf Terminale.Programmazione = True Then

            ' Only a cursor whose top-left lies inside the current network or function block
            ' updates the labels and panels. Either way the method returns here, so the display
            ' part below runs only for the text and alarm pages.
            If CursoreLadder.Col >= 0 And CursoreLadder.Col < If(SelectView = SelectPage.NetWorkPage, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X) And
                CursoreLadder.Row >= 0 And CursoreLadder.Row < If(SelectView = SelectPage.NetWorkPage, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y) Then

                tslValRiga.Text = "R:" + CursoreLadder.Row.ToString + "x" + CursoreLadder.DimRow.ToString
                tslValCol.Text = "C:" + CursoreLadder.Col.ToString + "x" + CursoreLadder.DimCol.ToString

                If SelectView = SelectPage.NetWorkPage Then
                    STR = Network(IdNet).Componenti(CursoreLadder.Row)(CursoreLadder.Col)
                Else
                    STR = FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(CursoreLadder.Col)
                End If

                ' The property panel appears only when the selection covers one component: up to
                ' 2x2 for a four-cell instruction, 1x1 otherwise, with an instrument (Strumento
                ' above 0) in the top-left cell. Larger selections and empty cells get the blank
                ' selection panel.
                If (StrLadder_4_Caselle(STR.Strumento) = True And (CursoreLadder.DimCol > 2 Or CursoreLadder.DimRow > 2)) Or _
                   (StrLadder_4_Caselle(STR.Strumento) = False And (CursoreLadder.DimCol > 1 Or CursoreLadder.DimRow > 1)) Or
                   STR.Strumento <= 0 Then

                    lblSelect.Text = String.Empty
                    cmbListaOggettiGraph.Visible = False
                    PanelSelect.BringToFront()
                Else
                    PanelLadder.BringToFront()
                    AggiornaProprietaComponenteLadder(STR)
                End If

            End If
            Exit Sub
        Else
            ' Outside programming mode, any other page only blanks the selection panel.
            lblSelect.Text = String.Empty
            cmbListaOggettiGraph.Visible = False
            PanelSelect.BringToFront()
            Exit Sub
        End If

        'Aggiornamento cursore elemento selezionato nella pagine display lcd e 7 segmenti, evidenziazione variabile e relativa proprieta'
        If Terminale.Display.ToUpper = "TEXT" Then

            AggiornaElencoVariabiliPagina(-1)
            If SelectView = SelectPage.TextPage Then
                'Aggiornamento posizione cursore display in base alla pagina selezionata
                If CursoreDisplay.DimRow <= 0 Then CursoreDisplay.DimRow = 1
                If CursoreDisplay.DimCol <= 0 Then CursoreDisplay.DimCol = 1
                Dim index As Integer = 0
                SelVarInPage = -1
                For Each ElVar As StrutturaVariabilePagina In PaginaText(IdPag).Variabili
                    Dim Lung As Integer = CalcolaLunghezzaVariabile(ElVar.IdVar)
                    ' Overlap test between the cursor rectangle and a variable occupying row Riga,
                    ' columns Colonna to Colonna+Lung-1. E.g. a variable at row 1, column 4,
                    ' length 3 spans columns 4-6; a 1x1 cursor at row 1, column 6 hits it and
                    ' snaps to row 1, column 4, width 3. Only the first hit is taken.
                    If CursoreDisplay.Row <= ElVar.Riga And CursoreDisplay.Row + CursoreDisplay.DimRow - 1 >= ElVar.Riga And _
                       CursoreDisplay.Col < ElVar.Colonna + Lung And CursoreDisplay.Col + CursoreDisplay.DimCol - 1 >= ElVar.Colonna Then
                        CursoreDisplay.Row = ElVar.Riga
                        CursoreDisplay.Col = ElVar.Colonna
                        CursoreDisplay.DimRow = 1
                        CursoreDisplay.DimCol = Lung
                        SelVarInPage = ElVar.IdVar
                        AggiornaFinestraProprietaText(ElVar)
                        AggiornaElencoVariabiliPagina(index)
                        ' lwVariabili is indexed by IdVar, while AggiornaElencoVariabiliPagina
                        ' gets the position in the page's own list.
                        lwVariabili.Items(ElVar.IdVar).Selected = True
                        lwVariabili.EnsureVisible(ElVar.IdVar)
                        Exit For
                    End If
                    index += 1
                Next
            End If

            ' With no variable under the cursor, a prompt text replaces the property panel.
            If SelVarInPage = -1 Then
                lblSelect.Text = ResourcesLang(663)
                PanelSelect.BringToFront()
            End If

            If SelectView = SelectPage.AlarmPage Then
                lblSelect.Text = String.Empty
                PanelSelect.BringToFront()
            End If
            cmbListaOggettiGraph.Visible = False
            lblRow.Text = ResourcesLang(63) + " : " + CursoreDisplay.Row.ToString
            lblCol.Text = ResourcesLang(64) + " : " + CursoreDisplay.Col.ToString

            ' Each character cell is 16 x 27 pixels scaled by nZoom; at zoom 1, row 2, column 3,
            ' width 4, the label sits at 48, 54 and is 64 x 27.
            lblCursorePagine.Left = 16 * nZoom * CursoreDisplay.Col
            lblCursorePagine.Top = 27 * nZoom * CursoreDisplay.Row
            lblCursorePagine.Height = 27 * nZoom * CursoreDisplay.DimRow
            lblCursorePagine.Width = 16 * nZoom * CursoreDisplay.DimCol


        End If
        ' If yields 1 or 0, converted to True or False, so one of the two panels is visible and
        ' the other hidden.
        PanelText.Visible = If(Terminale.Display.ToUpper = "TEXT", 1, 0)
        PanelGraph.Visible = If(Terminale.Display.ToUpper = "TEXT", 0, 1)

    End Sub


    ''' <summary>
    ''' Moves the display cursor one step on and collapses it to one row: a wider selection jumps to
    ''' the column after it, the last column wraps to column 0 of the next row, and the result is
    ''' clamped to the terminal. With 20 columns, row 0 column 19 goes to row 1 column 0; on the
    ''' last row it stays at 19.
    ''' </summary>
    Public Sub CursoreAvanti()

        If CursoreDisplay.DimRow > 1 Then CursoreDisplay.DimRow = 1
        If CursoreDisplay.DimCol > 1 Then
            CursoreDisplay.Col += CursoreDisplay.DimCol
            CursoreDisplay.DimCol = 1
        Else
            If CursoreDisplay.Col = Terminale.NumCols - 1 And CursoreDisplay.Row < Terminale.NumRows - 1 Then
                CursoreDisplay.Row += 1
                CursoreDisplay.Col = 0
            Else
                CursoreDisplay.Col += 1
            End If
        End If
        If CursoreDisplay.Row > Terminale.NumRows - 1 Then CursoreDisplay.Row = Terminale.NumRows - 1
        If CursoreDisplay.Col > Terminale.NumCols - 1 Then CursoreDisplay.Col = Terminale.NumCols - 1

    End Sub

    ''' <summary>
    ''' Moves one cell back, wrapping to the last column of the previous row; at row 0, column 0
    ''' nothing changes. DimRow and DimCol keep their values.
    ''' </summary>
    Public Sub CursoreIndietro()

        If CursoreDisplay.Row = 0 And CursoreDisplay.Col = 0 Then Exit Sub
        If CursoreDisplay.Col = 0 Then
            CursoreDisplay.Row -= 1
            CursoreDisplay.Col = Terminale.NumCols - 1
        Else
            CursoreDisplay.Col -= 1
        End If

    End Sub

    ''' <summary>
    ''' Puts the display cursor back at the top-left as a 1x1 cell.
    ''' </summary>
    Public Sub ResetPosizioneCursore()

        CursoreDisplay.DimRow = 1
        CursoreDisplay.Row = 0
        CursoreDisplay.DimCol = 1
        CursoreDisplay.Col = 0

    End Sub


    ''' <summary>
    ''' Only requests focus; the blink timer gives it to txtFocus on its next tick.
    ''' </summary>
    Private Sub picPagine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPagine.Click

        FlgFocus = True

    End Sub

#Region "Selezione sul display"


    ''' <summary>
    ''' Converts the click to a character cell by integer division by the scaled cell size, e.g. at
    ''' zoom 2 a click at x 70 is column 70 \ 32 = 2. That cell becomes a 1x1 cursor and the anchor
    ''' PosStartX, PosStartY that MouseMove drags from; a right click also opens the graphic context
    ''' menu.
    ''' </summary>
    Private Sub Display_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DisplayPagine.MouseDown

        PosStartX = e.X \ CInt(16 * nZoom)
        PosStartY = e.Y \ CInt(27 * nZoom)
        CursoreDisplay.Col = PosStartX
        CursoreDisplay.Row = PosStartY
        CursoreDisplay.DimRow = 1
        CursoreDisplay.DimCol = 1
        AggiornaPosizioneCursore()
        FlgFocus = True
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ViewContextMenuGraph()
            ContextMenuGraph.Show(Me, KryptonContextMenuPositionH.Left, KryptonContextMenuPositionV.Top)
        End If
    End Sub

    ''' <summary>
    ''' While the left button is held, builds the rectangle between the anchor and the current cell,
    ''' both included, on whichever side the mouse is. Anchor column 5, row 2 with the mouse at
    ''' column 2, row 4 gives Col 2, DimCol 4, Row 2, DimRow 3.
    ''' </summary>
    Private Sub Display_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DisplayPagine.MouseMove
        Dim X, Y As Integer
        X = e.X \ CInt(16 * nZoom)
        Y = e.Y \ CInt(27 * nZoom)
        ' Positions left of or above the display would give negative cells.
        If X < 0 Then X = 0
        If Y < 0 Then Y = 0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Y <= PosStartY Then
                CursoreDisplay.DimRow = PosStartY - Y + 1
                CursoreDisplay.Row = Y
            Else
                CursoreDisplay.Row = PosStartY
                CursoreDisplay.DimRow = Y - PosStartY + 1
            End If
            If X <= PosStartX Then
                CursoreDisplay.DimCol = PosStartX - X + 1
                CursoreDisplay.Col = X
            Else
                CursoreDisplay.Col = PosStartX
                CursoreDisplay.DimCol = X - PosStartX + 1
            End If
            ' Caps the size so the rectangle ends at the terminal's last row or column.
            If CursoreDisplay.DimRow >= Terminale.NumRows - CursoreDisplay.Row Then CursoreDisplay.DimRow = Terminale.NumRows - CursoreDisplay.Row
            If CursoreDisplay.DimCol >= Terminale.NumCols - CursoreDisplay.Col Then CursoreDisplay.DimCol = Terminale.NumCols - CursoreDisplay.Col
            AggiornaPosizioneCursore()
        End If
    End Sub

#End Region


    ''' <summary>
    ''' FlgFocusLista records whether the small instruction list has focus; it is set here and
    ''' cleared on LostFocus.
    ''' </summary>
    Private Sub rtbListaIstruzioniSmall_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbListaIstruzioniSmall.GotFocus

        FlgFocusLista = True

    End Sub

    Private Sub rtbListaIstruzioniSmall_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbListaIstruzioniSmall.LostFocus

        FlgFocusLista = False

    End Sub

    Private Sub ListaIstruzioni_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbListaIstruzioni.SelectionChanged, rtbListaIstruzioniSmall.SelectionChanged

    End Sub

End Class
