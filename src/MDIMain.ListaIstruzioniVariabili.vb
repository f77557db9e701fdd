' Drives two parts of the main form: the instruction-list editor, which is a full and a small rich
' text box with line-number gutters beside them, and the variable list view.
' FormatLineListaIstruzioni colours one line at a time and sets FlgOnLoad while it edits, so the
' TextChanged handler ignores its own changes. Edits made in the small editor are copied into the
' full one, and the gutters are renumbered from the first visible line. Adding or deleting a
' variable brackets the change with SalvaUndo(12, True) and SalvaUndo(12, False), then rebuilds
' lwVariabili from ElencoVariabili. Option Compare Text makes every string comparison here
' case-insensitive, including control names and type names.
Option Compare Text
Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports ComponentFactory.Krypton.Toolkit
Imports System.Security.Cryptography
Partial Public Class MDIMain
    Inherits KryptonForm

#Region "Variabili Form"
#End Region

#Region "Controlli"
#End Region

#Region "Funzioni/Subroutine"
    ''' <summary>
    ''' Formats line SelectLine of one editor. A non-negative IniSelLine picks the line. A negative
    ''' IniSelLine formats the previously stored SelectLine and then moves SelectLine to the caret's
    ''' line at the end, so the next call formats that line.
    ''' </summary>
    Public Sub FormatLineListaIstruzioni(ByVal IniSelLine As Integer, ByVal FlgListSmall As Boolean)
        'EVIDENZIAZIONE e formattazione
        'della riga attualmente selezionata
        If IniSelLine >= 0 Then SelectLine = IniSelLine
        ' Lines past the end are skipped. For example, with 5 lines and SelectLine 5 nothing is
        ' formatted.
        If (If(FlgListSmall, rtbListaIstruzioniSmall.Lines.Count, rtbListaIstruzioni.Lines.Count) > SelectLine) Then
            ' Suppresses ListaIstruzioni_TextChanged while the tab insertion and colour changes
            ' below alter the text. It is cleared again once the caret is restored.
            FlgOnLoad = True
            ' The caret position is saved so the user's cursor goes back to where it was after the
            ' selection has been moved around for colouring.
            Dim CurrSel As Integer = If(FlgListSmall, rtbListaIstruzioniSmall.SelectionStart, rtbListaIstruzioni.SelectionStart)
            Dim Line As String = String.Empty
            If FlgListSmall Then
                Line = rtbListaIstruzioniSmall.Lines(SelectLine)
                ' Non-empty lines that start with neither a tab nor ";" get a leading tab. Line
                ' keeps the text from before the insertion, and the extra tab only adds an empty
                ' token that the split below skips.
                If Line.Length > 0 AndAlso Line.Substring(0, 1) <> ControlChars.Tab AndAlso Line.Substring(0, 1) <> ";" Then
                    'Devo aggiungere TAB per forzare la indentazione
                    rtbListaIstruzioniSmall.SelectionStart = rtbListaIstruzioniSmall.GetFirstCharIndexFromLine(SelectLine)
                    If rtbListaIstruzioniSmall.Lines.Count <= SelectLine + 1 Then
                        rtbListaIstruzioniSmall.SelectionLength = rtbListaIstruzioniSmall.TextLength - rtbListaIstruzioniSmall.SelectionStart - 1
                    Else
                        ' Next line start minus this line start, minus 1, leaves out the line
                        ' break. For example, starts at 10 and 16 give a length of 5 for a
                        ' 5-character line.
                        rtbListaIstruzioniSmall.SelectionLength = rtbListaIstruzioniSmall.GetFirstCharIndexFromLine(SelectLine + 1) - rtbListaIstruzioniSmall.SelectionStart - 1
                    End If
                    Dim TmpText = rtbListaIstruzioniSmall.SelectedText
                    ' Assigning SelectedText replaces the selected line body with the tab-prefixed
                    ' copy.
                    rtbListaIstruzioniSmall.SelectedText = ControlChars.Tab & TmpText
                End If
            Else
                Line = rtbListaIstruzioni.Lines(SelectLine)
                If Line.Length > 0 AndAlso Line.Substring(0, 1) <> ControlChars.Tab AndAlso Line.Substring(0, 1) <> ";" Then
                    'Devo aggiungere TAB per forzare la indentazione
                    rtbListaIstruzioni.SelectionStart = rtbListaIstruzioni.GetFirstCharIndexFromLine(SelectLine)
                    If rtbListaIstruzioni.Lines.Count <= SelectLine + 1 Then
                        rtbListaIstruzioni.SelectionLength = rtbListaIstruzioni.TextLength - rtbListaIstruzioni.SelectionStart - 1
                    Else
                        rtbListaIstruzioni.SelectionLength = rtbListaIstruzioni.GetFirstCharIndexFromLine(SelectLine + 1) - rtbListaIstruzioni.SelectionStart - 1
                    End If
                    Dim TmpText = rtbListaIstruzioni.SelectedText
                    rtbListaIstruzioni.SelectedText = ControlChars.Tab & TmpText
                End If
            End If

            ' Consecutive separators produce empty strings, and the loop skips them.
            Dim Line2() As String = Line.Split(New Char() {" "c, ControlChars.Tab})
            'Devo analizzare le parole chiave
            '- Istruzioni
            '- Parametri
            '- Commenti
            Dim FlgLabel As Boolean = True
            ' Set once a ";" is met. From then on every remaining word keeps the comment colour.
            Dim FlgCommenteFind As Boolean = False
            For idWord As Integer = 0 To Line2.Count - 1
                If Line2(idWord) <> String.Empty Then
                    ' The first non-empty word is the instruction. If that word is ";" the whole
                    ' line takes the comment colour instead.
                    If FlgLabel Then
                        If Line2(idWord) = ";" Then
                            If FlgListSmall Then
                                rtbListaIstruzioniSmall.SelectionStart = rtbListaIstruzioniSmall.GetFirstCharIndexFromLine(SelectLine)
                                If rtbListaIstruzioniSmall.Lines.Count <= SelectLine + 1 Then
                                    rtbListaIstruzioniSmall.SelectionLength = rtbListaIstruzioniSmall.TextLength - rtbListaIstruzioniSmall.SelectionStart - 1
                                Else
                                    rtbListaIstruzioniSmall.SelectionLength = rtbListaIstruzioniSmall.GetFirstCharIndexFromLine(SelectLine + 1) - rtbListaIstruzioniSmall.SelectionStart - 1
                                End If
                                rtbListaIstruzioniSmall.SelectionColor = My.Settings.ColoreCommenti
                            Else
                                rtbListaIstruzioni.SelectionStart = rtbListaIstruzioni.GetFirstCharIndexFromLine(SelectLine)
                                If rtbListaIstruzioni.Lines.Count <= SelectLine + 1 Then
                                    rtbListaIstruzioni.SelectionLength = rtbListaIstruzioni.TextLength - rtbListaIstruzioni.SelectionStart - 1
                                Else
                                    rtbListaIstruzioni.SelectionLength = rtbListaIstruzioni.GetFirstCharIndexFromLine(SelectLine + 1) - rtbListaIstruzioni.SelectionStart - 1
                                End If
                                rtbListaIstruzioni.SelectionColor = My.Settings.ColoreCommenti
                            End If
                            FlgCommenteFind = True
                        Else
                            If FlgListSmall Then
                                Dim FirstIndexLine As Integer = rtbListaIstruzioniSmall.GetFirstCharIndexFromLine(SelectLine)
                                ' Find searches whole words starting at the line's first
                                ' character, so the first match at or after that point is
                                ' coloured. A word that appears twice in the line recolours its
                                ' first occurrence.
                                rtbListaIstruzioniSmall.SelectionStart = rtbListaIstruzioniSmall.Find(Line2(idWord), FirstIndexLine, RichTextBoxFinds.WholeWord)
                                rtbListaIstruzioniSmall.SelectionLength = Line2(idWord).Length
                                rtbListaIstruzioniSmall.SelectionColor = My.Settings.ColoreIstruzioni
                            Else
                                Dim FirstIndexLine As Integer = rtbListaIstruzioni.GetFirstCharIndexFromLine(SelectLine)
                                rtbListaIstruzioni.SelectionStart = rtbListaIstruzioni.Find(Line2(idWord), FirstIndexLine, RichTextBoxFinds.WholeWord)
                                rtbListaIstruzioni.SelectionLength = Line2(idWord).Length
                                rtbListaIstruzioni.SelectionColor = My.Settings.ColoreIstruzioni
                            End If
                        End If
                        FlgLabel = False
                    Else
                        'EVIDENZIO IL COLORE DEL PARAMETRO
                        '--> Commento su ";"
                        Dim FirstIndexLine As Integer
                        ' Each parameter word is first given the comment colour, then either kept
                        ' in it or switched to ForePlc. For example, in "LD M0 ; start", LD gets
                        ' the instruction colour, M0 gets ForePlc, and ";" and "start" get the
                        ' comment colour.
                        If FlgListSmall Then
                            FirstIndexLine = rtbListaIstruzioniSmall.GetFirstCharIndexFromLine(SelectLine)
                            rtbListaIstruzioniSmall.SelectionStart = rtbListaIstruzioniSmall.Find(Line2(idWord), FirstIndexLine, RichTextBoxFinds.WholeWord)
                            rtbListaIstruzioniSmall.SelectionLength = Line2(idWord).Length
                            rtbListaIstruzioniSmall.SelectionColor = My.Settings.ColoreCommenti
                        Else
                            FirstIndexLine = rtbListaIstruzioni.GetFirstCharIndexFromLine(SelectLine)
                            rtbListaIstruzioni.SelectionStart = rtbListaIstruzioni.Find(Line2(idWord), FirstIndexLine, RichTextBoxFinds.WholeWord)
                            rtbListaIstruzioni.SelectionLength = Line2(idWord).Length
                            rtbListaIstruzioni.SelectionColor = My.Settings.ColoreCommenti
                        End If
                        If Line2(idWord) = ";" OrElse FlgCommenteFind Then
                            If FlgListSmall Then
                                rtbListaIstruzioniSmall.SelectionColor = My.Settings.ColoreCommenti
                            Else
                                rtbListaIstruzioni.SelectionColor = My.Settings.ColoreCommenti
                            End If
                            FlgCommenteFind = True
                        Else
                            If FlgListSmall Then
                                rtbListaIstruzioniSmall.SelectionColor = My.Settings.ForePlc
                            Else
                                rtbListaIstruzioni.SelectionColor = My.Settings.ForePlc
                            End If
                        End If
                    End If
                End If
            Next
            ' Restoring the caret with zero length and ForePlc means newly typed text does not
            ' inherit the last colour applied.
            If FlgListSmall Then
                rtbListaIstruzioniSmall.SelectionStart = CurrSel
                rtbListaIstruzioniSmall.SelectionLength = 0
                rtbListaIstruzioniSmall.SelectionColor = My.Settings.ForePlc
            Else
                rtbListaIstruzioni.SelectionStart = CurrSel
                rtbListaIstruzioni.SelectionLength = 0
                rtbListaIstruzioni.SelectionColor = My.Settings.ForePlc
            End If
            FlgOnLoad = False
        End If
        ' Runs even when the line was out of range, so SelectLine still follows the caret.
        If FlgListSmall Then
            If IniSelLine < 0 Then SelectLine = rtbListaIstruzioniSmall.GetLineFromCharIndex(rtbListaIstruzioniSmall.SelectionStart)
        Else
            If IniSelLine < 0 Then SelectLine = rtbListaIstruzioni.GetLineFromCharIndex(rtbListaIstruzioni.SelectionStart)
        End If
    End Sub

    ''' <summary>
    ''' Shared by both editors. The assignment from the small box into the full one can raise the
    ''' full box's TextChanged, which re-enters here and takes the non-copy path.
    ''' </summary>
    Private Sub ListaIstruzioni_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbListaIstruzioni.TextChanged, rtbListaIstruzioniSmall.TextChanged
        If FlgOnLoad Then Return

        Dim Txt As RichTextBox = sender
        If Txt.Name = "rtbListaIstruzioniSmall" Then
            rtbListaIstruzioni.Text = rtbListaIstruzioniSmall.Text
        End If
        ' Reuses the scroll handler so the gutter numbering matches the first visible line after
        ' an edit.
        ListaIstruzioni_VScroll(sender, e)
        AggiornaUndoRedo()
    End Sub

    ''' <summary>
    ''' The character at client point (0,0) is the top-left visible character, and its line index is
    ''' the first visible line. That index goes to the gutter paired with the sender.
    ''' </summary>
    Private Sub ListaIstruzioni_VScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbListaIstruzioni.VScroll, rtbListaIstruzioniSmall.VScroll
        Dim Txt As RichTextBox = sender
        If Txt.Name = "rtbListaIstruzioni" Then
            AggiornaNumeroRighe(rtbListaIstruzioni.GetLineFromCharIndex(rtbListaIstruzioni.GetCharIndexFromPosition(New Point(0, 0))), rtbNumRighe)
        Else
            AggiornaNumeroRighe(rtbListaIstruzioniSmall.GetLineFromCharIndex(rtbListaIstruzioniSmall.GetCharIndexFromPosition(New Point(0, 0))), rtbNumRigheSmall)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the gutter with 51 numbers, from IdIni+1 to IdIni+51, however many lines the editor
    ''' has. For example, IdIni 10 gives "11." through "61.". The last number has no trailing CrLf,
    ''' so no empty line follows it.
    ''' </summary>
    Sub AggiornaNumeroRighe(ByVal IdIni As Integer, ByRef TmpRTB As RichTextBox)
        TmpRTB.Clear()
        Dim NumRighe As Integer = 50
        For i As Integer = IdIni To IdIni + NumRighe
            If i = IdIni + NumRighe Then
                TmpRTB.Text &= (i + 1).ToString & "."
            Else
                TmpRTB.Text &= (i + 1).ToString & "." & ControlChars.CrLf
            End If
        Next
        ' Selecting everything lets the right alignment apply to every paragraph. A zero length
        ' then collapses the selection.
        TmpRTB.SelectAll()
        TmpRTB.SelectionAlignment = HorizontalAlignment.Right
        TmpRTB.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Rebuilds lwVariabili from ElencoVariabili. The columns are index, name, type, address,
    ''' symbolic operand name, dimension, external destination, minimum and maximum. Any exception
    ''' shows a message, sets FlgOK to False and closes the form.
    ''' </summary>
    Sub AggiornaElencoVariabili()
        Try
            ' Ciclo su tutti gli elementi del generic list
            Dim cont As Integer = 0
            Me.lwVariabili.Items.Clear()
            ' An empty list just clears the view and leaves SelectVar and SaveTopItem untouched.
            If ElencoVariabili.Count = 0 Then
                Return
            End If

            For Each TmpVar As StrutturaVariabile In ElencoVariabili
                Dim TmpNome As String = String.Empty
                ' IdOperandi maps an address to an index in ElencoOperandi. Unmapped addresses
                ' show an empty symbolic name.
                If IdOperandi.ContainsKey(TmpVar.IndirizzoVar) Then TmpNome = ElencoOperandi(IdOperandi(TmpVar.IndirizzoVar)).Simbolico
                ' "x" stays when the ladder is not interpreted or when no external variable
                ' targets this address.
                Dim VarExtDest As String = "x"
                If Terminale.LadderInterpretato Then
                    For idVarExt As Integer = 0 To VariabiliEsterne.Count - 1
                        ' The key is built as "DATA", Separatore and DataDest, then compared with
                        ' the variable's address. The first matching external variable wins.
                        If ("DATA" & Separatore & VariabiliEsterne(idVarExt).DataDest) = TmpVar.IndirizzoVar Then
                            VarExtDest = VariabiliEsterne(idVarExt).Nome & ":" & VariabiliEsterne(idVarExt).DataDest
                            Exit For
                        End If
                    Next
                End If
                Dim lvi As ListViewItem
                ' DATE, TIME and DOW variables show "Internal" in place of an address and no
                ' symbolic name.
                If TmpVar.TipoVar = "DATE" Or TmpVar.TipoVar = "TIME" Or TmpVar.TipoVar = "DOW" Then
                    Dim Str() As String = New String() {cont.ToString, TmpVar.Nome, TmpVar.TipoVar, "Internal", String.Empty, TmpVar.Dimensione, VarExtDest, TmpVar.Minimo, TmpVar.Massimo}
                    lvi = New ListViewItem(Str)
                Else
                    Dim Str() As String = New String() {cont.ToString, TmpVar.Nome, TmpVar.TipoVar, TmpVar.IndirizzoVar, TmpNome, TmpVar.Dimensione, VarExtDest, TmpVar.Minimo, TmpVar.Massimo}
                    lvi = New ListViewItem(Str)
                End If
                Me.lwVariabili.Items.Add(lvi)
                ' cont tracks the item index, which equals the variable's position in
                ' ElencoVariabili.
                cont += 1
            Next
            ' Clamps the selection after the list shrinks. For example, with 5 variables a
            ' SelectVar of 5 becomes 4.
            If SelectVar > ElencoVariabili.Count - 1 Then SelectVar = ElencoVariabili.Count - 1
            ' SaveTopItem is the item that was on top before the rebuild. It is matched by its
            ' first-column text, which is its old index, against each new item's index. TopItem is
            ' assigned again after the selection so the view stays on that row.
            If SaveTopItem IsNot Nothing And SelectVar >= 0 Then
                For Each itm As ListViewItem In lwVariabili.Items
                    If itm.Index.ToString = SaveTopItem.Text Then
                        lwVariabili.TopItem = itm
                        lwVariabili.Items(SelectVar).Selected = True
                        lwVariabili.TopItem = itm
                        Exit For
                    End If

                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The menu entry and the button both clear FiltroVar before starting the add.
    ''' </summary>
    Sub AggiungiVar(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAggiungiVar.Click, btnAggiungiVar.Click
        FiltroVar = String.Empty
        EseguiAggiungiVar(True)
    End Sub

    ''' <summary>
    ''' Proposes "VAR_" plus the current count padded to three digits, so 7 existing variables give
    ''' "VAR_007". An empty result, which Cancel also returns, aborts before any undo step is saved.
    ''' </summary>
    Sub EseguiAggiungiVar(ByVal FlgIniNewVar As Boolean)
        Try
            Dim TmpNome As String = InputBox(ResourcesLang(235) & ControlChars.CrLf & "[MAX 20 char]", ResourcesLang(220), "VAR_" & ElencoVariabili.Count.ToString.PadLeft(3, "0"c))
            If TmpNome = String.Empty Then Return

            SalvaUndo(12, True)
            ElencoVariabili.Add(New StrutturaVariabile)
            ' Names longer than ALTEZZA_BAR characters are cut to that length.
            ElencoVariabili(ElencoVariabili.Count - 1).Nome = If(TmpNome.Length > ALTEZZA_BAR, TmpNome.Substring(0, ALTEZZA_BAR), TmpNome)
            ' IdVar is set to the variable's position in the list.
            ElencoVariabili(ElencoVariabili.Count - 1).IdVar = (ElencoVariabili.Count - 1)
            ' One string entry is added per language so that LingueStr indexes line up with
            ' Lingue.
            For cont As Integer = 0 To Lingue.Count - 1
                ElencoVariabili(ElencoVariabili.Count - 1).LingueStr.Add(New StrutturaVarStr)
            Next
            Dim OldSelVar As Integer = SelectVar
            SelectVar = (ElencoVariabili.Count - 1)
            ' With FiltroVar "TACHI", every language gets a one-element ElencoStringheV and an
            ' empty ElencoStringheF, because a ReDim to -1 gives an empty array.
            If FiltroVar = "TACHI" Then
                For cont As Integer = 0 To ElencoVariabili(SelectVar).LingueStr.Count - 1
                    ReDim Preserve ElencoVariabili(SelectVar).LingueStr(cont).ElencoStringheV(0)
                    ReDim Preserve ElencoVariabili(SelectVar).LingueStr(cont).ElencoStringheF(-1)
                Next
            End If
            ' The dialog reads SelectVar, SelVarInPage and FlgNewVar, and it reports acceptance
            ' through FlgOK.
            SelVarInPage = -1
            FlgNewVar = FlgIniNewVar
            frmVariabile.ShowDialog()
            FlgNewVar = False
            ' On cancel, the undo counter step taken by SalvaUndo(12, True) is dropped, the
            ' appended variable is removed and the previous selection is restored.
            If Not FlgOK Then
                NumOpUndo -= 1
                AggiornaUndoRedo()
                ElencoVariabili.RemoveAt(ElencoVariabili.Count - 1)
                SelectVar = OldSelVar
            Else
                SalvaUndo(12, False)
            End If
            ' Captured before the rebuild so AggiornaElencoVariabili can restore the scroll
            ' position.
            SaveTopItem = lwVariabili.TopItem
            AggiornaElencoVariabili()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the last selected index. With no selection, Selected keeps its default of 0, so the
    ''' first variable is offered. SalvaUndo(12, False) runs whether or not the user confirmed.
    ''' </summary>
    Sub CancellaVar(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmCancellaVar.Click, btnCancellaVar.Click
        Try
            Dim Selected As Integer
            For Each itm As ListViewItem In lwVariabili.SelectedItems
                Selected = itm.Index
            Next
            EseguiCancellazioneVariabile(Selected)
            ' The button takes Krypton's ButtonEnabled value, while the menu item takes a Boolean.
            btnCancellaVar.Enabled = If(lwVariabili.SelectedItems.Count >= 1, ButtonEnabled.True, ButtonEnabled.False)
            tsmCancellaVar.Enabled = If(lwVariabili.SelectedItems.Count < 1, False, True)
            AggiornaDisplay()
            SalvaUndo(12, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, saves undo, removes every page reference to the variable, deletes it and
    ''' rebuilds the list.
    ''' </summary>
    Sub EseguiCancellazioneVariabile(ByVal Selected As Integer)
        Dim Risp As MsgBoxResult = MsgBox((ResourcesLang(240) & " Var : " & ElencoVariabili(Selected).Nome), MsgBoxStyle.Question + MsgBoxStyle.YesNo, ResourcesLang(221))
        If Risp = MsgBoxResult.Yes Then
            SalvaUndo(12, True)
            'Cerco tutti gli oggetti che hanno questo IdVar e rimuovo assegnamento
            If Terminale.Display = "TEXT" Then
                For i2 As Integer = 0 To PaginaText.Count - 1
                    Dim Removed As Boolean
                    ' The For Each stops at each removal with Exit For, because changing the
                    ' collection would break the enumeration. The pass is then repeated until one
                    ' finds nothing to remove.
                    Do
                        Removed = False
                        For Each tmpVarPag As StrutturaVariabilePagina In PaginaText(i2).Variabili
                            If tmpVarPag.IdVar = Selected Then
                                'Cancello solo lo spazio e non modifico le linee successive
                                Dim Lung As Integer = CalcolaLunghezzaVariabile(tmpVarPag.IdVar)
                                PaginaText(i2).Variabili.Remove(tmpVarPag)
                                Dim tmpStr As String
                                For cont As Integer = 0 To Lingue.Count - 1
                                    ' The offset is Riga times NumCols plus Colonna. For example,
                                    ' Riga 2, NumCols 20 and Colonna 5 give 45, so 45 characters
                                    ' are kept, Lung spaces are appended and the rest resumes at
                                    ' 45+Lung. Text length and later positions stay the same.
                                    tmpStr = PaginaText(i2).Testo(cont).Substring(0, (tmpVarPag.Riga * Terminale.NumCols) + tmpVarPag.Colonna) & StrDup(Lung, " ")
                                    PaginaText(i2).Testo(cont) = tmpStr & PaginaText(i2).Testo(cont).Substring(tmpStr.Length)
                                Next
                                Removed = True
                                Exit For
                            End If
                        Next
                    Loop While Removed
                Next
            Else
                For i As Integer = 0 To PaginaGraph.Count - 1
                    Dim Removed As Boolean
                    Do
                        Removed = False
                        For Each TmpObj As StrutturaOggetto In PaginaGraph(i).Oggetto
                            ' Only these object types are checked for a variable binding and
                            ' removed.
                            If ((TmpObj.Tipo = IdObjEnum.VariabileWrite) Or (TmpObj.Tipo = IdObjEnum.VariabileRead) Or (TmpObj.Tipo = IdObjEnum.VariabileDisplay) Or
                                (TmpObj.Tipo = IdObjEnum.TastieraAlfa) Or (TmpObj.Tipo = IdObjEnum.TastieraNum) Or (TmpObj.Tipo = IdObjEnum.TastieraNumEnter) Or (TmpObj.Tipo = IdObjEnum.VariabileSel) Or
                                (TmpObj.Tipo = IdObjEnum.VariabileBar)) Then
                                If TmpObj.IdVar = Selected Then
                                    PaginaGraph(i).Oggetto.Remove(TmpObj)
                                    Removed = True
                                    Exit For
                                End If
                            End If
                        Next
                    Loop While Removed
                Next
            End If
            ' Later variables shift down one position. AggiornaIndiciVariabili receives the
            ' removed index after the list has been rebuilt.
            ElencoVariabili.RemoveAt(Selected)
            ' On a graphic display with no variables left, the object selection is cleared.
            If Terminale.Display = "GRAPHIC" And ElencoVariabili.Count <= 0 Then
                ReDim OggettiSelezionati(-1)
                SelObj = Nothing
            End If
            ' The top item is saved before the rebuild so the scroll position survives the
            ' deletion.
            SaveTopItem = lwVariabili.TopItem
            lwVariabili.Items.RemoveAt(Selected)
            AggiornaElencoVariabili()
            AggiornaIndiciVariabili(Selected)
        End If
    End Sub

    Private Sub lwVariabili_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lwVariabili.KeyDown
        ' Enter opens the editor for the variable.
        If e.KeyCode <> Keys.Enter Then Return
        EditVariabile()
    End Sub

    Private Sub lwVariabili_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lwVariabili.MouseClick
        ' Only a left click opens the editor.
        If e.Button <> MouseButtons.Left Then Return
        EditVariabile()
    End Sub

    Private Sub lwVariabili_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lwVariabili.MouseDown
        Try
            If e.Button <> MouseButtons.Left Then Return
            ' Starts a drag whose data is SelectVar as text. DoDragDrop does not return until the
            ' drop ends.
            lwVariabili.DoDragDrop(SelectVar.ToString, DragDropEffects.Copy Or DragDropEffects.Move)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
