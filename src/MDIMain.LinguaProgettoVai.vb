' Keeps the per-language texts of the project in step with the language list, and drives the
' toolbar navigation between pages, alarms, networks and function blocks. Adding a language copies
' the language 0 texts into a new slot for every page, alarm, graphic object and variable.
' Deleting one moves the later slots down by one and drops the last, so slot keys stay contiguous
' from 0. The language combo sets the shared SelLang index that both routines and the display use.
' The navigation handlers move IdPag, IdAlr, IdNet or IdFB according to SelectView, reset the
' ladder cursor when the target differs from the grid tagged on dgvNetwork, and then call
' AggiornaDisplay. Option Compare Text makes each = comparison of strings here ignore case, so a
' display type of "text" also selects the text branches.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports ComponentFactory.Krypton.Toolkit
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports System.Resources.ResourceManager


Partial Public Class MDIMain
    Inherits KryptonForm

    ''' <summary>
    ''' Fills slot SelLang with a copy of language 0 in every text-mode page and alarm, or in every
    ''' graphic label, touch key, menu key, drop-down menu and graphic alarm label, then appends one
    ''' string set per variable. Add with key SelLang assumes that slot does not exist yet, so this
    ''' is for a language just created at index SelLang.
    ''' </summary>
    Public Sub AggiungiLinguaProgetto()

        'Aggiungo lingua corrente al progetto in caso questa non sia presente
        If Terminale.Display = "TEXT" Then
            ' Text mode keeps one entry per language on each page and alarm, so the language 0
            ' entry is simply added under the new key.
            For Each Pagina As StrutturaPaginaText In PaginaText
                Pagina.Testo.Add(SelLang, Pagina.Testo(0))
            Next
            For Each Allarme As StrutturaAllarmeText In AllarmeText
                Allarme.Testo.Add(SelLang, Allarme.Testo(0))
            Next
        Else
            For Each Pagina As StrutturaPaginaGrafica In PaginaGraph
                For Each Oggetto In Pagina.Oggetto
                    Select Case Oggetto.Tipo
                        Case StrutturaOggetto.TipoOggetto.Label
                            ' A new StrutturaTestoGraph is created and filled field by field, so
                            ' the new language gets its own text object with the same text,
                            ' colours, font, position and size as language 0 rather than the same
                            ' instance.
                            Oggetto.Testo.Add(SelLang, New StrutturaTestoGraph)
                            Oggetto.Testo(SelLang).Testo = Oggetto.Testo(0).Testo
                            Oggetto.Testo(SelLang).ForeColor = Oggetto.Testo(0).ForeColor
                            Oggetto.Testo(SelLang).BackColor = Oggetto.Testo(0).BackColor
                            Oggetto.Testo(SelLang).FontText = Oggetto.Testo(0).FontText
                            Oggetto.Testo(SelLang).X_Lang = Oggetto.Testo(0).X_Lang
                            Oggetto.Testo(SelLang).Y_Lang = Oggetto.Testo(0).Y_Lang
                            Oggetto.Testo(SelLang).Dim_Lang = Oggetto.Testo(0).Dim_Lang
                        Case StrutturaOggetto.TipoOggetto.Key_Touch
                            For Each Pulsante In Oggetto.KeyTouch
                                ' A touch key can hold several texts; each one gets its own copy
                                ' for the new language, built the same way as a label.
                                For Each Testo As StrutturaTestoKeyTouch In Pulsante.TextTouch
                                    Testo.Testo.Add(SelLang, New StrutturaTestoGraph)
                                    Testo.Testo(SelLang).Testo = Testo.Testo(0).Testo
                                    Testo.Testo(SelLang).ForeColor = Testo.Testo(0).ForeColor
                                    Testo.Testo(SelLang).BackColor = Testo.Testo(0).BackColor
                                    Testo.Testo(SelLang).FontText = Testo.Testo(0).FontText
                                    Testo.Testo(SelLang).X_Lang = Testo.Testo(0).X_Lang
                                    Testo.Testo(SelLang).Y_Lang = Testo.Testo(0).Y_Lang
                                    Testo.Testo(SelLang).Dim_Lang = Testo.Testo(0).Dim_Lang
                                Next
                            Next
                        Case StrutturaOggetto.TipoOggetto.Key_Menu
                            For Each Pulsante In Oggetto.KeyTouch
                                ' Menu keys keep one plain entry per language, set from language 0
                                ' through the indexer.
                                Pulsante.TextMenu(SelLang) = Pulsante.TextMenu(0)
                            Next
                        Case StrutturaOggetto.TipoOggetto.Menu_Tendina
                            For Each Pulsante In Oggetto.KeyTouch
                                Pulsante.TextMenu(SelLang) = Pulsante.TextMenu(0)
                            Next
                            ' Drop-down menus have six items, indexes 0 to 5; each gets an empty
                            ' entry under SelLang that is then overwritten with its language 0
                            ' text.
                            For i As Integer = 0 To 5
                                Oggetto.ItemMenuTendina(i).TextMenu.Add(SelLang, String.Empty)
                                Oggetto.ItemMenuTendina(i).TextMenu(SelLang) = Oggetto.ItemMenuTendina(i).TextMenu(0)
                            Next
                    End Select
                Next
            Next
            ' In graphic alarms only labels carry per-language text, so other object types are
            ' left alone.
            For Each Allarme As StrutturaAllarmeGrafico In AllarmeGraph
                For Each Oggetto As StrutturaOggetto In Allarme.Oggetto
                    If Oggetto.Tipo = StrutturaOggetto.TipoOggetto.Label Then
                        Oggetto.Testo.Add(SelLang, New StrutturaTestoGraph)
                        Oggetto.Testo(SelLang).Testo = Oggetto.Testo(0).Testo
                        Oggetto.Testo(SelLang).ForeColor = Oggetto.Testo(0).ForeColor
                        Oggetto.Testo(SelLang).BackColor = Oggetto.Testo(0).BackColor
                        Oggetto.Testo(SelLang).FontText = Oggetto.Testo(0).FontText
                        Oggetto.Testo(SelLang).X_Lang = Oggetto.Testo(0).X_Lang
                        Oggetto.Testo(SelLang).Y_Lang = Oggetto.Testo(0).Y_Lang
                        Oggetto.Testo(SelLang).Dim_Lang = Oggetto.Testo(0).Dim_Lang
                    End If
                Next
            Next
        End If
        'Aggiungo lo spazio alle stringhe delle variabili se non esiste nelle nuove lingue
        For Each Variabile As StrutturaVariabile In ElencoVariabili
            ' LingueStr is indexed by position: the new set is appended, so it sits at
            ' LingueStr.Count - 1 whatever SelLang is.
            Variabile.LingueStr.Add(New StrutturaVarStr)
            ' Array.Resize sizes the new set's arrays to the lengths of language 0's arrays; for
            ' example three entries in language 0's ElencoStringheV give a three-element array
            ' here, which the loop below fills.
            Array.Resize(Variabile.LingueStr(Variabile.LingueStr.Count - 1).ElencoStringheV, Variabile.LingueStr(0).ElencoStringheV.Count)
            Array.Resize(Variabile.LingueStr(Variabile.LingueStr.Count - 1).ElencoStringheF, Variabile.LingueStr(0).ElencoStringheF.Count)
            ' Element-by-element copy, so the new language starts with language 0's strings in
            ' both arrays.
            For i As Integer = 0 To Variabile.LingueStr(0).ElencoStringheV.Count - 1
                Variabile.LingueStr(Variabile.LingueStr.Count - 1).ElencoStringheV(i) = Variabile.LingueStr(0).ElencoStringheV(i)
            Next
            For i As Integer = 0 To Variabile.LingueStr(0).ElencoStringheF.Count - 1
                Variabile.LingueStr(Variabile.LingueStr.Count - 1).ElencoStringheF(i) = Variabile.LingueStr(0).ElencoStringheF(i)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Removes slot SelLang from every text holder by moving each later slot down one key and then
    ''' dropping the highest key. The arithmetic assumes Lingue already lists one language fewer
    ''' than the holders: with four languages (keys 0 to 3) and SelLang 1, Lingue.Count is 3, the
    ''' loop copies key 2 into 1 and key 3 into 2, and Remove(3) drops the last key.
    ''' </summary>
    Private Sub EliminaLinguaProgetto()

        'Elimino la lingua corrente dal progetto
        If Terminale.Display = "TEXT" Then
            For Each Pagina As StrutturaPaginaText In PaginaText
                For i As Integer = SelLang To Lingue.Count - 1
                    Pagina.Testo(i) = Pagina.Testo(i + 1)
                Next
                ' After the shift the highest key duplicates the one below it, so removing it
                ' leaves one entry per remaining language.
                Pagina.Testo.Remove(Lingue.Count)
            Next
            For Each Allarme As StrutturaAllarmeText In AllarmeText
                For i As Integer = SelLang To Lingue.Count - 1
                    Allarme.Testo(i) = Allarme.Testo(i + 1)
                Next
                Allarme.Testo.Remove(Lingue.Count)
            Next
        Else
            For Each Pagina As StrutturaPaginaGrafica In PaginaGraph
                For Each Oggetto In Pagina.Oggetto
                    Select Case Oggetto.Tipo
                        Case StrutturaOggetto.TipoOggetto.Label
                            For i As Integer = SelLang To Lingue.Count - 1
                                Oggetto.Testo(i) = Oggetto.Testo(i + 1)
                            Next
                            Oggetto.Testo.Remove(Lingue.Count)
                        Case StrutturaOggetto.TipoOggetto.Key_Touch
                            For Each Pulsante In Oggetto.KeyTouch
                                For Each Testo As StrutturaTestoKeyTouch In Pulsante.TextTouch
                                    For i As Integer = SelLang To Lingue.Count - 1
                                        Testo.Testo(i) = Testo.Testo(i + 1)
                                    Next
                                    Testo.Testo.Remove(Lingue.Count)
                                Next
                            Next
                        Case StrutturaOggetto.TipoOggetto.Key_Menu
                            For Each Pulsante In Oggetto.KeyTouch
                                For i As Integer = SelLang To Lingue.Count - 1
                                    Pulsante.TextMenu(i) = Pulsante.TextMenu(i + 1)
                                Next
                                Pulsante.TextMenu.Remove(Lingue.Count)
                            Next
                        Case StrutturaOggetto.TipoOggetto.Menu_Tendina
                            For Each Pulsante In Oggetto.KeyTouch
                                For i As Integer = SelLang To Lingue.Count - 1
                                    Pulsante.TextMenu(i) = Pulsante.TextMenu(i + 1)
                                Next
                                Pulsante.TextMenu.Remove(Lingue.Count)
                            Next
                            ' All six drop-down items are shifted the same way; the inner counter
                            ' is l because i already counts the items.
                            For i As Integer = 0 To 5
                                For l As Integer = SelLang To Lingue.Count - 1
                                    Oggetto.ItemMenuTendina(i).TextMenu(l) = Oggetto.ItemMenuTendina(i).TextMenu(l + 1)
                                Next
                                Oggetto.ItemMenuTendina(i).TextMenu.Remove(Lingue.Count)
                            Next
                    End Select
                Next
            Next
            For Each Allarme As StrutturaAllarmeGrafico In AllarmeGraph
                For Each Oggetto As StrutturaOggetto In Allarme.Oggetto
                    ' As when adding, only labels in graphic alarms hold per-language text.
                    If Oggetto.Tipo = StrutturaOggetto.TipoOggetto.Label Then
                        For i As Integer = SelLang To Lingue.Count - 1
                            Oggetto.Testo(i) = Oggetto.Testo(i + 1)
                        Next
                        Oggetto.Testo.Remove(Lingue.Count)
                    End If
                Next
            Next
        End If
        'Elimino le stringhe delle variabili della lingua corrente
        For Each Variabile As StrutturaVariabile In ElencoVariabili
            ' The same shift is applied to the positional list of string sets.
            For i As Integer = SelLang To Lingue.Count - 1
                Variabile.LingueStr(i) = Variabile.LingueStr(i + 1)
            Next
            ' RemoveAt runs only while the list still has more sets than languages, so a list
            ' already at that length is left as it is.
            If Variabile.LingueStr.Count > Lingue.Count Then Variabile.LingueStr.RemoveAt(Lingue.Count)
        Next
    End Sub

    ''' <summary>
    ''' Makes the combo box index the shared SelLang used by every language-dependent routine. The
    ''' display is redrawn only when the index actually changed, while the flag image and the
    ''' language label are refreshed on every call.
    ''' </summary>
    Public Sub tscbLingua_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbLingua.SelectedIndexChanged
        Dim LinguaOld As Integer = SelLang
        SelLang = tscbLingua.SelectedIndex
        If SelLang <> LinguaOld Then AggiornaDisplay()
        tslFlag.Image = AggiornaBandieraLingua()
        ' ResourcesLang(17) is the prefix shown before the chosen language name.
        lblLingua.Text = ResourcesLang(17) + " : " + tscbLingua.Text
        lblLingua.Values.Image = tslFlag.Image
        FlgFocus = True
    End Sub

    ''' <summary>
    ''' Asks for a target index with frmGoTo and jumps to it in the current view.
    ''' </summary>
    Private Sub Vai(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbVai.Click, tsmVai.Click
        'tipo Immagine 0=Page 1=Alarm 2=Network
        If SelectView = 0 Then
            ImgBackRichiesta = 0
        ElseIf SelectView = 1 Then
            ImgBackRichiesta = 1
        ElseIf SelectView = 2 Then
            ImgBackRichiesta = 2
        Else
            ImgBackRichiesta = 21
        End If

        'Apro la form che rchiede il numero dell pagina
        Risposta = String.Empty
        frmGoTo.ShowDialog()
        If Risposta = String.Empty Then Exit Sub
        If SelectView = 0 Then
            IdPag = CType(Risposta, Integer)
        ElseIf SelectView = 1 Then
            IdAlr = CType(Risposta, Integer)
        ElseIf SelectView = 2 Then
            IdNet = CType(Risposta, Integer)
            ' The ladder cursor goes back to a 1x1 selection at column 0, row 0 only when
            ' dgvNetwork's Tag names a different network; for example with Tag "Net3" a jump to
            ' network 3 keeps the cursor where it was.
            If dgvNetwork.Tag.ToString <> "Net" + IdNet.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        Else
            IdFB = CType(Risposta, Integer)
            ' Same cursor rule for function blocks, whose grid Tag is "FB_" followed by the index.
            If dgvNetwork.Tag.ToString <> "FB_" + IdFB.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        End If
        AggiornaDisplay()
    End Sub

    ''' <summary>
    ''' Jumps to index 0 of the current view; when the index is already 0 or less it returns without
    ''' redrawing.
    ''' </summary>
    Private Sub Primo(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrimo.Click, tsmPrimo.Click
        If SelectView = 0 Then
            If IdPag <= 0 Then Exit Sub
            IdPag = 0
        ElseIf SelectView = 1 Then
            If IdAlr <= 0 Then Exit Sub
            IdAlr = 0
        ElseIf SelectView = 2 Then
            If IdNet <= 0 Then Exit Sub
            IdNet = 0
            If dgvNetwork.Tag.ToString <> "Net" + IdNet.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        Else
            If IdFB <= 0 Then Exit Sub
            IdFB = 0
            If dgvNetwork.Tag.ToString <> "FB_" + IdFB.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        End If
        AggiornaDisplay()
    End Sub

    ''' <summary>
    ''' Steps back one index; the guard stops at 0, so this never takes an index below 0, and the
    ''' cursor reset follows the same Tag rule as Vai.
    ''' </summary>
    Private Sub Precedente(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrecedente.Click, tsmPrecedente.Click
        If SelectView = 0 Then
            If IdPag <= 0 Then Exit Sub
            IdPag -= 1
        ElseIf SelectView = 1 Then
            If IdAlr <= 0 Then Exit Sub
            IdAlr -= 1
        ElseIf SelectView = 2 Then
            If IdNet <= 0 Then Exit Sub
            IdNet -= 1
            If dgvNetwork.Tag.ToString <> "Net" + IdNet.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        Else
            If IdFB <= 0 Then Exit Sub
            IdFB -= 1
            If dgvNetwork.Tag.ToString <> "FB_" + IdFB.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        End If
        AggiornaDisplay()
    End Sub

    ''' <summary>
    ''' Steps forward one index, stopping at the last valid one for the current view.
    ''' </summary>
    Private Sub Successivo(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSuccessivo.Click, tsmSuccessivo.Click
        ' Page and alarm limits come from the text or graphic lists according to the display type;
        ' for example with five graphic pages, IdPag 4 meets 4 >= 5 - 1 and the call returns
        ' unchanged.
        Dim MaxPag As Integer = If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count, PaginaGraph.Count)
        Dim MaxAlr As Integer = If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count, AllarmeGraph.Count)

        If SelectView = 0 Then
            If IdPag >= MaxPag - 1 Then Exit Sub
            IdPag += 1
        ElseIf SelectView = 1 Then
            If IdAlr >= MaxAlr - 1 Then Exit Sub
            IdAlr += 1
        ElseIf SelectView = 2 Then
            ' Networks and function blocks are bounded by their own list counts; an empty list
            ' gives Count - 1 = -1, so any index returns at once.
            If IdNet >= Network.Count - 1 Then Exit Sub
            IdNet += 1
            If dgvNetwork.Tag.ToString <> "Net" + IdNet.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        Else
            If IdFB >= FunctionBlock.Count - 1 Then Exit Sub
            IdFB += 1
            If dgvNetwork.Tag.ToString <> "FB_" + IdFB.ToString Then
                CursoreLadder.Col = 0
                CursoreLadder.DimCol = 1
                CursoreLadder.Row = 0
                CursoreLadder.DimRow = 1
            End If
        End If
        AggiornaDisplay()
    End Sub


End Class
