' Implements find and replace for the editor: CercaElemento walks the areas in a fixed order,
' first the text or graphic pages, then the alarms, then either the ladder networks or the
' instruction text box, and it hands the page and alarm part to Ricerca. Every match increments
' the shared counter IdTrova from zero. In show mode (FlgShowFind) the match whose number equals
' CntTrova is selected, optionally replaced and displayed, and the search stops there; in count
' mode each match adds one to TotTrovati instead. CheckSettings is the matching rule for every
' field except the text box, and it applies the case and whole-word check boxes. FlgSostTutto
' skips the navigation and redraw steps so a replacement leaves the view alone, and
' FlgStopSostituisci is set when the user cancels after a rejected replacement.
Option Compare Text

Imports Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Runs one pass over every area enabled by cmbCerca. Show mode stops at match number CntTrova,
    ''' counted from zero, and returns without a message; reaching the end means there is no such
    ''' match, so the not-found message is shown. Count mode never stops early and adds the number
    ''' of matches to TotTrovati, which it does not reset itself. FlgSostituisci only has effect in
    ''' show mode, on the target match.
    ''' </summary>
    Public Sub CercaElemento(ByVal FlgShowFind As Boolean, ByVal FlgSostituisci As Boolean)
        ' These two are used only to save the text box selection in count mode; as assigned below,
        ' SelLen holds the start and PosStart the length.
        Dim PosStart As Integer
        Dim SelLen As Integer

        ' Reset so that matches are numbered from zero in the same order on every call, which is
        ' the numbering CntTrova refers to.
        Variabili_Costanti.IdTrova = 0

        ' A search text shorter than MIN_LEN_TROVA ends the call at once, with no counting, no
        ' search and no not-found message.
        If txtTrova.Text.Length < MIN_LEN_TROVA Then
            Exit Sub
        End If

        ' With Display "NONE" there are no pages or alarms to search; under Option Compare Text
        ' this comparison ignores case.
        If Variabili_Costanti.Terminale.Display <> "NONE" Then
            '1. Controllo nella lista delle pagine
            If cmbCerca.SelectedIndex = 0 Or cmbCerca.SelectedIndex = 1 Then
                ' Scope index 0 means all areas and 1 means pages only; the page count comes from
                ' the text or graphic list according to the display type, the same list Ricerca
                ' reads.
                Dim PosMax As Integer = If(Variabili_Costanti.Terminale.Display = "TEXT", Variabili_Costanti.PaginaText.Count, Variabili_Costanti.PaginaGraph.Count)
                ' True means Ricerca stopped at the target match, so later areas must not be
                ' searched or numbered.
                If Ricerca(FlgShowFind, True, PosMax, FlgSostituisci) Then Exit Sub

            End If

            '2. Controllo nella lista degli allarmi (PLC)
            If Variabili_Costanti.VERSIONE_PROGRAMMA <> 1 Then
                ' Alarms exist only when VERSIONE_PROGRAMMA is not 1, and then scope index 2 means
                ' alarms; with version 1, index 2 selects the program instead, as the program
                ' condition below shows.
                If cmbCerca.SelectedIndex = 0 Or cmbCerca.SelectedIndex = 2 Then
                    Dim PosMax As Integer = If(Variabili_Costanti.Terminale.Display = "TEXT", Variabili_Costanti.AllarmeText.Count, Variabili_Costanti.AllarmeGraph.Count)
                    ' Passing False makes Ricerca read the alarm lists instead of the page lists.
                    If Ricerca(FlgShowFind, False, PosMax, FlgSostituisci) Then Exit Sub

                End If
            End If
        End If

        '3. Controllo nella lista del programma
        If cmbCerca.SelectedIndex = 0 Or cmbCerca.SelectedIndex = If(Variabili_Costanti.VERSIONE_PROGRAMMA = 1, 2, 3) Then
            ' The program scope is index 3, or 2 when there is no alarm scope. With Programmazione
            ' set, the program is the grid of ladder networks; otherwise it is the plain text in
            ' rtbListaIstruzioni.
            If Variabili_Costanti.Terminale.Programmazione Then
                'Ricerca all'interno dei programmi contenuti nei componenti
                For IdNetwork As Integer = 0 To Variabili_Costanti.Network.Count - 1
                    ' Cells are scanned network by network, then row by row, then column by
                    ' column, so match numbers follow this reading order in both count and show
                    ' mode.
                    For Riga As Integer = 0 To Variabili_Costanti.Network(IdNetwork).Dimensione_Y - 1
                        For Colonna As Integer = 0 To Variabili_Costanti.Network(IdNetwork).Dimensione_X - 1
                            With Variabili_Costanti.Network(IdNetwork).Componenti(Riga)(Colonna)
                                ' Cells whose BitMap is 1, 61, 42, 45 or 46 are skipped entirely
                                ' and produce no matches.
                                If .BitMap <> 1 And .BitMap <> 61 And .BitMap <> 42 And .BitMap <> 45 And .BitMap <> 46 Then
                                    ' Strumento is one higher than the CompLadder constant it is
                                    ' compared with; tools not listed below are not searched.
                                    Select Case .Strumento - 1
                                        Case CompLadder.LADDER_BLOCCO
                                            ' ElencoInpFB and ElencoOutFB are read right after
                                            ' EstraiInpOutFB for this block, so the call must come
                                            ' first; they are shared lists in Variabili_Costanti,
                                            ' not members of the component.
                                            EstraiInpOutFB(Variabili_Costanti.Network(IdNetwork).Componenti(Riga)(Colonna))
                                            ' Z = 0 scans the block inputs and Z = 1 its outputs;
                                            ' each matching entry is a separate match, so one
                                            ' block can yield several.
                                            For Z As Integer = 0 To 1
                                                ' For an empty list IdMax is -1 and the inner loop
                                                ' does not run.
                                                Dim IdMax As Integer = If(Z = 0, Variabili_Costanti.ElencoInpFB.Count - 1, Variabili_Costanti.ElencoOutFB.Count - 1)
                                                For i As Integer = 0 To IdMax
                                                    If Me.CheckSettings(If(Z = 0, Variabili_Costanti.ElencoInpFB(i), Variabili_Costanti.ElencoOutFB(i))) >= 0 Then
                                                        ' In show mode, when this is match number CntTrova
                                                        ' it is acted on; every earlier match only advances
                                                        ' IdTrova.
                                                        If FlgShowFind And Variabili_Costanti.CntTrova = Variabili_Costanti.IdTrova Then
                                                            'Elemento trovato
                                                            If FlgSostituisci Then
                                                                Dim StrTemp As String = If(Z = 0, Variabili_Costanti.ElencoInpFB(i), Variabili_Costanti.ElencoOutFB(i))
                                                                ' The upper-case find and replace texts are used
                                                                ' here, and String.Replace is case-sensitive, so
                                                                ' only upper-case occurrences in the entry change,
                                                                ' whatever chkMaiuscole says.
                                                                Dim StrRicerca As String = StrTemp.Replace(txtTrova.Text.ToUpper, txtSostituisci.Text.ToUpper)

                                                                ' The new entry is kept only if it still starts with
                                                                ' the text that came before the first Separatore and
                                                                ' the whole result is a key of IdOperandi; otherwise
                                                                ' the original entry is put back unchanged.
                                                                If StrRicerca.StartsWith(StrTemp.Substring(0, StrTemp.IndexOf(Variabili_Costanti.Separatore))) AndAlso _
                                                                    Variabili_Costanti.IdOperandi.ContainsKey(StrRicerca) Then

                                                                Else
                                                                    StrRicerca = StrTemp
                                                                End If

                                                                If Z = 0 Then
                                                                    Variabili_Costanti.ElencoInpFB(i) = StrRicerca
                                                                Else
                                                                    Variabili_Costanti.ElencoOutFB(i) = StrRicerca
                                                                End If

                                                                ' The edited lists are applied only when
                                                                ' ImpostaInpOutFB returns True: ElencoINP and
                                                                ' ElencoOUT go into Data(0) and Data(1), the cached
                                                                ' CompImage is cleared, and Copia_4_Caselle is
                                                                ' called for this cell. On False the component keeps
                                                                ' its previous Data.
                                                                If frmSceltaFB.ImpostaInpOutFB(Variabili_Costanti.Network(IdNetwork).Componenti(Riga)(Colonna).Fronte, False) Then
                                                                    Variabili_Costanti.Network(IdNetwork).Componenti(Riga)(Colonna).Data(0) = Variabili_Costanti.ElencoINP
                                                                    Variabili_Costanti.Network(IdNetwork).Componenti(Riga)(Colonna).Data(1) = Variabili_Costanti.ElencoOUT
                                                                    Variabili_Costanti.Network(IdNetwork).Componenti(Riga)(Colonna).CompImage = Nothing
                                                                    Copia_4_Caselle(2, False, Variabili_Costanti.Network(IdNetwork).Componenti(Riga)(Colonna), IdNetwork, Riga, Colonna)
                                                                End If
                                                            End If

                                                            ' With FlgSostTutto set the view is not touched: no
                                                            ' cursor move, window switch or scroll. A block gets
                                                            ' a 2x2 cursor anchored at its cell.
                                                            If Not Variabili_Costanti.FlgSostTutto Then
                                                                Variabili_Costanti.IdNet = IdNetwork
                                                                Variabili_Costanti.CursoreLadder.Row = Riga
                                                                Variabili_Costanti.CursoreLadder.DimRow = 2
                                                                Variabili_Costanti.CursoreLadder.Col = Colonna
                                                                Variabili_Costanti.CursoreLadder.DimCol = 2
                                                                Colonna += 1

                                                                'Finestra programmazione
                                                                PagineAllarmiPLC(2)

                                                                ' Scrolls the network grid so the cursor cell
                                                                ' becomes the first visible row and column.
                                                                dgvNetwork.FirstDisplayedScrollingRowIndex = Variabili_Costanti.CursoreLadder.Row
                                                                dgvNetwork.FirstDisplayedScrollingColumnIndex = Variabili_Costanti.CursoreLadder.Col
                                                            End If

                                                            ' Ends the whole search, in replace-all mode as
                                                            ' well, so one call changes at most one match.
                                                            Exit Sub

                                                        Else
                                                            ' In count mode every match found is added to
                                                            ' TotTrovati; in show mode matches before the target
                                                            ' are only numbered.
                                                            If Not FlgShowFind Then Variabili_Costanti.TotTrovati += 1
                                                        End If

                                                        ' Numbering advances for every match, target or not,
                                                        ' so a count pass and a show pass agree on which
                                                        ' match has which number.
                                                        Variabili_Costanti.IdTrova += 1
                                                    End If
                                                Next
                                            Next

                                        Case CompLadder.LADDER_RELE, CompLadder.LADDER_ASSIGN, CompLadder.LADDER_TIMER, CompLadder.LADDER_CONFRONTA, _
                                             CompLadder.LADDER_RTC, CompLadder.LADDER_COUNTER, CompLadder.LADDER_OPERATORI
                                            ' IdDato 0 is the cell address Indirizzo and 1 to 4
                                            ' are Data(0) to Data(3); each of the five fields
                                            ' counts as its own match.
                                            For IdDato As Integer = 0 To 4
                                                If CheckSettings(If(IdDato = 0, .Indirizzo, .Data(IdDato - 1))) >= 0 Then
                                                    If FlgShowFind And Variabili_Costanti.CntTrova = Variabili_Costanti.IdTrova Then
                                                        'Elemento trovato

                                                        If FlgSostituisci Then
                                                            ' Replacing the address of an instruction that spans
                                                            ' four cells is refused: the user is warned, and
                                                            ' Cancel sets FlgStopSostituisci.
                                                            If IdDato = 0 Then
                                                                'Modifica indirizzo casella Ladder
                                                                If StrLadder_4_Caselle(.Strumento) Then
                                                                    'Trovato un'istruzione a 4 caselle (es. Operatori)
                                                                    'Sostituzione impedita!
                                                                    If MessageBox.Show(Variabili_Costanti.ResourcesLang(946), Variabili_Costanti.ResourcesLang(460), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                                                                        Variabili_Costanti.FlgStopSostituisci = True
                                                                    End If
                                                                Else
                                                                    ' The old address is kept so it can be restored if
                                                                    ' the replaced one is rejected.
                                                                    Dim Valore As String = .Indirizzo
                                                                    .Indirizzo = .Indirizzo.Replace(txtTrova.Text.ToUpper, txtSostituisci.Text.ToUpper)
                                                                    ' A result of "0" from CheckIdVarFromAddress rejects
                                                                    ' the new address: the old one is restored and the
                                                                    ' user is warned, and Cancel sets
                                                                    ' FlgStopSostituisci.
                                                                    If CheckIdVarFromAddress(.Indirizzo) = "0" Then
                                                                        'Ritorno al valore precedente
                                                                        .Indirizzo = Valore

                                                                        If MessageBox.Show(Variabili_Costanti.ResourcesLang(946), Variabili_Costanti.ResourcesLang(460), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                                                                            Variabili_Costanti.FlgStopSostituisci = True
                                                                        End If
                                                                    End If
                                                                End If
                                                            Else
                                                                ' Operand replacement changes Data(IdDato - 1) first
                                                                ' and then lets ControllaOperandiFunzione validate
                                                                ' it at this network, row and column.
                                                                Dim Valore As String = .Data(IdDato - 1)
                                                                .Data(IdDato - 1) = .Data(IdDato - 1).Replace(txtTrova.Text.ToUpper, txtSostituisci.Text.ToUpper)

                                                                ' A rejected operand is restored without a message;
                                                                ' an accepted one on a four-cell instruction is
                                                                ' followed by Copia_4_Caselle for this cell.
                                                                If ControllaOperandiFunzione(IdNetwork, Riga, Colonna, IdDato - 1) = False Then
                                                                    .Data(IdDato - 1) = Valore
                                                                Else
                                                                    If StrLadder_4_Caselle(.Strumento) Then
                                                                        Copia_4_Caselle(2, False, Variabili_Costanti.Network(IdNetwork).Componenti(Riga)(Colonna), IdNetwork, Riga, Colonna)
                                                                    End If
                                                                End If

                                                            End If
                                                        End If

                                                        ' Outside replace-all mode a 1x1 cursor is placed on
                                                        ' the matching cell.
                                                        If Not Variabili_Costanti.FlgSostTutto Then
                                                            Variabili_Costanti.IdNet = IdNetwork
                                                            Variabili_Costanti.CursoreLadder.Row = Riga
                                                            Variabili_Costanti.CursoreLadder.DimRow = 1
                                                            Variabili_Costanti.CursoreLadder.Col = Colonna
                                                            Variabili_Costanti.CursoreLadder.DimCol = 1

                                                            ' IdNet and the cursor were just set to this cell,
                                                            ' so this tests the current component's Strumento;
                                                            ' four-cell instructions get a 2x2 cursor instead.
                                                            If StrLadder_4_Caselle(Variabili_Costanti.Network(Variabili_Costanti.IdNet).Componenti(Variabili_Costanti.CursoreLadder.Row)(Variabili_Costanti.CursoreLadder.Col).Strumento) Then
                                                                'La funzione occupa 4 caselle quindi mi posiziono sulla prima e faccio diventare il cursore di 2x2
                                                                Variabili_Costanti.CursoreLadder.DimRow = 2
                                                                Variabili_Costanti.CursoreLadder.DimCol = 2
                                                                Colonna += 1
                                                            End If

                                                            'Finestra programmazione
                                                            PagineAllarmiPLC(2)

                                                            dgvNetwork.FirstDisplayedScrollingRowIndex = Variabili_Costanti.CursoreLadder.Row
                                                            dgvNetwork.FirstDisplayedScrollingColumnIndex = Variabili_Costanti.CursoreLadder.Col
                                                        End If

                                                        ' Same early exit as for blocks: the search ends
                                                        ' after the target match.
                                                        Exit Sub

                                                    Else
                                                        If Not FlgShowFind Then Variabili_Costanti.TotTrovati += 1
                                                    End If

                                                    Variabili_Costanti.IdTrova += 1
                                                End If
                                            Next
                                    End Select
                                End If
                            End With
                        Next
                    Next
                Next

            Else
                'Ricerca all'interno dell'editor di testo
                If Not FlgShowFind Then
                    ' In count mode the current selection is saved, because RichTextBox.Find
                    ' selects each match it finds; the loop below would otherwise leave the last
                    ' match selected.
                    SelLen = rtbListaIstruzioni.SelectionStart
                    PosStart = rtbListaIstruzioni.SelectionLength
                End If

                ' The case and whole-word options are mapped onto RichTextBoxFinds, so here the
                ' text box applies them rather than CheckSettings.
                Dim RichFindType As RichTextBoxFinds = RichTextBoxFinds.None

                If chkMaiuscole.Checked Then
                    RichFindType = RichFindType Or RichTextBoxFinds.MatchCase
                End If

                If chkParoleIntere.Checked Then
                    RichFindType = RichFindType Or RichTextBoxFinds.WholeWord
                End If

                ' Find returns -1 when there is no further match, which ends the loop.
                Dim CursorPos As Integer = rtbListaIstruzioni.Find(txtTrova.Text, 0, RichFindType)
                While CursorPos >= 0
                    If FlgShowFind And Variabili_Costanti.CntTrova = Variabili_Costanti.IdTrova Then
                        'Trovato!
                        PagineAllarmiPLC(2)

                        ' The match is selected and the box is focused so the highlight is
                        ' visible.
                        rtbListaIstruzioni.SelectionStart = CursorPos
                        rtbListaIstruzioni.SelectionLength = txtTrova.Text.Length
                        rtbListaIstruzioni.Focus()

                        If FlgSostituisci Then
                            ' Assigning SelectedText replaces the selected match; the inserted
                            ' text is then selected in its place.
                            rtbListaIstruzioni.SelectedText = txtSostituisci.Text
                            rtbListaIstruzioni.SelectionStart = CursorPos
                            rtbListaIstruzioni.SelectionLength = txtSostituisci.Text.Length
                        End If

                        Exit Sub
                    Else
                        If Not FlgShowFind Then Variabili_Costanti.TotTrovati += 1
                    End If

                    Variabili_Costanti.IdTrova += 1
                    ' The next search starts one character after the previous match, so
                    ' overlapping matches are counted: "AA" in "AAA" is found at 0 and again at 1.
                    CursorPos = rtbListaIstruzioni.Find(txtTrova.Text, CursorPos + 1, RichFindType)
                End While

                If Not FlgShowFind Then
                    ' Restores the selection saved before counting.
                    rtbListaIstruzioni.SelectionStart = SelLen
                    rtbListaIstruzioni.SelectionLength = PosStart
                End If

            End If
        End If

        ' Reaching this point in show mode means there are fewer than CntTrova + 1 matches, so the
        ' counter label is hidden and not found is reported.
        If FlgShowFind Then
            Me.lblCntTrova.Visible = False
            MessageBox.Show(Variabili_Costanti.ResourcesLang(474), Variabili_Costanti.ResourcesLang(19), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Searches NumTot entries of the page lists (FlgPagAlr True) or the alarm lists (False),
    ''' numbering matches through the same IdTrova counter as CercaElemento. Returns True once the
    ''' target match has been handled and False after every entry has been scanned.
    ''' </summary>
    Private Function Ricerca(ByVal FlgShowFind As Boolean, ByVal FlgPagAlr As Boolean, ByVal NumTot As Integer, ByVal FlgSostituisci As Boolean) As Boolean
        Dim PosStart As Integer = 0
        Dim StrText As String = String.Empty

        For IdPag As Integer = 0 To NumTot - 1
            If Variabili_Costanti.Terminale.Display = "TEXT" Then
                'Ricerco all'interno delle pagine (Display di tipo TESTO)
                PosStart = 0
                ' Only the text in the selected language SelLang is searched.
                StrText = If(FlgPagAlr, Variabili_Costanti.PaginaText(IdPag).Testo(Variabili_Costanti.SelLang), Variabili_Costanti.AllarmeText(IdPag).Testo(Variabili_Costanti.SelLang))

                ' The first occurrence from position 0, or -1 if there is none.
                PosStart = Me.CheckSettings(StrText, PosStart)

                ' Each occurrence is one match; with whole words checked, CheckSettings can only
                ' match at start 0, so this loop runs at most once.
                While PosStart >= 0
                    If FlgShowFind And Variabili_Costanti.CntTrova = Variabili_Costanti.IdTrova Then
                        'Trovato!
                        If FlgSostituisci Then
                            If FlgPagAlr Then
                                'Pagine
                                Dim sRiga As String = Variabili_Costanti.PaginaText(IdPag).Testo(Variabili_Costanti.SelLang).Substring(0, PosStart) + txtSostituisci.Text
                                ' If sRiga already exceeds the buffer, it is cut to the buffer
                                ' size and the rest of the page text is dropped.
                                If sRiga.Length > Variabili_Costanti.Terminale.NumCols * Variabili_Costanti.Terminale.NumRows Then
                                    Variabili_Costanti.PaginaText(IdPag).Testo(Variabili_Costanti.SelLang) = sRiga.Substring(0, Variabili_Costanti.Terminale.NumCols * Variabili_Costanti.Terminale.NumRows)
                                Else
                                    ' A shorter replacement is padded with spaces so the text
                                    ' after the match keeps its screen position. With 20 x 4 = 80
                                    ' characters, "PUMP" at 10 replaced by "FAN" gives sRiga of 13
                                    ' characters, DimSpazi 1 and PosTmp 14, so the result is
                                    ' sRiga, one space and characters 14 to 79.
                                    If txtSostituisci.Text.Length < txtTrova.Text.Length Then
                                        Dim DimSpazi As Integer = txtTrova.Text.Length - txtSostituisci.Text.Length
                                        Dim PosTmp As Integer = sRiga.Length + DimSpazi
                                        Variabili_Costanti.PaginaText(IdPag).Testo(Variabili_Costanti.SelLang) = sRiga & StrDup(DimSpazi, " "c) & Variabili_Costanti.PaginaText(IdPag).Testo(Variabili_Costanti.SelLang).Substring(PosTmp, (Variabili_Costanti.Terminale.NumCols * Variabili_Costanti.Terminale.NumRows) - PosTmp)
                                    Else
                                        ' An equal or longer replacement overwrites what follows
                                        ' it: "PUMP" at 10 replaced by "MOTOR" gives sRiga of 15
                                        ' characters, and the original resumes at position 15, so
                                        ' one character after the match is lost. The page text
                                        ' must be at least NumCols * NumRows long for this
                                        ' Substring.
                                        Variabili_Costanti.PaginaText(IdPag).Testo(Variabili_Costanti.SelLang) = sRiga & Variabili_Costanti.PaginaText(IdPag).Testo(Variabili_Costanti.SelLang).Substring(sRiga.Length, (Variabili_Costanti.Terminale.NumCols * Variabili_Costanti.Terminale.NumRows) - sRiga.Length)
                                    End If
                                End If
                            Else
                                'Allarmi
                                If PosStart >= If(Variabili_Costanti.Terminale.Microprocessore.Contains("ARM"), 11, 7) Then
                                    ' Same fixed-length splice as for pages.
                                    Dim sRiga As String = Variabili_Costanti.AllarmeText(IdPag).Testo(Variabili_Costanti.SelLang).Substring(0, PosStart) + txtSostituisci.Text
                                    If sRiga.Length > Variabili_Costanti.Terminale.NumCols * Variabili_Costanti.Terminale.NumRows Then
                                        Variabili_Costanti.AllarmeText(IdPag).Testo(Variabili_Costanti.SelLang) = sRiga.Substring(0, Variabili_Costanti.Terminale.NumCols * Variabili_Costanti.Terminale.NumRows)
                                    Else
                                        If txtSostituisci.Text.Length < txtTrova.Text.Length Then
                                            Dim DimSpazi As Integer = txtTrova.Text.Length - txtSostituisci.Text.Length
                                            Dim PosTmp As Integer = sRiga.Length + DimSpazi
                                            Variabili_Costanti.AllarmeText(IdPag).Testo(Variabili_Costanti.SelLang) = sRiga & StrDup(DimSpazi, " "c) & Variabili_Costanti.AllarmeText(IdPag).Testo(Variabili_Costanti.SelLang).Substring(PosTmp, (Variabili_Costanti.Terminale.NumCols * Variabili_Costanti.Terminale.NumRows) - PosTmp)
                                        Else
                                            Variabili_Costanti.AllarmeText(IdPag).Testo(Variabili_Costanti.SelLang) = sRiga & Variabili_Costanti.AllarmeText(IdPag).Testo(Variabili_Costanti.SelLang).Substring(sRiga.Length, (Variabili_Costanti.Terminale.NumCols * Variabili_Costanti.Terminale.NumRows) - sRiga.Length)
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' Outside replace-all mode IdPag or IdAlr is set to the entry found before
                        ' PagineAllarmiPLC is called with 0 for pages or 1 for alarms.
                        If Not Variabili_Costanti.FlgSostTutto Then
                            If FlgPagAlr Then
                                Variabili_Costanti.IdPag = IdPag
                                PagineAllarmiPLC(0)
                            Else
                                Variabili_Costanti.IdAlr = IdPag
                                PagineAllarmiPLC(1)
                            End If

                            If FlgSostituisci Then
                                ' The highlighted width follows the text now at the match: the
                                ' replacement length after a replace, the search length otherwise.
                                Variabili_Costanti.CursoreDisplay.DimCol = txtSostituisci.Text.Length
                            Else
                                Variabili_Costanti.CursoreDisplay.DimCol = txtTrova.Text.Length
                            End If

                            ' The linear buffer position maps to a screen row and column: with
                            ' NumCols 20, position 45 is row 2, column 5.
                            Variabili_Costanti.CursoreDisplay.Row = PosStart \ Variabili_Costanti.Terminale.NumCols
                            Variabili_Costanti.CursoreDisplay.Col = PosStart Mod Variabili_Costanti.Terminale.NumCols
                            Variabili_Costanti.CursoreDisplay.DimRow = 1

                            AggiornaPosizioneCursore()
                        End If

                        Return True
                    Else
                        If Not FlgShowFind Then Variabili_Costanti.TotTrovati += 1
                    End If

                    Variabili_Costanti.IdTrova += 1
                    ' Searching again from one past the last match numbers overlapping occurrences
                    ' too.
                    PosStart = Me.CheckSettings(StrText, PosStart + 1)
                End While

                'Controllo all'interno delle variabili (solo nel display di tipo TESTO) del ProgramManager
                If chkVariabili.Checked And FlgPagAlr Then
                    For Each Variab As StrutturaVariabilePagina In Variabili_Costanti.PaginaText(IdPag).Variabili
                        ' The address lives in the ElencoVariabili entry IdVar, so a replacement
                        ' below changes that entry rather than anything stored in the page.
                        If Me.CheckSettings(Variabili_Costanti.ElencoVariabili(Variab.IdVar).IndirizzoVar) >= 0 Then
                            If FlgShowFind And Variabili_Costanti.CntTrova = Variabili_Costanti.IdTrova Then
                                'Trovata
                                If Not Variabili_Costanti.FlgSostTutto Then
                                    ' The cursor is placed on the variable field, with its width
                                    ' from CalcolaLunghezzaVariabile, before any replacement is
                                    ' made.
                                    Variabili_Costanti.IdPag = IdPag
                                    PagineAllarmiPLC(0)

                                    Variabili_Costanti.CursoreDisplay.Row = Variab.Riga
                                    Variabili_Costanti.CursoreDisplay.Col = Variab.Colonna
                                    Variabili_Costanti.CursoreDisplay.DimRow = 1
                                    Variabili_Costanti.CursoreDisplay.DimCol = CalcolaLunghezzaVariabile(Variab.IdVar)
                                End If

                                If FlgSostituisci Then
                                    ' The old address is kept so it can be restored if
                                    ' CheckIdVarFromAddress rejects the new one with "0".
                                    Dim Valore As String = Variabili_Costanti.ElencoVariabili(Variab.IdVar).IndirizzoVar
                                    Variabili_Costanti.ElencoVariabili(Variab.IdVar).IndirizzoVar = Variabili_Costanti.ElencoVariabili(Variab.IdVar).IndirizzoVar.Replace(txtTrova.Text.ToUpper, txtSostituisci.Text.ToUpper)
                                    If CheckIdVarFromAddress(Variabili_Costanti.ElencoVariabili(Variab.IdVar).IndirizzoVar) = "0" Then
                                        'Ritorno al valore precedente
                                        Variabili_Costanti.ElencoVariabili(Variab.IdVar).IndirizzoVar = Valore

                                        If Not Variabili_Costanti.FlgSostTutto Then
                                            AggiornaDisplay()
                                        End If

                                        ' The warning joins two resource strings, and Cancel sets
                                        ' FlgStopSostituisci.
                                        If MessageBox.Show(Variabili_Costanti.ResourcesLang(946) & " " & Variabili_Costanti.ResourcesLang(569), Variabili_Costanti.ResourcesLang(460), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                                            Variabili_Costanti.FlgStopSostituisci = True
                                        End If
                                    Else
                                        If Not Variabili_Costanti.FlgSostTutto Then
                                            ' An accepted new address refreshes the variable list,
                                            ' outside replace-all mode only.
                                            AggiornaElencoVariabili()
                                        End If
                                    End If
                                End If

                                If Not Variabili_Costanti.FlgSostTutto Then
                                    AggiornaDisplay()
                                End If

                                Return True
                            Else
                                If Not FlgShowFind Then Variabili_Costanti.TotTrovati += 1
                            End If

                            Variabili_Costanti.IdTrova += 1
                        End If
                    Next
                End If
            Else
                'Ricerco all'interno delle pagine grafiche (Display grafico a matrice)
                PosStart = 0
                ' Graphic pages and alarms are lists of objects, and only objects of Tipo 2 have
                ' their text in the selected language searched.
                Dim ElGraph As List(Of StrutturaOggetto) = If(FlgPagAlr, Variabili_Costanti.PaginaGraph(IdPag).Oggetto, Variabili_Costanti.AllarmeGraph(IdPag).Oggetto)
                For i As Integer = 0 To ElGraph.Count - 1
                    If ElGraph(i).Tipo = 2 Then
                        StrText = ElGraph(i).Testo(Variabili_Costanti.SelLang).Testo
                        ' PosStart is 0 for the first object and -1 after any text object, which
                        ' CheckSettings treats as 0, so each text is searched from its start.
                        PosStart = CheckSettings(StrText, PosStart)

                        While PosStart >= 0
                            If FlgShowFind And Variabili_Costanti.CntTrova = Variabili_Costanti.IdTrova Then
                                'Trovato!
                                If Not Variabili_Costanti.FlgSostTutto Then
                                    If FlgPagAlr Then
                                        Variabili_Costanti.IdPag = IdPag
                                        PagineAllarmiPLC(0)
                                    Else
                                        Variabili_Costanti.IdAlr = IdPag
                                        PagineAllarmiPLC(1)
                                    End If
                                End If

                                ' The found object becomes the only selected object, in
                                ' replace-all mode as well.
                                Array.Resize(Variabili_Costanti.OggettiSelezionati, 1)
                                Variabili_Costanti.OggettiSelezionati(0) = i

                                If FlgSostituisci Then
                                    ' The replacement is spliced in at the match position using
                                    ' the search text length, so it works whatever the case of the
                                    ' match, unlike the Replace calls used elsewhere.
                                    Dim StrTextSost As String = ElGraph(i).Testo(Variabili_Costanti.SelLang).Testo.Substring(0, PosStart) & txtSostituisci.Text & ElGraph(i).Testo(Variabili_Costanti.SelLang).Testo.Substring(PosStart + txtTrova.Text.Length)
                                    Dim FlgOK As Boolean = False

                                    ' Fit loop: the new text is measured with the object's font
                                    ' and size, and its last character is dropped until it fits.
                                    ' Pages must stay within XMax and YMax; alarms must stay
                                    ' within AreaDisponibile(2) and (3) grid cells scaled by
                                    ' Griglia_X and Griglia_Y.
                                    Do
                                        FlgOK = True

                                        ' AltezzaFont is assigned directly, while the width is
                                        ' read from LarghezzaFont after CalcolaLarghezzaTesto; the
                                        ' second character of DimCarattere is passed as a number.
                                        Variabili_Costanti.AltezzaFont = CalcolaAltezzaTesto(ElGraph(i).Testo(Variabili_Costanti.SelLang).FontText, ElGraph(i).DimCarattere, 2)
                                        CalcolaLarghezzaTesto(StrTextSost, ElGraph(i).Testo(Variabili_Costanti.SelLang).FontText, CInt(ElGraph(i).DimCarattere.Substring(1, 1)), 2)

                                        Dim XTmp As Integer = Ricava_XY_Oggetto(True)
                                        Dim YTmp As Integer = Ricava_XY_Oggetto(False)

                                        If FlgPagAlr Then
                                            If Variabili_Costanti.LarghezzaFont + XTmp > Variabili_Costanti.Terminale.XMax Or _
                              Variabili_Costanti.AltezzaFont + YTmp > Variabili_Costanti.Terminale.YMax Then
                                                StrTextSost = StrTextSost.Substring(0, StrTextSost.Length - 1)
                                                FlgOK = False
                                            End If

                                        Else
                                            If Variabili_Costanti.LarghezzaFont + XTmp > Variabili_Costanti.Terminale.AreaDisponibile(2) * Variabili_Costanti.Terminale.Griglia_X Or _
                                                Variabili_Costanti.AltezzaFont + YTmp > Variabili_Costanti.Terminale.AreaDisponibile(3) * Variabili_Costanti.Terminale.Griglia_Y Then
                                                StrTextSost = StrTextSost.Substring(0, StrTextSost.Length - 1)
                                                FlgOK = False
                                            End If
                                        End If
                                    Loop While Not FlgOK

                                    ' Only the text in the selected language is replaced.
                                    ElGraph(i).Testo(Variabili_Costanti.SelLang).Testo = StrTextSost
                                End If

                                If Not Variabili_Costanti.FlgSostTutto Then
                                    ' Outside replace-all mode the graphics are redrawn to show
                                    ' the change.
                                    AggiornaGrafica()
                                End If

                                Return True
                            Else
                                If Not FlgShowFind Then Variabili_Costanti.TotTrovati += 1
                            End If

                            Variabili_Costanti.IdTrova += 1
                            ' Only one match per text object: the loop ends here even when the
                            ' text holds more occurrences.
                            PosStart = -1
                        End While
                    End If
                Next

                'Controllo all'interno delle variabili (solo nel display di tipo GRAFICO) del ProgramManager
                If chkVariabili.Checked And FlgPagAlr Then
                    ' In graphic pages only objects of types 11, 13, 14, 15, 16, 18, 19 and 21 are
                    ' tested, through the address of their IdVar.
                    For Each Obj As StrutturaOggetto In Variabili_Costanti.PaginaGraph(IdPag).Oggetto
                        Select Case Obj.Tipo
                            Case 11, 13, 14, 15, 16, 18, 19, 21
                                If CheckSettings(Variabili_Costanti.ElencoVariabili(Obj.IdVar).IndirizzoVar) >= 0 Then
                                    If FlgShowFind And Variabili_Costanti.CntTrova = Variabili_Costanti.IdTrova Then
                                        'Trovata
                                        If Not Variabili_Costanti.FlgSostTutto Then
                                            Variabili_Costanti.IdPag = IdPag
                                            PagineAllarmiPLC(0)

                                            Array.Resize(Variabili_Costanti.OggettiSelezionati, 1)
                                            ' Here the selection uses the object's IdObj rather
                                            ' than its list index, and it is set only outside
                                            ' replace-all mode.
                                            Variabili_Costanti.OggettiSelezionati(0) = Obj.IdObj
                                        End If

                                        If FlgSostituisci Then
                                            ' Same validate-and-restore rule as for text pages,
                                            ' with AggiornaGrafica taking the place of
                                            ' AggiornaDisplay.
                                            Dim Valore As String = Variabili_Costanti.ElencoVariabili(Obj.IdVar).IndirizzoVar
                                            Variabili_Costanti.ElencoVariabili(Obj.IdVar).IndirizzoVar = Variabili_Costanti.ElencoVariabili(Obj.IdVar).IndirizzoVar.Replace(txtTrova.Text.ToUpper, txtSostituisci.Text.ToUpper)
                                            If CheckIdVarFromAddress(Variabili_Costanti.ElencoVariabili(Obj.IdVar).IndirizzoVar) = "0" Then
                                                'Ritorno al valore precedente
                                                Variabili_Costanti.ElencoVariabili(Obj.IdVar).IndirizzoVar = Valore
                                                If Not Variabili_Costanti.FlgSostTutto Then
                                                    AggiornaGrafica()
                                                End If

                                                If MessageBox.Show(Variabili_Costanti.ResourcesLang(946) & " " & Variabili_Costanti.ResourcesLang(569), Variabili_Costanti.ResourcesLang(460), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                                                    Variabili_Costanti.FlgStopSostituisci = True
                                                End If
                                            Else
                                                If Not Variabili_Costanti.FlgSostTutto Then
                                                    AggiornaElencoVariabili()
                                                End If
                                            End If
                                        End If

                                        If Not Variabili_Costanti.FlgSostTutto Then
                                            AggiornaGrafica()
                                        End If

                                        Return True
                                    Else
                                        If Not FlgShowFind Then Variabili_Costanti.TotTrovati += 1
                                    End If

                                    Variabili_Costanti.IdTrova += 1
                                End If
                        End Select
                    Next
                End If

            End If
        Next
        ' No target match in this list, so the caller goes on to the next area.
        Return False
    End Function

    ''' <summary>
    ''' Shared matching rule: returns the match position or -1, and always -1 for an empty field.
    ''' </summary>
    Private Function CheckSettings(ByVal StrFind As String, Optional ByVal StartIndex As Integer = 0) As Integer
        If StrFind = String.Empty Then
            Return -1
        Else
            ' Without chkMaiuscole both strings are upper-cased, which ignores case: "mot" is
            ' found at 0 in "Motor 1".
            Dim TmpStr As String = If(Not chkMaiuscole.Checked, txtTrova.Text.ToUpper, txtTrova.Text)
            StrFind = If(Not chkMaiuscole.Checked, StrFind.ToUpper, StrFind)

            ' Whole words means the entire field must equal the search text, and only a search
            ' from the start can match, so the result is 0 or -1: "Motor 1" never matches "MOT",
            ' while "mot" matches "MOT" when case is ignored. String.Equals is ordinal, so Option
            ' Compare Text does not apply to it.
            If chkParoleIntere.Checked Then
                'Restituisce 0 o -1
                Return If(StartIndex <= 0 AndAlso String.Equals(StrFind, TmpStr), 0, -1)
            Else
                ' A negative start, such as the -1 left by the graphic loop, searches from the
                ' beginning.
                If StartIndex < 0 Then StartIndex = 0
                ' IndexOf with a string argument follows current culture rules, unlike the ordinal
                ' whole-word test above.
                Return StrFind.IndexOf(TmpStr, StartIndex)
            End If
        End If
    End Function

End Class
