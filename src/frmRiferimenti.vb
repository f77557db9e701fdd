Option Compare Text
Imports ComponentFactory.Krypton.Toolkit
Imports System.Math
Partial Public Class frmRiferimenti

    ''' <summary>
    ''' Running row id, reset to 0 on each rebuild and written to column 9. Only rows actually added
    ''' increment it. The final Sort on column 9 puts rows back in insertion order after a user
    ''' sort.
    ''' </summary>
    Private IdRiga As Integer
    ''' <summary>
    ''' Current search text. It is shared with AggiungiRigaPulsante, which filters key rows against
    ''' it.
    ''' </summary>
    Private TmpStr As String

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click
        ' The check set always has a checked button, and TUTTI passes an empty tag, which lists
        ' every type.
        AggiornaGridView(CheckSetRiferimenti.CheckedButton.Tag.ToString)
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Visualizza()
    End Sub

    ''' <summary>
    ''' Jumps to the use shown in the selected row: a page cursor, a selected object, a key macro,
    ''' an instruction-list selection or the ladder cursor. Only the first selected row is used (see
    ''' Exit Sub), and any error closes the window.
    ''' </summary>
    Private Sub Visualizza()
        Dim SelRow As DataGridViewRow
        Dim TmpKey As ParamKey
        Dim Ind As Integer
        Dim IndKey As ParamKey
        Dim IndPosizione As Integer
        Dim IndLinea As Integer
        Try
            'scorre tutte le righe selezionate
            For Each SelRow In dgvRiferimenti.SelectedRows
                'se sulle righe di testo visualizza il testo
                If rbPagine.Checked = True Then
                    'setta indice pagina selezionata
                    IdPag = dgvRiferimenti(4, SelRow.Index).Value.ToString()
                    'crea oggetti array
                    PagineAllarmiPLC(0)
                    If Terminale.Display = "TEXT" Then
                        'seleziona la variabile  selezionata
                        If dgvRiferimenti(8, SelRow.Index).Value.ToString = ResourcesLang(128) Then
                            'setta il cursore sulla posizione della variabile selezionata
                            CursoreDisplay.Row = dgvRiferimenti(6, SelRow.Index).Value
                            CursoreDisplay.Col = dgvRiferimenti(7, SelRow.Index).Value
                            'aggiorna grafica pagina
                            MDIMain.AggiornaPosizioneCursore()
                            'ridà focus alla pagina display
                            MDIMain.picPagine.Focus()
                        Else 'apre la macro del tasto
                            For Each TmpKey In Terminale.Key
                                ' Under Option Compare Text this name comparison ignores case. The
                                ' first matching key wins.
                                If TmpKey.Nome = dgvRiferimenti(3, SelRow.Index).Value.ToString Then
                                    'nasconde la form crross references
                                    Me.Hide()
                                    'prima setta l'oggetto selezionato
                                    'seleziona l'indice della riga selezionata dalla gridview (visto che il nome del pulsante è univoco X pagina)
                                    SelectKey = Terminale.Key.IndexOf(TmpKey)
                                    Call frmMacroPulsante.ShowDialog()
                                    'nascosto e poi ri-visualizato
                                    'aggiorna la grafica della pagina
                                    MDIMain.AggiornaMacroPagina()
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        'cerca nella pagina corrente il componente con Id dato dallo stesso nome della Gridview)
                        For Ind = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                            Select Case PaginaGraph(IdPag).Oggetto(Ind).Tipo
                                Case 11, 13 To 16, 18, 19, 21 'se è un oggetto con macro proprietaria
                                    'se la pagina è grafica seleziona la variabile selezionata
                                    If dgvRiferimenti(8, SelRow.Index).Value.ToString = ResourcesLang(128) Then
                                        If PaginaGraph(IdPag).Oggetto(Ind).X.ToString = dgvRiferimenti(6, SelRow.Index).Value.ToString And PaginaGraph(IdPag).Oggetto(Ind).Y.ToString = dgvRiferimenti(7, SelRow.Index).Value.ToString Then
                                            'salva unl'indice degli oggetti selezionati
                                            Array.Resize(OggettiSelezionati, 1)
                                            OggettiSelezionati(0) = Ind
                                            'aggiorna grafica pagina
                                            MDIMain.AggiornaGrafica()
                                            Exit For
                                        End If
                                    End If
                                Case 17 'pulsante
                                    If Not dgvRiferimenti(8, SelRow.Index).Value.ToString = ResourcesLang(128) Then
                                        If PaginaGraph(IdPag).Oggetto(Ind).KeyTouch(0).Nome = dgvRiferimenti(3, SelRow.Index).Value.ToString Then

                                            Me.Hide()
                                            'salva unl'indice degli oggetti selezionati
                                            Array.Resize(OggettiSelezionati, 1)
                                            OggettiSelezionati(0) = Ind

                                            'apre la macro del tasto
                                            frmMacroPulsante.ShowDialog()
                                            'nascosto e poi ri-visualizato
                                            'aggiorna la grafica della pagina
                                            MDIMain.AggiornaMacroPagina()
                                            Exit For
                                        End If
                                    End If
                            End Select
                        Next
                        If Not dgvRiferimenti(8, SelRow.Index).Value.ToString = ResourcesLang(128) Then
                            For Each IndKey In Terminale.Key
                                If IndKey.Nome = dgvRiferimenti(3, SelRow.Index).Value.ToString Then
                                    'nasconde la form crross references
                                    Me.Hide()
                                    'setta l'oggetto selezionato
                                    'seleziona l'indice della riga selezionata dalla gridview (visto che il nome è univoco)
                                    SelectKey = Terminale.Key.IndexOf(IndKey)
                                    Call frmMacroPulsante.ShowDialog()

                                    'nascosto e poi ri-visualizato
                                    'aggiorna la grafica della pagina
                                    MDIMain.AggiornaMacroPagina()
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                Else 'se sul PLC visualizza conn la gestione rowcol
                    If Not Terminale.Programmazione Then 'terminali non programmabili

                        'va sulla posizione della riga e dela colonna del selezionato
                        IndPosizione = 0
                        For IndLinea = 0 To CInt(dgvRiferimenti(6, SelRow.Index).Value) - 2
                            IndPosizione += MDIMain.rtbListaIstruzioni.Lines(IndLinea).Length + 1
                        Next

                        'rende visibile la riga dell'oggetto
                        MDIMain.rtbListaIstruzioni.SelectionStart = IndPosizione + CInt(dgvRiferimenti(7, SelRow.Index).Value)
                        MDIMain.rtbListaIstruzioni.SelectionLength = dgvRiferimenti(0, SelRow.Index).Value.ToString.Length
                        MDIMain.rtbListaIstruzioni.Focus()

                    Else 'se terminale programmabile rows/col in coordinate reali
                        'imposta i dati per il cursore del network
                        IdNet = dgvRiferimenti(4, SelRow.Index).Value.ToString
                        ' Ladder rows store the row (CompY) in column 6 and the column (CompX) in
                        ' column 7. Note that AggiungiRigaLadder takes X before Y.
                        CursoreLadder.Row = dgvRiferimenti(6, SelRow.Index).Value.ToString
                        CursoreLadder.Col = dgvRiferimenti(7, SelRow.Index).Value.ToString
                        CursoreLadder.DimRow = 1
                        CursoreLadder.DimCol = 1
                        ' When StrLadder_4_Caselle is True for the instrument in the cell, the
                        ' cursor covers two columns instead of one.
                        If StrLadder_4_Caselle(Network(IdNet).Componenti(CursoreLadder.Row)(CursoreLadder.Col).Strumento) = True Then CursoreLadder.DimCol = 2
                    End If

                    'usata per reinizializzare gli array della pagina (setup data,output ecc,,)
                    PagineAllarmiPLC(2)
                End If
                'don't close form
                Me.Show()
                ' Stops after the first selected row.
                Exit Sub
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub btnCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerca.Click
        ' Empty input does not search. Padding then turns one digit into two, for example 7
        ' becomes 07.
        If txtCerca.Text = String.Empty Then Exit Sub
        'riempie a 2 caratteri
        txtCerca.Text = txtCerca.Text.PadLeft(2, "0")
        ' The search text is the type prefix from lblTipoOp plus the number padded to two digits.
        ' For example, FLAG with input 1 gives FLAG<sep>01. With TUTTI the prefix is only
        ' Separatore, so every type with that number matches.
        AggiornaGridView(lblTipoOp.Text & txtCerca.Text)
    End Sub

    Private Sub txtCerca_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCerca.KeyDown
        ' Returns before the filter so that Ctrl+C and Ctrl+V keep working.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub

        ' Any Alt, Ctrl or Shift combination other than Ctrl+C or Ctrl+V is suppressed. This also
        ' blocks Shift+digit symbols.
        If e.Alt Or e.Control Or e.Shift Then
            e.SuppressKeyPress = True
        End If

        ' Blocca digitazione
        If (Not (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9)) AndAlso
                    (Not (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9)) AndAlso
                    (Not e.KeyCode = Keys.Back AndAlso Not e.KeyCode = Keys.Delete AndAlso Not e.KeyCode = Keys.Home AndAlso Not e.KeyCode = Keys.End AndAlso Not e.KeyCode = Keys.Insert AndAlso Not e.KeyCode = Keys.Left AndAlso Not e.KeyCode = Keys.Right) Then e.SuppressKeyPress = True

    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid. StrToSearch is either a type tag or tag &amp; Separatore &amp;
    ''' number, and rows are kept when their address contains it. It does nothing when Terminale is
    ''' Nothing.
    ''' </summary>
    Private Sub AggiornaGridView(ByVal StrToSearch As String)
        Dim CountPag As Integer
        Dim IndVar As StrutturaVariabilePagina
        Dim IndKey As StrutturaPulsante

        Dim IndNet As Integer
        Dim IndComp As Integer
        Dim IndCompY As Integer

        Dim StrRiga As String
        Dim Indice As Integer

        Dim StrTmp As String
        Dim IndCella As Integer
        Dim TmpOggetto As StrutturaOggetto

        Dim CountPulsPag As Integer
        If Terminale Is Nothing Then Exit Sub

        ' Cleared first so that a failed rebuild does not leave the previous filter behind.
        TmpStr = String.Empty
        Try
            'setta estragifacendo 
            frmWait.lblMessaggio.Text = String.Empty : frmWait.Show() : frmWait.Refresh()

            'svuota la dgv
            dgvRiferimenti.Rows.Clear()
            'setta i nomi delle colonne (in lingua)
            dgvRiferimenti.Columns(0).HeaderText = ResourcesLang(272)
            dgvRiferimenti.Columns(1).HeaderText = ResourcesLang(273)
            dgvRiferimenti.Columns(2).HeaderText = ResourcesLang(387)
            dgvRiferimenti.Columns(3).HeaderText = ResourcesLang(446)
            dgvRiferimenti.Columns(5).HeaderText = ResourcesLang(270)
            If rbPagine.Checked = True Then
                dgvRiferimenti.Columns(4).HeaderText = ResourcesLang(15)
                dgvRiferimenti.Columns(6).HeaderText = "Row / COM"
                dgvRiferimenti.Columns(7).HeaderText = "Col / Id.PLC"
                dgvRiferimenti.Columns(8).HeaderText = ResourcesLang(445)
            Else
                'riempe al posto delle paginee le specifiche del componente ladder
                If Not Terminale.Programmazione Then
                    dgvRiferimenti.Columns(4).HeaderText = "x"
                    dgvRiferimenti.Columns(8).HeaderText = "x"

                Else
                    dgvRiferimenti.Columns(4).HeaderText = ResourcesLang(57)
                    dgvRiferimenti.Columns(8).HeaderText = ResourcesLang(724)
                End If

                dgvRiferimenti.Columns(6).HeaderText = "Row / COM"
                dgvRiferimenti.Columns(7).HeaderText = "Col / Id.PLC"
            End If
            dgvRiferimenti.Columns(9).HeaderText = "Id"

            'setta l'indice iniziale a 0 (per gestire multipli richiami di aggiornamento grid)
            IdRiga = 0
            'se pagine visualizza cross refernces su pagine
            If rbPagine.Checked = True Then
                'setta il codice da cercare
                TmpStr = StrToSearch
                'se ha i testi (in questo caso cerca solo x variabile e il valore a partire dalla scritta testo)
                If Terminale.Display = "TEXT" Then
                    ' On text pages, variables are filtered here. Keys are always passed on, and
                    ' AggiungiRigaPulsante filters them itself.
                    For CountPag = 0 To PaginaText.Count - 1
                        'setta l'indice sulla pagina corrente
                        'cerca dentro all'array delle variabili della pagina
                        For Each IndVar In PaginaText(CountPag).Variabili
                            'aggiunge solo se corrisponde al cerca
                            If ElencoVariabili(IndVar.IdVar).IndirizzoVar.Contains(StrToSearch) Then
                                'aggiunge alla gridview,indicando i dati variabile , la pagina e la posizione (x,y)
                                AggiungiRigaVariabile(dgvRiferimenti, IndVar.IdVar, IndVar.Riga, IndVar.Colonna, CountPag)
                            End If
                        Next

                        'cerca dentro all'array dei pulsanti
                        For Each IndKey In PaginaText(CountPag).Pulsanti
                            AggiungiRigaPulsante(dgvRiferimenti, IndKey, CountPag)
                        Next
                    Next
                Else

                    'cerca prima le variabili dentro ai componenti delle pagine
                    For CountPag = 0 To PaginaGraph.Count - 1

                        'prende i pulsanti word in output
                        CountPulsPag = 0

                        For Each TmpOggetto In PaginaGraph(CountPag).Oggetto
                            Select Case TmpOggetto.Tipo
                                Case 11, 13 To 16, 18, 19, 21 'se è una variabile
                                    If ElencoVariabili(TmpOggetto.IdVar).IndirizzoVar.Contains(StrToSearch) Then
                                        'aggiunge alla gridview, indicando
                                        'variabile e la pagina di appartenenza
                                        AggiungiRigaVariabile(dgvRiferimenti, TmpOggetto.IdVar, TmpOggetto.X, TmpOggetto.Y, CountPag)
                                    End If
                                Case 17 'se pulsante
                                    'brutta sorpresa se cambiano oggetto ammesso in pagina
                                    'dovrò reimpostare questo elemento
                                    CountPulsPag += 1
                                    TmpOggetto.KeyTouch(0).Nome = "KEY" & Separatore & CountPulsPag.ToString.PadLeft(2, "0")

                                    AggiungiRigaPulsante(dgvRiferimenti, TmpOggetto.KeyTouch(0), CountPag)
                            End Select
                        Next

                        'cerca dentro all'array dei pulsanti
                        For Each IndKey In PaginaGraph(CountPag).Pulsanti
                            AggiungiRigaPulsante(dgvRiferimenti, IndKey, CountPag)
                        Next
                        'end partie GrafX
                    Next
                End If
            Else
                'setta il codice da cercare

                TmpStr = StrToSearch

                If Not Terminale.Programmazione Then
                    'cerca riga e posizione dentro alla rtb
                    For IndNet = 0 To MDIMain.rtbListaIstruzioni.Lines.Count - 1
                        'verifica se lo contiene'
                        If MDIMain.rtbListaIstruzioni.Lines(IndNet).Contains(TmpStr) Then

                            'se contiene il testo
                            StrRiga = MDIMain.rtbListaIstruzioni.Lines(IndNet)

                            'cerca l'indice del sottoprogramma comprensivo di codice
                            IndCella = StrRiga.IndexOf(TmpStr)

                            'cerca il primo spazio o carattere di fine riga
                            IndComp = StrRiga.IndexOf(" ", IndCella)

                            'prende solo la codifica completa indirizzo:FB00.xxxx,FB06.IN.18.2,
                            If IndComp > 0 Then
                                ' IndexOf returns -1 when no space follows the token, so the Else
                                ' branch takes the rest of the line.
                                StrTmp = MDIMain.rtbListaIstruzioni.Lines(IndNet).Substring(IndCella, IndComp - IndCella)
                            Else
                                StrTmp = MDIMain.rtbListaIstruzioni.Lines(IndNet).Substring(IndCella)
                            End If

                            'setta la dgv se appartiene a un tipo che ci interessa
                            If IdOperandi.ContainsKey(StrTmp) Then
                                dgvRiferimenti.Rows.Add()
                                dgvRiferimenti(0, dgvRiferimenti.RowCount - 1).Value = ElencoOperandi(IdOperandi(StrTmp)).Indirizzo
                                dgvRiferimenti(1, dgvRiferimenti.RowCount - 1).Value = ElencoOperandi(IdOperandi(StrTmp)).Simbolico

                                dgvRiferimenti(2, dgvRiferimenti.RowCount - 1).Value = ElencoOperandi(IdOperandi(StrTmp)).Commento
                                dgvRiferimenti(3, dgvRiferimenti.RowCount - 1).Value = "x"
                                dgvRiferimenti(4, dgvRiferimenti.RowCount - 1).Value = "x"

                                dgvRiferimenti(5, dgvRiferimenti.RowCount - 1).Value = "x"
                                ' Stored 1-based. Visualizza subtracts it back when it walks
                                ' rtbListaIstruzioni.Lines, so both sides must change together.
                                dgvRiferimenti(6, dgvRiferimenti.RowCount - 1).Value = IndNet + 1
                                ' 0-based character position within the line. Visualizza adds it
                                ' to the line offset.
                                dgvRiferimenti(7, dgvRiferimenti.RowCount - 1).Value = IndCella
                                dgvRiferimenti(8, dgvRiferimenti.RowCount - 1).Value = "x"
                                dgvRiferimenti(9, dgvRiferimenti.RowCount - 1).Value = IdRiga

                                'incrementa l'indice riga solo in caso di indirizzo accettabile da gridview
                                IdRiga += 1
                            End If
                        End If
                    Next

                Else

                    For IndNet = 0 To Network.Count - 1
                        For IndCompY = 0 To Network(IndNet).Dimensione_Y - 1
                            For IndComp = 0 To Network(IndNet).Dimensione_X - 1
                                With Network(IndNet).Componenti(IndCompY)(IndComp)
                                    'ragguppa tutti gli indirizzi tranne fucntion box e squareconnetions (out 'inp)
                                    If .BitMap > 1 And Not .CasellaFunzione = 3 And Not .CasellaFunzione = 4 And Not .CasellaFunzione = 2 Then

                                        If Not .Indirizzo = String.Empty Then
                                            If .Indirizzo.Contains(StrToSearch) Then
                                                If IdOperandi.ContainsKey(.Indirizzo) Then AggiungiRigaLadder(dgvRiferimenti, .Indirizzo, IndComp, IndCompY, IndNet)

                                            End If
                                        End If

                                        'se è function block estrae inp e output e li aggiunge alla gridview
                                        If .Strumento = 13 Then
                                            'routine estra gGrid inp e gridoutput da fontion box ladder
                                            EstraiInpOutFB(Network(IndNet).Componenti(IndCompY)(IndComp))

                                            'scorre tutti i input del FB e li'aggiunge
                                            For IndCella = 0 To ElencoInpFB.Count - 1
                                                ' ElencoInpFB and ElencoOutFB hold the values filled
                                                ' by the EstraiInpOutFB call just above for this
                                                ' cell. They must not be read before that call.
                                                If Not ElencoInpFB(IndCella) = String.Empty Then
                                                    If ElencoInpFB(IndCella).Contains(StrToSearch) Then
                                                        If IdOperandi.ContainsKey(ElencoInpFB(IndCella)) Then AggiungiRigaLadder(dgvRiferimenti, ElencoInpFB(IndCella), IndComp, IndCompY, IndNet)

                                                    End If
                                                End If
                                            Next
                                            'scorre tutti gli output dell FB e li'aggiunge
                                            For IndCella = 0 To ElencoOutFB.Count - 1
                                                If Not ElencoOutFB(IndCella) = String.Empty Then
                                                    If ElencoOutFB(IndCella).Contains(StrToSearch) Then
                                                        If IdOperandi.ContainsKey(ElencoOutFB(IndCella)) Then AggiungiRigaLadder(dgvRiferimenti, ElencoOutFB(IndCella), IndComp, IndCompY, IndNet)

                                                    End If
                                                End If
                                            Next

                                        Else
                                            'scorre tufti gli indirizzi
                                            For Indice = 0 To 3
                                                ' Cells that are not function blocks carry up to
                                                ' four address slots, 0 to 3. Empty slots are
                                                ' skipped.
                                                If Not .Data(Indice) = String.Empty Then
                                                    If .Data(Indice).Contains(StrToSearch) Then
                                                        If IdOperandi.ContainsKey(.Data(Indice)) Then AggiungiRigaLadder(dgvRiferimenti, .Data(Indice), IndComp, IndCompY, IndNet)

                                                    End If
                                                End If
                                            Next

                                        End If
                                    End If
                                End With
                            Next

                        Next
                    Next

                End If
            End If

            'ordina gridview
            dgvRiferimenti.Sort(dgvRiferimenti.Columns(9), System.ComponentModel.ListSortDirection.Ascending)
            'fine ricerca
            frmWait.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            If frmWait.Visible = True Then frmWait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one variable row. Addresses not found in IdOperandi are skipped and use no IdRiga.
    ''' </summary>
    Private Sub AggiungiRigaVariabile(ByVal TmpDgv As ComponentFactory.Krypton.Toolkit.KryptonDataGridView, ByVal IdVar As Integer, ByVal VarX As Integer, ByVal VarY As Integer, ByVal NumPag As Integer)
        'aggiunge variabile se è un indirizzo accettabile
        If IdOperandi.ContainsKey(ElencoVariabili(IdVar).IndirizzoVar) Then
            TmpDgv.Rows.Add()
            TmpDgv.Item(0, TmpDgv.RowCount - 1).Value = ElencoOperandi(IdOperandi(ElencoVariabili(IdVar).IndirizzoVar)).Indirizzo
            TmpDgv.Item(1, TmpDgv.RowCount - 1).Value = ElencoOperandi(IdOperandi(ElencoVariabili(IdVar).IndirizzoVar)).Simbolico
            TmpDgv.Item(2, TmpDgv.RowCount - 1).Value = ElencoOperandi(IdOperandi(ElencoVariabili(IdVar).IndirizzoVar)).Commento
            TmpDgv.Item(3, TmpDgv.RowCount - 1).Value = ElencoVariabili(IdVar).Nome
            TmpDgv.Item(4, TmpDgv.RowCount - 1).Value = NumPag
            TmpDgv.Item(5, TmpDgv.RowCount - 1).Value = ElencoVariabili(IdVar).TipoVar
            TmpDgv.Item(6, TmpDgv.RowCount - 1).Value = VarX
            TmpDgv.Item(7, TmpDgv.RowCount - 1).Value = VarY
            ' Column 8 marks the row kind. ResourcesLang(128) means a variable row, and
            ' AggiungiRiga writes ResourcesLang(127) for key rows. Visualizza uses this text to
            ' choose between placing the cursor and opening the key macro.
            TmpDgv.Item(8, TmpDgv.RowCount - 1).Value = ResourcesLang(128)
            TmpDgv.Item(9, TmpDgv.RowCount - 1).Value = IdRiga
            IdRiga += 1
        End If
    End Sub

    ''' <summary>
    ''' Lists the DATA, OUT and FLAG operands a key's macros use, limited by both the checked type
    ''' and TmpStr.
    ''' </summary>
    Private Sub AggiungiRigaPulsante(ByVal TmpDgv As ComponentFactory.Krypton.Toolkit.KryptonDataGridView, ByVal Key As StrutturaPulsante, ByVal NumPag As Integer)
        'x disegnare il pulsante cerca trova prima il tipo macro,
        'i valori immessi dall'indice
        Dim IndVar As Integer

        ' Each key has two macro slots, 0 and 1. Both are checked, so one key can produce several
        ' rows.
        For IndVar = 0 To 1
            'se è una variabile aggiunge una AggiungiRigaVariabile
            If Key.Macro(IndVar) = "MAC_WRITE" Or Key.Macro(IndVar) = "MAC_ADD" Or Key.Macro(IndVar) = "MAC_SUB" Or Key.Macro(IndVar) = "MAC_BSET" Or Key.Macro(IndVar) = "MAC_BCLR" Or Key.Macro(IndVar) = "MAC_TOGGLE" Or Key.Macro(IndVar) = "MAC_MOVE" Or Key.Macro(IndVar) = "MAC_PULSE" Then
                'se è una variabile DATA
                If CheckSetRiferimenti.CheckedButton.Tag.ToString = "DATA" Or CheckSetRiferimenti.CheckedButton.Tag.ToString = String.Empty Then
                    ' PaginaDATA is left-padded to two digits before matching, so "5" becomes
                    ' DATA<sep>05. TmpStr is the field set by AggiornaGridView, which must assign
                    ' it before any key rows are built.
                    If ("DATA" & Separatore & Key.PaginaDATA(IndVar).PadLeft(2, "0")).Contains(TmpStr) Then AggiungiRiga(TmpDgv, "DATA" & Separatore & Key.PaginaDATA(IndVar).PadLeft(2, "0"), Key, NumPag, IndVar)

                    'se è un  move aggiunge anche la word di destinazione ValoreBit può
                    'contenere un secondo indirizzo DATA.XX.XX come in ReDim Macro
                    If Key.Macro(IndVar) = "MAC_MOVE" Then
                        ' For MAC_MOVE, ValoreBit holds a second DATA word (the destination), and
                        ' it is listed as its own row.
                        If ("DATA" & Separatore & Key.ValoreBit(IndVar).PadLeft(2, "0")).Contains(TmpStr) Then AggiungiRiga(TmpDgv, "DATA" & Separatore & Key.ValoreBit(IndVar).PadLeft(2, "0"), Key, NumPag, IndVar)
                    End If
                End If
            End If

            If Key.Macro(IndVar).Contains("OUT") Then
                If CheckSetRiferimenti.CheckedButton.Tag.ToString = "OUT" Or CheckSetRiferimenti.CheckedButton.Tag.ToString = String.Empty Then
                    If ("OUT" & Separatore & Key.PaginaDATA(IndVar).PadLeft(2, "0")).Contains(TmpStr) Then AggiungiRiga(TmpDgv, "OUT" & Separatore & Key.PaginaDATA(IndVar).PadLeft(2, "0"), Key, NumPag, IndVar)
                End If
            End If


            If Key.Macro(IndVar).Contains("FLG") Then
                If CheckSetRiferimenti.CheckedButton.Tag.ToString = "FLAG" Or CheckSetRiferimenti.CheckedButton.Tag.ToString = String.Empty Then
                    If ("FLAG" & Separatore & Key.PaginaDATA(IndVar).PadLeft(2, "0")).Contains(TmpStr) Then AggiungiRiga(TmpDgv, "FLAG" & Separatore & Key.PaginaDATA(IndVar).PadLeft(2, "0"), Key, NumPag, IndVar)
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Adds one key-macro row for NameOp if it is a known operand. Column 8 gets ResourcesLang(127)
    ''' to mark it as a key row.
    ''' </summary>
    Private Sub AggiungiRiga(ByVal TmpDgv As ComponentFactory.Krypton.Toolkit.KryptonDataGridView, ByVal NameOp As String, ByVal Key As StrutturaPulsante, ByVal NumPag As Integer, ByVal IndVar As Integer)

        'con i dati passati dentro aggiunrge una riga alla dgv specificata
        'se è un indirizzo accetabile
        If IdOperandi.ContainsKey(NameOp) Then
            TmpDgv.Rows.Add()
            TmpDgv(0, TmpDgv.RowCount - 1).Value = ElencoOperandi(IdOperandi(NameOp)).Indirizzo
            TmpDgv(1, TmpDgv.RowCount - 1).Value = ElencoOperandi(IdOperandi(NameOp)).Simbolico
            TmpDgv(2, TmpDgv.RowCount - 1).Value = ElencoOperandi(IdOperandi(NameOp)).Commento
            TmpDgv(3, TmpDgv.RowCount - 1).Value = Key.Nome
            TmpDgv(4, TmpDgv.RowCount - 1).Value = NumPag
            TmpDgv(5, TmpDgv.RowCount - 1).Value = Key.Macro(IndVar)
            ' On key rows, columns 6 and 7 hold the COM port and PLC index, not a position. That
            ' is why the page headers read "Row / COM" and "Col / Id.PLC".
            TmpDgv(6, TmpDgv.RowCount - 1).Value = Key.PortaCOM(IndVar)
            TmpDgv(7, TmpDgv.RowCount - 1).Value = Key.IndPLC(IndVar)
            TmpDgv(8, TmpDgv.RowCount - 1).Value = ResourcesLang(127)
            TmpDgv(9, TmpDgv.RowCount - 1).Value = IdRiga
            IdRiga += 1
        End If
    End Sub

    ''' <summary>
    ''' Adds one ladder row. Column 0 is TmpInd itself, and column 8 is the instrument name or "x".
    ''' </summary>
    Private Sub AggiungiRigaLadder(ByVal TmpDgv As ComponentFactory.Krypton.Toolkit.KryptonDataGridView, ByVal TmpInd As String, ByVal CompX As Integer, ByVal CompY As Integer, ByVal NumNet As Integer)
        'aggiunge variabile se è un indirizzo accettabile
        If IdOperandi.ContainsKey(TmpInd) Then
            TmpDgv.Rows.Add()
            TmpDgv.Item(0, TmpDgv.RowCount - 1).Value = TmpInd
            'list dell'index instruzion
            TmpDgv.Item(1, TmpDgv.RowCount - 1).Value = ElencoOperandi(IdOperandi(TmpInd)).Simbolico
            TmpDgv.Item(2, TmpDgv.RowCount - 1).Value = ElencoOperandi(IdOperandi(TmpInd)).Commento
            TmpDgv.Item(3, TmpDgv.RowCount - 1).Value = "x"
            TmpDgv.Item(4, TmpDgv.RowCount - 1).Value = NumNet
            TmpDgv.Item(5, TmpDgv.RowCount - 1).Value = "x"
            TmpDgv.Item(6, TmpDgv.RowCount - 1).Value = CompY
            TmpDgv.Item(7, TmpDgv.RowCount - 1).Value = CompX
            'in base alla dimensione orizz orizz segna una icona casella o bobina
            If Network(NumNet).Componenti(CompY)(CompX).Strumento >= 0 Then
                TmpDgv.Item(8, TmpDgv.RowCount - 1).Value = ResourcesLang(NomiStrumentiLadder(Network(NumNet).Componenti(CompY)(CompX).Strumento))
            Else
                TmpDgv.Item(8, TmpDgv.RowCount - 1).Value = "x"
            End If

            TmpDgv.Item(9, TmpDgv.RowCount - 1).Value = IdRiga

            IdRiga += 1
        End If
    End Sub

    Private Sub CheckSetRiferimenti_CheckedButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSetRiferimenti.CheckedButtonChanged
        'cambia il label di tipo ind
        lblTipoOp.Text = CheckSetRiferimenti.CheckedButton.Tag.ToString & Separatore
        'aggiorna la grid
        AggiornaGridView(CheckSetRiferimenti.CheckedButton.Tag.ToString)
    End Sub

    Private Sub CambioVisualizzazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPagine.Click, rbPLC.Click
        'cambia il codice (va sempre dopo)
        AggiornaGridView(CheckSetRiferimenti.CheckedButton.Tag.ToString)
    End Sub

    ''' <summary>
    ''' Saves the mode, the first visible row and the checked type. frmRiferimenti_Load restores
    ''' them the next time the window opens.
    ''' </summary>
    Private Sub frmRiferimenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'flag per l'ultima visualizzazione
        MemSelCrossRef = rbPLC.Checked
        'memorizza ultima riga
        MemFirstRowCross = dgvRiferimenti.FirstDisplayedScrollingRowIndex
        'memorizza l'ultima opzione
        MemOpCrossRef = CheckSetRiferimenti.CheckedButton.Tag.ToString
    End Sub

    Private Sub frmRiferimenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                ' F1 reaches the form because KeyPreview is True.
                btnView_Click(sender, e)
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "CrossReferences.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
        Exit Sub
    End Sub

    Private Sub frmRiferimenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim IndCheck As Integer
        Try
            'icona
            Me.Icon = SceltaIconaForm()
            ' Assegna le stringhe per la lingua


            rbPagine.Text = ResourcesLang(143)
            ' Programmable terminals show the ladder label and image (ImageList index 1). Others
            ' show the instruction-list label and image (index 0).
            rbPLC.Text = If(Terminale.Programmazione, ResourcesLang(104), ResourcesLang(70))
            rbPLC.Image = If(Terminale.Programmazione, ImageListPLC.Images.Item(1), ImageListPLC.Images.Item(0))
            'assegna titolo
            Me.Text = ResourcesLang(49)
            btnAggiorna.Text = ResourcesLang(447)
            btnView.Text = ResourcesLang(101) & " [F1]"
            btnChiudi.Text = ResourcesLang(202)
            btnCerca.Text = ResourcesLang(351)
            txtCerca.Text = String.Empty

            chkALL.Text = ResourcesLang(752)
            'disables checkbose which not used
            chkKEY.Visible = If(Terminale.Key.Count = 0 And Not Terminale.Display.ToUpper = "GRAPHIC", False, True)
            chkLED.Visible = If(Terminale.Leds = "NO", False, True)
            chkBLINK.Visible = If(Terminale.Leds = "NO", False, True)
            chkINPUT.Visible = If(NumINP + NumExpINP > 0, True, False)
            chkOUTPUT.Visible = If(NumOUT + NumExpOUT > 0, True, False)
            ' RTF, TIM, FRZ and CNT appear only when VERSIONE_PROGRAMMA is 0. RTF also requires
            ' Terminale.CanOpen.
            chkRTF.Visible = If(VERSIONE_PROGRAMMA = 0, Terminale.CanOpen, False)
            chkTIM.Visible = If(VERSIONE_PROGRAMMA = 0, True, False)
            chkFRZ.Visible = If(VERSIONE_PROGRAMMA = 0, True, False)
            chkCNT.Visible = If(VERSIONE_PROGRAMMA = 0, True, False)
            chkNVDATA.Visible = Terminale.Microprocessore.Contains("ARM,SERIES")
            GroupBoxCerca.Text = ResourcesLang(388)
            'setta gestione eventi inserimento (pgup pgdw,freccie direzionali)
            SetupEventHandlers()

            ' chkALL has an empty Tag, so a stored "all" selection is never matched by the loop
            ' and goes to the Else branch. A stored tag that matches no button leaves the designer
            ' default in place.
            If MemOpCrossRef IsNot Nothing AndAlso Not MemOpCrossRef = String.Empty Then
                For IndCheck = 0 To CheckSetRiferimenti.CheckButtons.Count - 1
                    If CheckSetRiferimenti.CheckButtons(IndCheck).Tag.ToString = MemOpCrossRef Then
                        ' Checking a button in the set raises CheckedButtonChanged, which already
                        ' rebuilds the grid. The grid can therefore be filled more than once
                        ' during load.
                        CheckSetRiferimenti.CheckButtons(IndCheck).Checked = True
                        Exit For
                    End If
                Next
            Else
                chkALL.Checked = True
            End If

            'se non programmabile rende non vis rbPAgine e riz la val a info
            rbPagine.Visible = If(Terminale.Display.ToUpper = "NONE", False, True)
            ' With display NONE the pages option cannot be chosen, and rbPLC is forced on below.
            rbPagine.Enabled = If(Terminale.Display.ToUpper = "NONE", False, True)

            'sulla base della selezione effettuata in precedenza visualizza rows/col o pagine
            rbPLC.Checked = If(Terminale.Display.ToUpper = "NONE", True, MemSelCrossRef)

            AggiornaGridView(CheckSetRiferimenti.CheckedButton.Tag.ToString)
            'restora l'ultima visualizzazione
            If MemFirstRowCross >= 0 AndAlso MemFirstRowCross <= dgvRiferimenti.RowCount - 1 Then dgvRiferimenti.FirstDisplayedScrollingRowIndex = MemFirstRowCross

            'aggiorna label
            lblTipoOp.Text = CheckSetRiferimenti.CheckedButton.Tag.ToString & Separatore

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub SetupEventHandlers()
        'setta gestione eventi inserimento (pgup pgdw,freccie direzionali)X Ctrl_MemMatter
        AddHandler Me.dgvRiferimenti.CellMouseDoubleClick, AddressOf Controls_DoubleClick
        AddHandler Me.dgvRiferimenti.KeyDown, AddressOf Controls_KeyDown

    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter in the grid runs the same jump as double-click and F1.
        If e.KeyCode = Keys.Enter Then
            'posizione vai al network
            Visualizza()
        End If
    End Sub

    Private Sub Controls_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        'posizione vai al network
        Visualizza()
    End Sub

End Class
