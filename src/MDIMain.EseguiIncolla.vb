' Pastes the current clipboard content into whichever editor is active, choosing the path from the
' terminal type and SelectView. On a PLC terminal outside programming mode, the text is pasted
' into one of the instruction rich text boxes. In programming mode, the ladder cells held in
' TagliaCopiaIncollaNetwork are laid onto the network or function block at CursoreLadder, growing
' the grid as needed, and the vertical contacts on the pasted block's top and bottom edges are
' then re-evaluated. On TEXT displays, the copied lines overwrite fixed-width page or alarm text
' at CursoreDisplay; on graphic displays, each copied object is added after per-type checks. All
' changes after the gates are bracketed by SalvaUndo(2, True) and SalvaUndo(2, False).
Option Compare Text

Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_Programma
Imports LogicPaint.Funzioni_Utili
Imports LogicPaint.Funzioni_Ladder
Imports LogicPaint.Funzioni_Grafico
Imports LogicPaint.Script_Param

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.IO.Ports
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits KryptonForm


#Region " NETWORK - PROGRAM "

    ''' <summary>
    ''' FlgShiftRows only affects the ladder path: when True, every clipboard row gets a fresh empty
    ''' row inserted at its target, pushing existing rows down; when False, pasted cells overwrite
    ''' the existing ones and rows are added only at the bottom.
    ''' </summary>
    Private Sub EseguiIncolla(ByVal FlgShiftRows As Boolean)

        Dim StringaApp As String
        Dim StringaApp1 As String
        Dim i1 As Integer
        Dim NumRows As Integer
        Dim NumCols As Integer
        Dim i, j, k, l As Integer
        Dim Componente As StrutturaComponente
        Dim Riga As Integer
        Dim FlgTerminato As Boolean
        Dim InsRow As Boolean

        ' These gates return before SalvaUndo(2, True), so a refused paste opens no undo step.
        If Not ModificheAttive(True) Then Exit Sub

        ' A cell of dgvCommLinea being edited in ladder programming view blocks the whole paste,
        ' so the ladder grid is not changed underneath the open edit.
        If dgvCommLinea.IsCurrentCellInEditMode And Terminale.Programmazione And SelectView = 2 Then
            Exit Sub
        End If

        If ControllaAllarmiFissi(True) Then Exit Sub

        ' Starts empty because the text paths append to it, and when the cursor is on row 0 no
        ' prefix is assigned.
        StringaApp = String.Empty

        InsRow = False
        ' Opens the undo step; every exit below this point passes through a matching SalvaUndo(2,
        ' False).
        SalvaUndo(2, True)

        ' View 0 only counts here when not programming and the instruction list has focus, which
        ' routes that case to the small text box below.
        If Terminale.Plc AndAlso (SelectView = 2 OrElse SelectView = 3 OrElse (SelectView = 0 AndAlso Terminale.Programmazione = False AndAlso FlgFocusLista = True)) Then
            ' Outside programming mode, even views 2 and 3 paste plain text, and only when the
            ' clipboard does not hold an image.
            If Terminale.Programmazione = False Then
                If Clipboard.ContainsImage() = False Then
                    If SelectView = 0 And FlgFocusLista Then
                        Me.rtbListaIstruzioniSmall.Paste()
                    Else
                        Me.rtbListaIstruzioni.Paste()
                    End If
                End If
            Else
                NumCols = If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X)
                NumRows = If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)

                ' First pass only validates the whole block against MAX_COLLAPSED_ROWS and
                ' MAX_COLLAPSED_COLUMNS, so a block that would not fit is rejected before any cell
                ' is touched.
                For i = 0 To TagliaCopiaIncollaNetwork.Componenti.Count - 1

                    ' The target row is the clipboard row plus the cursor row: with the cursor on
                    ' row 3, clipboard row 2 lands on row 5, which must not exceed
                    ' MAX_COLLAPSED_ROWS - 1.
                    If i + CursoreLadder.Row > MAX_COLLAPSED_ROWS - 1 Then
                        StringaApp = ResourcesLang(894) & vbNewLine & "Max Num Col.: " & MAX_COLLAPSED_COLUMNS.ToString & vbNewLine & "Max Num Row.: " & MAX_COLLAPSED_ROWS.ToString
                        MessageBox.Show(StringaApp, ResourcesLang(572), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Closes the undo step opened above even though nothing was changed.
                        SalvaUndo(2, False)
                        Exit Sub
                    End If

                    For j = 0 To TagliaCopiaIncollaNetwork.Componenti(i).Count - 1
                        ' Rejects any cell landing past the last allowed column, and also a 4-cell
                        ' instrument whose CasellaFunzione is 1 or 3 when it would sit on or
                        ' beyond both the last allowed column and the last allowed row.
                        If (StrLadder_4_Caselle(TagliaCopiaIncollaNetwork.Componenti(i)(j).Strumento) And (TagliaCopiaIncollaNetwork.Componenti(i)(j).CasellaFunzione = 1 Or TagliaCopiaIncollaNetwork.Componenti(i)(j).CasellaFunzione = 3) And (j + CursoreLadder.Col >= MAX_COLLAPSED_COLUMNS - 1) And (i + CursoreLadder.Row >= MAX_COLLAPSED_ROWS - 1)) OrElse j + CursoreLadder.Col > MAX_COLLAPSED_COLUMNS - 1 Then
                            StringaApp = ResourcesLang(894) & vbNewLine & "Max Num Col.: " & MAX_COLLAPSED_COLUMNS.ToString & vbNewLine & "Max Num Row.: " & MAX_COLLAPSED_ROWS.ToString
                            MessageBox.Show(StringaApp, ResourcesLang(572), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            SalvaUndo(2, False)
                            Exit Sub
                        End If
                    Next
                Next

                ' Second pass writes the cells; InsRow records any structural change so the grid
                ' view is rebuilt only when needed.
                For i = 0 To TagliaCopiaIncollaNetwork.Componenti.Count - 1

                    If FlgShiftRows Then
                        InsRow = True
                        ' Inserted at i + CursoreLadder.Row, so for a 3-row block at cursor row 4,
                        ' empty rows are created at 4, 5 and 6, one per outer iteration.
                        CreaRigaVuotaComponenti(SelectView, i + CursoreLadder.Row, False)
                    End If

                    For j = 0 To TagliaCopiaIncollaNetwork.Componenti(i).Count - 1
                        ' Dimensions are re-read for every cell because the row and column
                        ' creation calls in this loop may have changed them.
                        NumCols = If(SelectView = 2, Network(IdNet).Dimensione_X, FunctionBlock(IdFB).Dimensione_X)
                        NumRows = If(SelectView = 2, Network(IdNet).Dimensione_Y, FunctionBlock(IdFB).Dimensione_Y)
                        ' Appends a single empty row at index NumRows; one is enough because the
                        ' target row grows by one per outer iteration.
                        If (Not FlgShiftRows AndAlso (i + CursoreLadder.Row > NumRows - 1)) Then
                            InsRow = True
                            CreaRigaVuotaComponenti(SelectView, NumRows, False)
                            'aggiungi riga
                        End If

                        ' Likewise appends one empty column at the end whenever the target column
                        ' is past the current width.
                        If j + CursoreLadder.Col > NumCols - 1 Then
                            InsRow = True
                            CreaColonnaVuotaComponenti(NumCols, False)
                        End If

                        If SelectView = 2 Then
                            Componente = Network(IdNet).Componenti(i + CursoreLadder.Row)(j + CursoreLadder.Col)
                        Else
                            Componente = FunctionBlock(IdFB).Componenti(i + CursoreLadder.Row)(j + CursoreLadder.Col)
                        End If

                        ' A 4-cell instrument already at the target is removed first through
                        ' Cancella_4_Caselle, and that also counts as a structural change.
                        If StrLadder_4_Caselle(Componente.Strumento) Then
                            InsRow = True
                            Cancella_4_Caselle(i + CursoreLadder.Row, j + CursoreLadder.Col)
                        End If


                        ' The clipboard cell is copied into the component at the target position.
                        CopiaComponenteLadder(TagliaCopiaIncollaNetwork.Componenti(i)(j), Componente)
                        ' FlgSecondComp stays False for the main copy and is set True only during
                        ' the edge pass below.
                        FlgSecondComp = False

                        'solo un strumento copiato oppure contatti in serie
                        If (TagliaCopiaIncollaNetwork.Componenti(i).Count = 1 AndAlso j = TagliaCopiaIncollaNetwork.Componenti(i).Count - 1) OrElse (TagliaCopiaIncollaNetwork.Componenti(i).Count = 2 AndAlso TagliaCopiaIncollaNetwork.Componenti(i)(0).Strumento = 6) Then
                            ' For a one-cell row, this runs for that cell; for a two-cell row
                            ' whose first instrument is 6, it runs for both cells, j = 0 and j =
                            ' 1.
                            SceltaComponente(Componente, i + CursoreLadder.Row, j + CursoreLadder.Col)
                        End If

                    Next
                Next

                ' Edge pass over the columns of the first clipboard row: pasted top cells with
                ' Contact_Top and bottom cells with Contact_Bottom are passed to SceltaComponente
                ' when nothing on the other side of that edge meets them.
                If TagliaCopiaIncollaNetwork.Componenti.Count > 0 Then
                    FlgSecondComp = True
                    'copia seconda riga componenti e collega prima riga con la seconda tramite cotto vert
                    For j = 0 To TagliaCopiaIncollaNetwork.Componenti(0).Count - 1
                        If SelectView = 2 Then
                            ' Below row 0, a top contact counts only if the cell above lacks
                            ' Contact_Bottom; on row 0 there is no cell above, so any top contact
                            ' counts.
                            If CursoreLadder.Row > 0 Then
                                If Network(IdNet).Componenti(CursoreLadder.Row)(j + CursoreLadder.Col).Contact_Top AndAlso Not Network(IdNet).Componenti(CursoreLadder.Row - 1)(j + CursoreLadder.Col).Contact_Bottom Then
                                    SceltaComponente(Network(IdNet).Componenti(CursoreLadder.Row)(j + CursoreLadder.Col), CursoreLadder.Row, j + CursoreLadder.Col)
                                End If
                            Else
                                If Network(IdNet).Componenti(CursoreLadder.Row)(j + CursoreLadder.Col).Contact_Top Then
                                    SceltaComponente(Network(IdNet).Componenti(CursoreLadder.Row)(j + CursoreLadder.Col), CursoreLadder.Row, j + CursoreLadder.Col)
                                End If
                            End If

                            ' The last pasted row is CursoreLadder.Row + Count - 1; with the
                            ' cursor on row 2 and 3 clipboard rows, that is row 4, checked against
                            ' row 5 when row 5 exists.
                            If CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1 < Network(IdNet).Dimensione_Y - 1 Then
                                If Network(IdNet).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1)(j + CursoreLadder.Col).Contact_Bottom AndAlso Not Network(IdNet).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count)(j + CursoreLadder.Col).Contact_Top Then
                                    SceltaComponente(Network(IdNet).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1)(j + CursoreLadder.Col), CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1, j + CursoreLadder.Col)
                                End If
                            Else
                                If Network(IdNet).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1)(j + CursoreLadder.Col).Contact_Bottom Then
                                    SceltaComponente(Network(IdNet).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1)(j + CursoreLadder.Col), CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1, j + CursoreLadder.Col)
                                End If
                            End If
                        Else 'caso functionblock
                            If CursoreLadder.Row > 0 Then
                                If FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(j + CursoreLadder.Col).Contact_Top AndAlso Not FunctionBlock(IdFB).Componenti(CursoreLadder.Row - 1)(j + CursoreLadder.Col).Contact_Bottom Then
                                    SceltaComponente(FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(j + CursoreLadder.Col), CursoreLadder.Row, j + CursoreLadder.Col)
                                End If
                            Else
                                If FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(j + CursoreLadder.Col).Contact_Top Then
                                    SceltaComponente(FunctionBlock(IdFB).Componenti(CursoreLadder.Row)(j + CursoreLadder.Col), CursoreLadder.Row, j + CursoreLadder.Col)
                                End If

                            End If

                            If CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1 < FunctionBlock(IdFB).Dimensione_Y - 1 Then
                                If FunctionBlock(IdFB).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1)(j + CursoreLadder.Col).Contact_Bottom AndAlso Not FunctionBlock(IdFB).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count)(j + CursoreLadder.Col).Contact_Top Then
                                    SceltaComponente(FunctionBlock(IdFB).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1)(j + CursoreLadder.Col), CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1, j + CursoreLadder.Col)
                                End If
                            Else
                                If FunctionBlock(IdFB).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1)(j + CursoreLadder.Col).Contact_Bottom Then
                                    SceltaComponente(FunctionBlock(IdFB).Componenti(CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1)(j + CursoreLadder.Col), CursoreLadder.Row + TagliaCopiaIncollaNetwork.Componenti.Count - 1, j + CursoreLadder.Col)
                                End If
                            End If
                        End If
                    Next
                    ' Reset so later SceltaComponente calls run with the flag False again.
                    FlgSecondComp = False
                End If

                ' Rebuilds the grid view only after rows or columns were added or a 4-cell
                ' instrument was cleared.
                If InsRow Then
                    AggiornaDataGridViewNetwork(True)
                End If

                RefreshNetVisibile()
                ' The selection handler is invoked directly so selection-dependent state reflects
                ' the pasted cells.
                Network_SelectionChanged(dgvNetwork, New EventArgs())

                dgvNetwork.Focus()
            End If
        Else
            If Terminale.Display = "TEXT" Then
                'Paste Variabili Pagina
                If SelectView = 0 And TagliaCopiaIncollaText.Variabili.Count > 0 Then

                    If ControllaSpazioNecessarioVariabile(TagliaCopiaIncollaText.Variabili(0).IdVar, -1, -1) Then
                        'aggiungi variabile pagina
                        PaginaText(IdPag).Variabili.Add(New StrutturaVariabilePagina)
                        i = PaginaText(IdPag).Variabili.Count - 1
                        PaginaText(IdPag).Variabili(i).IdVar = TagliaCopiaIncollaText.Variabili(0).IdVar
                        PaginaText(IdPag).Variabili(i).Riga = CursoreDisplay.Row
                        PaginaText(IdPag).Variabili(i).Colonna = CursoreDisplay.Col
                    Else
                        MessageBox.Show(ResourcesLang(572) & " !", ResourcesLang(264), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                ElseIf SelectView = 0 Then
                    ' Page text is one string per language holding rows of Terminale.NumCols
                    ' characters back to back, so row r starts at index r * NumCols; everything
                    ' before the cursor row is kept as is.
                    If CursoreDisplay.Row > 0 Then
                        'aggiungi tutte le stringhe prima di riga cursore
                        StringaApp = PaginaText(IdPag).Testo(SelLang).Substring(0, CursoreDisplay.Row * Terminale.NumCols)
                    End If

                    For i = CursoreDisplay.Row To (CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count - 1)

                        ' Clipboard lines that would fall below the last display row are dropped.
                        If i >= Terminale.NumRows Then Exit For

                        StringaApp1 = PaginaText(IdPag).Testo(SelLang).Substring(i * Terminale.NumCols, Terminale.NumCols)

                        ' With NumCols 20, cursor column 15 and the 10-character line HELLOWORLD,
                        ' 15 + 10 > 20, so the row keeps its first 15 characters plus the first 5
                        ' pasted ones, HELLO.
                        If CursoreDisplay.Col + TagliaCopiaIncollaText.Testo(i - CursoreDisplay.Row).Length > Terminale.NumCols Then
                            'cut stringa troppo lunga
                            StringaApp1 = StringaApp1.Substring(0, CursoreDisplay.Col) & TagliaCopiaIncollaText.Testo(i - CursoreDisplay.Row).Substring(0, Terminale.NumCols - CursoreDisplay.Col)
                        Else
                            ' A line that fits replaces exactly its own length: for ABC at column
                            ' 15 the row is 15 kept characters, ABC, then the original characters
                            ' from index 18, still 20 in total.
                            StringaApp1 = StringaApp1.Substring(0, CursoreDisplay.Col) & TagliaCopiaIncollaText.Testo(i - CursoreDisplay.Row) & StringaApp1.Substring(CursoreDisplay.Col + TagliaCopiaIncollaText.Testo(i - CursoreDisplay.Row).Length)
                        End If
                        StringaApp &= StringaApp1

                    Next

                    'aggiungi tutte le stringhe dopo cursore
                    If CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count < Terminale.NumRows Then
                        StringaApp &= PaginaText(IdPag).Testo(SelLang).Substring((CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count) * Terminale.NumCols)
                    End If

                    PaginaText(IdPag).Testo(SelLang) = StringaApp

                ElseIf SelectView = 1 Then
                    ' Same overwrite for the selected alarm text in the selected language, under
                    ' the same fixed-width row layout.
                    If CursoreDisplay.Row > 0 Then
                        'aggiungi tutte le stringhe prima di riga cursore
                        StringaApp = AllarmeText(IdAlr).Testo(SelLang).Substring(0, CursoreDisplay.Row * Terminale.NumCols)
                    End If

                    For i = CursoreDisplay.Row To (CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count - 1)

                        If i >= Terminale.NumRows Then Exit For

                        StringaApp1 = AllarmeText(IdAlr).Testo(SelLang).Substring(i * Terminale.NumCols, Terminale.NumCols)

                        If CursoreDisplay.Col + TagliaCopiaIncollaText.Testo(i - CursoreDisplay.Row).Length > Terminale.NumCols Then
                            'cut stringa troppo lunga
                            StringaApp1 = StringaApp1.Substring(0, CursoreDisplay.Col) & TagliaCopiaIncollaText.Testo(i - CursoreDisplay.Row).Substring(0, Terminale.NumCols - CursoreDisplay.Col)
                        Else
                            StringaApp1 = StringaApp1.Substring(0, CursoreDisplay.Col) & TagliaCopiaIncollaText.Testo(i - CursoreDisplay.Row) & StringaApp1.Substring(CursoreDisplay.Col + TagliaCopiaIncollaText.Testo(i - CursoreDisplay.Row).Length)
                        End If
                        StringaApp &= StringaApp1

                    Next

                    'aggiungi tutte le stringhe dopo cursore
                    If CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count < Terminale.NumRows Then
                        StringaApp &= AllarmeText(IdAlr).Testo(SelLang).Substring((CursoreDisplay.Row + TagliaCopiaIncollaText.Testo.Count) * Terminale.NumCols)
                    End If

                    AllarmeText(IdAlr).Testo(SelLang) = StringaApp
                End If

            Else

                ' Graphic display: each copied object is checked on its own, so a rejected object
                ' does not stop the ones after it.
                For i = 0 To TagliaCopiaIncollaOggetti.Count - 1

                    ' On a page, at most one ALTEZZA_BAR object is accepted; an existing one
                    ' causes a warning and skips this copy.
                    If TagliaCopiaIncollaOggetti(i).Tipo = ALTEZZA_BAR AndAlso SelectView = 0 Then
                        'se oggetto grafico altezza bar
                        'verifica se esiste già un altezza bar 
                        FlgTerminato = False
                        For l = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                            If PaginaGraph(IdPag).Oggetto(l).Tipo = ALTEZZA_BAR Then
                                MessageBox.Show(ResourcesLang(592), ResourcesLang(591), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                FlgTerminato = True
                                Exit For
                            End If
                        Next
                        If Not FlgTerminato Then
                            IncollaOggettoGrafico(AggiungiNuovoOggetto(), i)
                        End If

                    ElseIf TagliaCopiaIncollaOggetti(i).Tipo = 22 AndAlso SelectView = 0 Then
                        'se oggetto grafico strumento zoom
                        'verifica se esiste già un  strumento zoom
                        FlgTerminato = False
                        For l = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                            If PaginaGraph(IdPag).Oggetto(l).Tipo = 22 Then
                                MessageBox.Show(ResourcesLang(1293), ResourcesLang(1295), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                FlgTerminato = True
                                Exit For
                            End If
                        Next
                        If Not FlgTerminato Then
                            IncollaOggettoGrafico(AggiungiNuovoOggetto(), i)
                        End If

                    ElseIf SelectView = 1 Then
                        Select Case TagliaCopiaIncollaOggetti(i).Tipo
                            ' Types 11 and 13 to 22 are refused in view 1 with a warning naming
                            ' the tool.
                            Case 11, 13 To 22
                                MessageBox.Show(ResourcesLang(904) & " " & NomiTools(TagliaCopiaIncollaOggetti(i).Tipo), ResourcesLang(DISTANCE), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Case Else
                                Dim FlgOfs As Boolean = False
                                With TagliaCopiaIncollaOggetti(i)
                                    ' For type 3, Width and Height are compared as coordinates of
                                    ' a second point, so the span from Min to Max on each axis
                                    ' must lie inside the area.
                                    If .Tipo = 3 Then

                                        If Min(.X, .Width) < Terminale.AreaDisponibile(0) * Terminale.Griglia_X Or Max(.X, .Width) > Terminale.AreaDisponibile(2) * Terminale.Griglia_X Or
                                            Min(.Y, .Height) < Terminale.AreaDisponibile(1) * Terminale.Griglia_Y Or Max(.Y, .Height) > Terminale.AreaDisponibile(3) * Terminale.Griglia_Y Then
                                            FlgOfs = True
                                        End If
                                    Else
                                        ' The area limits are AreaDisponibile grid units times the
                                        ' grid step: with AreaDisponibile(2) = 30 and Griglia_X =
                                        ' 8 the right limit is 240, so X = 200 with Width = 50
                                        ' reaches 250 and is refused.
                                        If .X < Terminale.AreaDisponibile(0) * Terminale.Griglia_X Or .X + .Width > Terminale.AreaDisponibile(2) * Terminale.Griglia_X Or
                                            .Y < Terminale.AreaDisponibile(1) * Terminale.Griglia_Y Or .Y + .Height > Terminale.AreaDisponibile(3) * Terminale.Griglia_Y Then

                                            FlgOfs = True
                                        End If
                                    End If
                                End With

                                If FlgOfs Then
                                    MessageBox.Show(ResourcesLang(904) & " " & NomiTools(TagliaCopiaIncollaOggetti(i).Tipo), ResourcesLang(DISTANCE), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Else
                                    IncollaOggettoGrafico(AggiungiNuovoOggetto(), i)
                                End If
                        End Select
                    Else
                        Dim FlgOK_Var As Boolean = True
                        Select Case TagliaCopiaIncollaOggetti(i).Tipo
                            ' These types are pasted only if ControllaNumeroVariabiliPagina allows
                            ' one more page variable; all other types skip that check.
                            Case 11, 13, 14, 15, 16, 18, 19, 21
                                'verifica numero variabili Pagina
                                FlgOK_Var = ControllaNumeroVariabiliPagina()
                            Case Else
                                'no controllo num var. pagina
                                FlgOK_Var = True
                        End Select

                        If FlgOK_Var Then
                            IncollaOggettoGrafico(AggiungiNuovoOggetto(), i)
                        End If
                    End If

                Next
            End If

            'Aggiorna Display
            AggiornaDisplay()
        End If

        ' Closes the undo step for every path that got past the opening gates, including the plain
        ' text paste.
        SalvaUndo(2, False)

    End Sub


#End Region


End Class
