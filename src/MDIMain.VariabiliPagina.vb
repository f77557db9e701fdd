' Keeps the page-variables list view in step with the page being edited, lets the user reorder
' variables from it, and also handles three debugger-panel buttons. AggiornaElencoVariabiliPagina
' rebuilds the list either from the text page's variable list or from the graphic page's
' variable-type objects. The selection handler then moves the text cursor or the graphic selection
' to match the chosen row. The up/down buttons reorder the page data and then refresh the view.
' The shared FlgVarPagina flag makes selection events raised during a rebuild or a move return at
' once. The Tomato back colour marks the current row, and the move buttons use it to find that row
' when nothing is selected.
Option Compare Text
Option Strict On

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' SelectItem -1 selects no row; any other value is compared with n, which is the variable
    ''' index on a text page but the object index in Oggetto on a graphic page, so callers must pass
    ''' the matching kind of index.
    ''' </summary>
    Public Sub AggiornaElencoVariabiliPagina(ByVal SelectItem As Integer)
        Try

            ' Re-entrancy guard: setting Selected further down raises SelectedIndexChanged, which
            ' checks this same flag and returns, so the cursor or graphics are not moved
            ' mid-rebuild.
            If FlgVarPagina Then Exit Sub
            FlgVarPagina = True

            ' Only SelectView 0 lists page variables; any other view just hides the variables
            ' button below.
            If SelectView = 0 Then

                Dim nIdFor As Integer

                nIdFor = 0
                btnSpecVarPagina.Visible = True
                lwVarPagina.Items.Clear()

                ' Option Compare Text makes this and the other string equality tests here
                ' case-insensitive.
                If Terminale.Display = "TEXT" Then

                    KryptonSplitContainerVarPag.SplitterDistance = 135

                    ' Each row has 14 subitems: index, name, type, address, symbol, sigla, min,
                    ' max, size, integer digits, decimal digits, font size (fixed "D11" on text
                    ' pages), row and column; subitems 12 and 13 are parsed back by the selection
                    ' handler.
                    For n As Integer = 0 To PaginaText(IdPag).Variabili.Count - 1

                        Dim ele() As String
                        Dim aItem As ListViewItem
                        Dim strSimbol As String
                        Dim strSigla As String

                        With ElencoVariabili(PaginaText(IdPag).Variabili(n).IdVar)

                            strSimbol = String.Empty
                            ' The symbolic name comes from ElencoOperandi only when the address is
                            ' a key of IdOperandi; otherwise the column stays blank.
                            If IdOperandi.ContainsKey(.IndirizzoVar) Then
                                strSimbol = ElencoOperandi(IdOperandi(.IndirizzoVar)).Simbolico
                            End If

                            ' Stays "x" unless the ladder is interpreted and an external variable
                            ' matches; the first match wins, e.g. Nome "P1" with DataDest "10"
                            ' matches address "DATA" & Separatore & "10" and gives "P1:10".
                            strSigla = "x"
                            If Terminale.LadderInterpretato Then
                                For nSig As Integer = 0 To VariabiliEsterne.Count - 1
                                    If ("DATA" & Separatore & VariabiliEsterne(nSig).DataDest) = .IndirizzoVar Then
                                        strSigla = VariabiliEsterne(nSig).Nome & ":" & VariabiliEsterne(nSig).DataDest
                                        Exit For
                                    End If
                                Next
                            End If

                            ' Date, time and day-of-week variables show "Internal" with no symbol
                            ' instead of their address, though the sigla is still looked up by
                            ' address.
                            If .TipoVar = "DATE" Or .TipoVar = "TIME" Or .TipoVar = "DOW" Then
                                ele = New String() {n.ToString, .Nome, .TipoVar, "Internal", String.Empty, strSigla, .Minimo, _
                                    .Massimo, .Dimensione, .CifreIntere, .CifreDecimali, "D11", PaginaText(IdPag).Variabili(n).Riga.ToString, PaginaText(IdPag).Variabili(n).Colonna.ToString}
                                aItem = New ListViewItem(ele)
                            Else
                                ele = New String() {n.ToString, .Nome, .TipoVar, .IndirizzoVar, strSimbol, strSigla, .Minimo, _
                                    .Massimo, .Dimensione, .CifreIntere, .CifreDecimali, "D11", PaginaText(IdPag).Variabili(n).Riga.ToString, PaginaText(IdPag).Variabili(n).Colonna.ToString}
                                aItem = New ListViewItem(ele)
                            End If

                        End With

                        lwVarPagina.Items.Add(aItem)
                        nIdFor += 1

                        If SelectItem >= 0 AndAlso SelectItem = CInt(n) Then lwVarPagina.Items(lwVarPagina.Items.Count - 1).Selected = True

                    Next

                Else

                    KryptonSplitContainerVarPag.SplitterDistance = 135

                    ' Only objects of the listed variable types get a row, so row index and object
                    ' index differ; the first column keeps the object index, and the double-click,
                    ' selection and move handlers parse it back from the item text.
                    For n As Integer = 0 To PaginaGraph(IdPag).Oggetto.Count - 1

                        Select Case PaginaGraph(IdPag).Oggetto(n).Tipo

                            Case TipoOggetto.VAR_BLINK, TipoOggetto.VAR_NUM, TipoOggetto.VAR_ROTATE, _
                                TipoOggetto.VAR_BMP, TipoOggetto.VAR_LINE, TipoOggetto.VAR_PROGR, TipoOggetto.VAR_TXTIN, _
                                TipoOggetto.VAR_BMPSEQ

                                Dim ele() As String
                                Dim aItem As ListViewItem
                                Dim ObjSel As StrutturaVariabile
                                Dim strSimbol As String
                                Dim strSigla As String

                                ObjSel = ElencoVariabili(PaginaGraph(IdPag).Oggetto(n).IdVar)

                                strSimbol = String.Empty
                                If IdOperandi.ContainsKey(ObjSel.IndirizzoVar) Then
                                    strSimbol = ElencoOperandi(IdOperandi(ObjSel.IndirizzoVar)).Simbolico
                                End If

                                strSigla = "x"
                                If Terminale.LadderInterpretato Then
                                    For nSig As Integer = 0 To VariabiliEsterne.Count - 1
                                        If ("DATA" & Separatore & VariabiliEsterne(nSig).DataDest) = ObjSel.IndirizzoVar Then
                                            strSigla = VariabiliEsterne(nSig).Nome & ":" & VariabiliEsterne(nSig).DataDest
                                            Exit For
                                        End If
                                    Next
                                End If

                                If ObjSel.TipoVar = "DATE" Or ObjSel.TipoVar = "TIME" Or ObjSel.TipoVar = "DOW" Then
                                    ele = New String() {n.ToString, ObjSel.Nome, ObjSel.TipoVar, "Internal", String.Empty, strSigla, ObjSel.Minimo, _
                                        ObjSel.Massimo, ObjSel.Dimensione, ObjSel.CifreIntere, ObjSel.CifreDecimali, PaginaGraph(IdPag).Oggetto(n).Grandezza, _
                                        PaginaGraph(IdPag).Oggetto(n).X.ToString, PaginaGraph(IdPag).Oggetto(n).Y.ToString}
                                    aItem = New ListViewItem(ele)
                                Else
                                    ele = New String() {n.ToString, ObjSel.Nome, ObjSel.TipoVar, ObjSel.IndirizzoVar, strSimbol, strSigla, ObjSel.Minimo, _
                                        ObjSel.Massimo, ObjSel.Dimensione, ObjSel.CifreIntere, ObjSel.CifreDecimali, PaginaGraph(IdPag).Oggetto(n).Grandezza, _
                                        PaginaGraph(IdPag).Oggetto(n).X.ToString, PaginaGraph(IdPag).Oggetto(n).Y.ToString}
                                    aItem = New ListViewItem(ele)
                                End If

                                lwVarPagina.Items.Add(aItem)
                                nIdFor += 1

                                ' SelectItem is matched against the object index n here, not
                                ' against the row position.
                                If SelectItem >= 0 AndAlso SelectItem = CInt(n) Then lwVarPagina.Items(lwVarPagina.Items.Count - 1).Selected = True

                        End Select

                    Next

                End If

                ' With zero or one row, or no selection, neither move is possible, so both buttons
                ' are disabled.
                If lwVarPagina.Items.Count <= 1 OrElse lwVarPagina.SelectedItems.Count <= 0 Then

                    'la scheda variabili risulta vuota
                    btnVarUP.Enabled = False
                    btnVarDOWN.Enabled = False

                Else

                    btnVarUP.Enabled = (lwVarPagina.SelectedItems.Item(0).Index > 0)
                    btnVarDOWN.Enabled = (lwVarPagina.SelectedItems.Item(0).Index < lwVarPagina.Items.Count - 1)

                    ' Rows are freshly created, so only the selected one gets the Tomato marker;
                    ' it is scrolled to the top only when the vertical splitter has no fixed
                    ' panel.
                    For Each k In lwVarPagina.SelectedItems
                        Dim I As ListViewItem = CType(k, ListViewItem)
                        I.BackColor = Color.Tomato
                        If MainSplitContainerVertical.FixedPanel = FixedPanel.None And lwVarPagina.TopItem IsNot Nothing Then lwVarPagina.TopItem = I
                    Next

                End If

                ' nIdFor counts the rows added; if none were added and the variables panel is the
                ' one showing, the debugger panel is switched in before the button is hidden.
                If nIdFor = 0 Then
                    If btnSpecVarPagina.Checked = ButtonCheckState.Checked Then btnSpecDebugger_Click(New System.Object, New System.EventArgs)
                    btnSpecVarPagina.Visible = False
                End If

            Else

                If btnSpecVarPagina.Checked = ButtonCheckState.Checked Then btnSpecDebugger_Click(New System.Object, New System.EventArgs)
                btnSpecVarPagina.Visible = False

            End If

            ' The flag is cleared on both the normal and the error path; otherwise every later
            ' rebuild and selection change would return immediately.
            FlgVarPagina = False

        Catch ex As Exception

            FlgVarPagina = False
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub lwVarPagina_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lwVarPagina.MouseDoubleClick

        If e.Button = MouseButtons.Left Then

            ' A double click with no selected row does nothing.
            If lwVarPagina.Items.Count > 0 And lwVarPagina.SelectedItems.Count > 0 Then

                'se testo
                If Terminale.Display = "TEXT" Then

                    lblCursorePagine_MouseClick(sender, e)

                Else

                    Array.Resize(OggettiSelezionati, 1)
                    OggettiSelezionati(0) = CInt(lwVarPagina.SelectedItems.Item(0).Text)
                    ' The row's object index is read from the alarm page instead when SelectView
                    ' is not 0.
                    SelObj = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
                    ApriSelObjDoppioClick(SelObj.IdObj)

                End If

            End If

        End If

    End Sub

    Private Sub lwVarPagina_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lwVarPagina.SelectedIndexChanged
        ' Returns while a rebuild or move holds the flag, and when the change leaves no row
        ' selected.
        If FlgVarPagina Or lwVarPagina.SelectedItems.Count <= 0 Then Exit Sub

        FlgVarPagina = True
        ' Repaints every row, Tomato for the chosen one and LightGray for the rest.
        EvidenziaItemSelezionato(lwVarPagina.SelectedItems.Item(0).Index)

        If Terminale.Display = "TEXT" Then

            If lwVarPagina.Items.Count <= 1 OrElse lwVarPagina.SelectedItems.Count <= 0 Then

                'la scheda variabili risulta vuota
                btnVarUP.Enabled = False
                btnVarDOWN.Enabled = False

            Else

                btnVarUP.Enabled = (lwVarPagina.SelectedItems.Item(0).Index > 0)
                btnVarDOWN.Enabled = (lwVarPagina.SelectedItems.Item(0).Index < lwVarPagina.Items.Count - 1)

            End If

            If lwVarPagina.Items.Count > 0 And lwVarPagina.SelectedItems.Count > 0 Then
                ' Subitems 12 and 13 are the row and column stored when the list was built.
                CursoreDisplay.Row = CInt(lwVarPagina.SelectedItems.Item(0).SubItems(12).Text)
                CursoreDisplay.Col = CInt(lwVarPagina.SelectedItems.Item(0).SubItems(13).Text)
                AggiornaPosizioneCursore()
                lwVarPagina.Focus()
            End If

        Else

            'se illimitato o se elenco tasti vuoto
            If Terminale.Key.Count = 0 OrElse lwVarPagina.Items.Count <= 1 OrElse lwVarPagina.SelectedItems.Count <= 0 Then

                'la scheda variabili risulta vuota
                btnVarUP.Enabled = False
                btnVarDOWN.Enabled = False

            Else

                btnVarUP.Enabled = (lwVarPagina.SelectedItems.Item(0).Index > 0)
                btnVarDOWN.Enabled = (lwVarPagina.SelectedItems.Item(0).Index < lwVarPagina.Items.Count - 1)

            End If

            If lwVarPagina.Items.Count > 0 And lwVarPagina.SelectedItems.Count > 0 Then
                Array.Resize(OggettiSelezionati, 1)
                ' The object index comes from the item text, because the row position counts only
                ' variable-type objects.
                OggettiSelezionati(0) = CInt(lwVarPagina.SelectedItems.Item(0).Text)
                AggiornaGrafica()
                lwVarPagina.Focus()
            End If

        End If
        FlgVarPagina = False
    End Sub

    ''' <summary>
    ''' Moves the current variable one place earlier: a swap of adjacent entries on text pages, and
    ''' on graphic pages a shift of the object back past the preceding listed object.
    ''' </summary>
    Private Sub btnVarUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarUP.Click

        ' The move is bracketed by SalvaUndo calls with True before it and False after it.
        Funzioni_Programma.SalvaUndo(2, True)

        Dim nItem As Integer = -1
        ' When the list has lost its selection, the Tomato-marked row is used instead; nItem stays
        ' -1 if none is marked.
        If lwVarPagina.SelectedItems.Count <= 0 Then
            For Each k In lwVarPagina.Items
                Dim I As ListViewItem = CType(k, ListViewItem)
                If I.BackColor = Color.Tomato Then
                    nItem = I.Index
                    Exit For
                End If
            Next
        Else
            nItem = lwVarPagina.SelectedItems.Item(0).Index
        End If

        ' The first row (index 0) cannot move up, and -1 also fails this test.
        If nItem > 0 Then

            'se testo
            If Terminale.Display.ToUpper = "TEXT" Then

                ' Swaps two adjacent entries, e.g. nItem 3 swaps variables 2 and 3, then the list
                ' is rebuilt with the moved variable selected at 2.
                PaginaText(IdPag).Variabili.Reverse(nItem - 1, 2)
                AggiornaElencoVariabiliPagina(nItem - 1)

            Else

                Dim VarSel As Integer = lwVarPagina.Items(nItem).Index
                ' The clipboard list TagliaCopiaIncollaOggetti is reused as scratch space below,
                ' so its current contents are pasted into Copy first and restored afterwards.
                Dim Copy As New List(Of StrutturaOggetto)
                Copy.Clear()
                For n As Integer = 0 To TagliaCopiaIncollaOggetti.Count - 1
                    Copy.Add(New StrutturaOggetto)
                    IncollaOggettoGrafico(Copy(n), n)
                Next

                ' Each pass swaps objects n and n+1 and fixes both IdObj values, stepping the
                ' object backwards; it stops once the object just passed has a Tipo for which
                ' ToolsVariabili is True. E.g. [VAR_NUM, rect, VAR_BLINK] with VAR_BLINK chosen:
                ' n=1 gives [VAR_NUM, VAR_BLINK, rect], then n=0 gives [VAR_BLINK, VAR_NUM, rect]
                ' and stops.
                For n As Integer = CInt(lwVarPagina.Items(nItem).Text) - 1 To 0 Step -1
                    'siccome il primo elemento nella lista è il secondo della pagina, lavoro come se avessi n-1
                    TagliaCopiaIncollaOggetti.Clear()
                    CopiaOggettoGrafico(PaginaGraph(IdPag).Oggetto(n + 1))
                    PaginaGraph(IdPag).Oggetto.RemoveAt(n + 1)
                    With PaginaGraph(IdPag).Oggetto(n)
                        .IdObj += 1
                    End With
                    PaginaGraph(IdPag).Oggetto.Insert(n, TagliaCopiaIncollaOggetti(0))
                    PaginaGraph(IdPag).Oggetto(n).IdObj = n
                    If ToolsVariabili(PaginaGraph(IdPag).Oggetto(n + 1).Tipo) = True Then
                        Exit For
                    End If
                Next

                Array.Resize(OggettiSelezionati, 1)
                ' After the shift the object sits at the old index of the previous row's object,
                ' which is that row's text.
                OggettiSelezionati(0) = CInt(lwVarPagina.Items(VarSel - 1).Text)
                AggiornaGrafica()
                ' Restores the clipboard contents saved in Copy.
                TagliaCopiaIncollaOggetti.Clear()
                For n As Integer = 0 To Copy.Count - 1
                    CopiaOggettoGrafico(Copy(n))
                Next

                ' Highlights the row one above the previous selection.
                EvidenziaItemSelezionato(VarSel - 1)

            End If

        End If

        lwVarPagina.Focus()

        Funzioni_Programma.SalvaUndo(2, False)

    End Sub

    ''' <summary>
    ''' Mirror of btnVarUP_Click: moves the current variable one place later.
    ''' </summary>
    Private Sub btnVarDOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarDOWN.Click

        Funzioni_Programma.SalvaUndo(2, True)

        Dim nItem As Integer = -1
        If lwVarPagina.SelectedItems.Count <= 0 Then
            For Each k In lwVarPagina.Items
                Dim I As ListViewItem = CType(k, ListViewItem)
                If I.BackColor = Color.Tomato Then
                    nItem = I.Index
                    Exit For
                End If
            Next
        Else
            nItem = lwVarPagina.SelectedItems.Item(0).Index
        End If

        ' The last row cannot move down; this guard also ensures a later listed object exists.
        If nItem >= 0 AndAlso nItem < lwVarPagina.Items.Count - 1 Then

            'se testo
            If Terminale.Display.ToUpper = "TEXT" Then

                ' E.g. nItem 2 swaps variables 2 and 3, then the list is rebuilt selecting 3.
                PaginaText(IdPag).Variabili.Reverse(nItem, 2)
                AggiornaElencoVariabiliPagina(nItem + 1)

            Else

                Dim VarSel As Integer = lwVarPagina.Items(nItem).Index
                Dim Copy As New List(Of StrutturaOggetto)
                Copy.Clear()
                For n As Integer = 0 To TagliaCopiaIncollaOggetti.Count - 1
                    Copy.Add(New StrutturaOggetto)
                    IncollaOggettoGrafico(Copy(n), n)
                Next

                ' Each pass takes the moving object at n-1, re-inserts it at n and decrements the
                ' IdObj of the object it passes; it stops once that passed object's Tipo is True
                ' in ToolsVariabili. E.g. [VAR_NUM, rect, VAR_BLINK] with VAR_NUM chosen ends as
                ' [rect, VAR_BLINK, VAR_NUM].
                For n As Integer = CInt(lwVarPagina.Items(nItem).Text) + 1 To PaginaGraph(IdPag).Oggetto.Count
                    'siccome il primo elemento nella lista è il secondo della pagina, lavoro come se avessi n-1
                    TagliaCopiaIncollaOggetti.Clear()
                    CopiaOggettoGrafico(PaginaGraph(IdPag).Oggetto(n - 1))
                    PaginaGraph(IdPag).Oggetto.RemoveAt(n - 1)
                    With PaginaGraph(IdPag).Oggetto(n - 1)
                        .IdObj -= 1
                    End With
                    PaginaGraph(IdPag).Oggetto.Insert(n, TagliaCopiaIncollaOggetti(0))
                    PaginaGraph(IdPag).Oggetto(n).IdObj = n
                    If ToolsVariabili(PaginaGraph(IdPag).Oggetto(n - 1).Tipo) = True Then
                        Exit For
                    End If
                Next

                Array.Resize(OggettiSelezionati, 1)
                ' The moved object now sits at the old index of the next row's object.
                OggettiSelezionati(0) = CInt(lwVarPagina.Items(VarSel + 1).Text)
                AggiornaGrafica()
                TagliaCopiaIncollaOggetti.Clear()
                For n As Integer = 0 To Copy.Count - 1
                    CopiaOggettoGrafico(Copy(n))
                Next

                EvidenziaItemSelezionato(VarSel + 1)

            End If

        End If

        lwVarPagina.Focus()

        Funzioni_Programma.SalvaUndo(2, False)

    End Sub

    ''' <summary>
    ''' Gives the row at IdItem the Tomato marker and every other row LightGray; with no selection
    ''' at all, every row turns LightGray.
    ''' </summary>
    Private Sub EvidenziaItemSelezionato(ByVal IdItem As Integer)

        For Each V In lwVarPagina.Items

            Dim Item As ListViewItem = CType(V, ListViewItem)

            If lwVarPagina.SelectedItems.Count > 0 AndAlso Item.Index = IdItem Then
                Item.BackColor = Color.Tomato
            Else
                Item.BackColor = Color.LightGray
            End If

        Next

    End Sub

    Private Sub btnAggiungiDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiDebug.Click

        ' Adds a debug variable through frmDebug, then refreshes the grid with -1 as the selection
        ' argument.
        frmDebug.AggiungiVarDebug()
        AggiornaElencoDebug(dgvDebugger, -1)

    End Sub

    Private Sub btnCancellaDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancellaDebug.Click

        ' Remembers whether the debugger was running, so it can be restarted only in that case
        ' after the deletion.
        Dim FlgDeb As Boolean = FlgStartDebug
        SpegniDebugger(True)

        frmDebug.CancellaVarDebug(dgvDebugger)

        If FlgDeb = True Then AccendiDebugger()

    End Sub

    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        ' Opens frmDebug modally; this handler resumes only after the dialog closes.
        frmDebug.ShowDialog()
    End Sub

End Class
