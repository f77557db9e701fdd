' Pastes the clipboard content held in the shared TagliaCopiaIncolla fields into the item being
' edited, and copies ladder components and graphic objects field by field. The paste handler
' branches on SelectView and Terminale.Display. Network and function-block views rebuild line
' comments and the component grid. Text displays overwrite page or alarm text. Graphic displays
' clear the target's objects and then recreate each copied object. Option Compare Text makes every
' string comparison here case-insensitive, including the Display check against "TEXT".
' CopiaOggettoGrafico fills the TagliaCopiaIncollaOggetti list, which the graphic paste reads back
' by index.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit
Imports System.IO.Ports

Partial Public Class MDIMain
    Inherits KryptonForm

    ''' <summary>
    ''' Runs for both the menu item and the toolbar button. The two guard checks exit before any
    ''' undo step is opened, so they need no closing SalvaUndo call.
    ''' </summary>
    Private Sub IncollaPagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmIncollaPagina.Click, tsbIncollaPagina.Click
        If Not ModificheAttive(True) Then Exit Sub

        If ControllaAllarmiFissi(True) = True Then Return

        ' Opens the undo step. The matching SalvaUndo(2, False) must run on every path after this,
        ' which is why each early exit below calls it first.
        SalvaUndo(2, True)

        If SelectView = 2 Then
            ' A network can be pasted only in programming mode; otherwise the undo step is closed
            ' with nothing changed.
            If Not Terminale.Programmazione Then SalvaUndo(2, False) : Exit Sub

            ' Overwrites the current network IdNet with the clipboard network rather than
            ' inserting a new one.
            With Network(IdNet)
                .Commento = TagliaCopiaIncollaNetwork.Commento
                .Dimensione_X = TagliaCopiaIncollaNetwork.Dimensione_X
                .Dimensione_Y = TagliaCopiaIncollaNetwork.Dimensione_Y
                .Mascherato = TagliaCopiaIncollaNetwork.Mascherato
                .Read_Only = TagliaCopiaIncollaNetwork.Read_Only
                .Titolo = TagliaCopiaIncollaNetwork.Titolo
                .CommentiLinea.Clear()
                ' Each line comment is added as an empty placeholder and then assigned, so the
                ' destination ends with exactly as many entries as the clipboard; for example,
                ' three source comments give indexes 0, 1 and 2.
                For C = 0 To TagliaCopiaIncollaNetwork.CommentiLinea.Count - 1
                    .CommentiLinea.Add(String.Empty)
                    .CommentiLinea(C) = TagliaCopiaIncollaNetwork.CommentiLinea(C)
                Next

                ' Rebuilds the component grid row by row. Each row R gets a new list, and each
                ' cell C gets a placeholder that is immediately replaced by the clipboard
                ' component, so the grid keeps the clipboard's shape even when rows differ in
                ' length.
                .Componenti.Clear()
                For R = 0 To TagliaCopiaIncollaNetwork.Componenti.Count - 1
                    .Componenti.Add(New List(Of StrutturaComponente))
                    For C = 0 To TagliaCopiaIncollaNetwork.Componenti(R).Count - 1
                        .Componenti(R).Add(New StrutturaComponente)
                        .Componenti(R).Item(C) = TagliaCopiaIncollaNetwork.Componenti(R).Item(C)
                    Next
                Next

            End With

        ElseIf SelectView = 3 Then

            If Not Terminale.Programmazione Then SalvaUndo(2, False) : Exit Sub

            ' A function-block paste also restores the variable list from SaveElencoVarFB before
            ' taking the network-like fields from TagliaCopiaIncollaNetwork.
            With FunctionBlock(IdFB)

                'Aggiorno lista letterali
                .ElencoVarFB.Clear()
                ' Each variable is a new StrutturaVariabileFunctionBlock filled field by field, so
                ' the list ends with the same count as SaveElencoVarFB.
                For C = 0 To SaveElencoVarFB.Count - 1
                    .ElencoVarFB.Add(New StrutturaVariabileFunctionBlock)
                    .ElencoVarFB(C).Commento = SaveElencoVarFB(C).Commento
                    .ElencoVarFB(C).Indirizzo = SaveElencoVarFB(C).Indirizzo
                    .ElencoVarFB(C).Simbolico = SaveElencoVarFB(C).Simbolico
                    .ElencoVarFB(C).Tipo = SaveElencoVarFB(C).Tipo
                    .ElencoVarFB(C).Operando = SaveElencoVarFB(C).Operando
                Next

                ' These fields and the two loops below repeat the network branch, applied to the
                ' function block IdFB.
                .Commento = TagliaCopiaIncollaNetwork.Commento
                .Dimensione_X = TagliaCopiaIncollaNetwork.Dimensione_X
                .Dimensione_Y = TagliaCopiaIncollaNetwork.Dimensione_Y
                .Mascherato = TagliaCopiaIncollaNetwork.Mascherato
                .Read_Only = TagliaCopiaIncollaNetwork.Read_Only
                .Titolo = TagliaCopiaIncollaNetwork.Titolo
                .CommentiLinea.Clear()
                For C = 0 To TagliaCopiaIncollaNetwork.CommentiLinea.Count - 1
                    .CommentiLinea.Add(String.Empty)
                    .CommentiLinea(C) = TagliaCopiaIncollaNetwork.CommentiLinea(C)
                Next

                .Componenti.Clear()
                For R = 0 To TagliaCopiaIncollaNetwork.Componenti.Count - 1
                    .Componenti.Add(New List(Of StrutturaComponente))
                    For C = 0 To TagliaCopiaIncollaNetwork.Componenti(R).Count - 1
                        .Componenti(R).Add(New StrutturaComponente)
                        .Componenti(R).Item(C) = TagliaCopiaIncollaNetwork.Componenti(R).Item(C)
                    Next
                Next

            End With

        ElseIf Terminale.Display = "TEXT" Then

            ' Text displays are reached only when SelectView is neither 2 nor 3. View 0 is a page
            ' and view 1 is an alarm.
            If SelectView = 0 Then
                PaginaText(IdPag).Attributi = TagliaCopiaIncollaText.Attributi
                ' Loops over the clipboard's button count and writes into the existing destination
                ' buttons, so the destination page must have at least as many buttons. Each button
                ' carries two entries, index 0 and 1, for macro, data page, bit value, PLC address
                ' and COM port.
                For i = 0 To TagliaCopiaIncollaText.Pulsanti.Count - 1
                    PaginaText(IdPag).Pulsanti(i).StatoLed = TagliaCopiaIncollaText.Pulsanti(i).StatoLed
                    PaginaText(IdPag).Pulsanti(i).Trasparente = TagliaCopiaIncollaText.Pulsanti(i).Trasparente
                    For t = 0 To 1
                        PaginaText(IdPag).Pulsanti(i).Macro(t) = TagliaCopiaIncollaText.Pulsanti(i).Macro(t)
                        PaginaText(IdPag).Pulsanti(i).PaginaDATA(t) = TagliaCopiaIncollaText.Pulsanti(i).PaginaDATA(t)
                        PaginaText(IdPag).Pulsanti(i).ValoreBit(t) = TagliaCopiaIncollaText.Pulsanti(i).ValoreBit(t)
                        PaginaText(IdPag).Pulsanti(i).IndPLC(t) = TagliaCopiaIncollaText.Pulsanti(i).IndPLC(t)
                        PaginaText(IdPag).Pulsanti(i).PortaCOM(t) = TagliaCopiaIncollaText.Pulsanti(i).PortaCOM(t)
                    Next
                Next
                ' Variables are rebuilt from scratch, while the text lines below are overwritten
                ' in place, indexed by the clipboard's line count.
                PaginaText(IdPag).Variabili.Clear()
                For i = 0 To TagliaCopiaIncollaText.Variabili.Count - 1
                    PaginaText(IdPag).Variabili.Add(New StrutturaVariabilePagina)
                    PaginaText(IdPag).Variabili(i).IdVar = TagliaCopiaIncollaText.Variabili(i).IdVar
                    PaginaText(IdPag).Variabili(i).Riga = TagliaCopiaIncollaText.Variabili(i).Riga
                    PaginaText(IdPag).Variabili(i).Colonna = TagliaCopiaIncollaText.Variabili(i).Colonna
                Next
                For i = 0 To TagliaCopiaIncollaText.Testo.Count - 1
                    PaginaText(IdPag).Testo(i) = TagliaCopiaIncollaText.Testo(i)
                Next

            ElseIf SelectView = 1 Then
                ' Alarm text is copied once per language. The loop is bounded by Lingue.Count, so
                ' the clipboard text must hold at least one entry for each configured language.
                For i = 0 To Lingue.Count - 1
                    AllarmeText(IdAlr).Testo(i) = TagliaCopiaIncollaText.Testo(i)
                Next
            End If

        Else

            If SelectView = 0 Then

                ' On graphic displays the clipboard page can be unset; in that case a warning is
                ' shown and the undo step is closed before exiting.
                If TagliaCopiaIncollaPagGraph Is Nothing Then
                    MessageBox.Show(ResourcesLang(650), ResourcesLang(524), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    SalvaUndo(2, False)
                    Exit Sub
                End If
                PaginaGraph(IdPag).NomePagina = TagliaCopiaIncollaPagGraph.NomePagina
                PaginaGraph(IdPag).Attributi = TagliaCopiaIncollaPagGraph.Attributi
                PaginaGraph(IdPag).ColoreEditorVar = TagliaCopiaIncollaPagGraph.ColoreEditorVar
                PaginaGraph(IdPag).ColoreGriglia = TagliaCopiaIncollaPagGraph.ColoreGriglia
                PaginaGraph(IdPag).ColoreSfondo = TagliaCopiaIncollaPagGraph.ColoreSfondo
                ' The upper bound is fixed when the loop starts, and Item(0) is passed every time.
                ' With 4 objects it makes 4 calls, each relying on the previous call having
                ' removed the head object.
                For p = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                    CancellaOggettoGraph(PaginaGraph(IdPag).Oggetto.Item(0), True)
                Next
                ' Unlike the text branch, this loop is bounded by the destination page's button
                ' count, so the clipboard page must have at least as many buttons.
                For i = 0 To PaginaGraph(IdPag).Pulsanti.Count - 1
                    PaginaGraph(IdPag).Pulsanti(i).StatoLed = TagliaCopiaIncollaPagGraph.Pulsanti(i).StatoLed
                    PaginaGraph(IdPag).Pulsanti(i).Trasparente = TagliaCopiaIncollaPagGraph.Pulsanti(i).Trasparente
                    For t = 0 To 1
                        PaginaGraph(IdPag).Pulsanti(i).Macro(t) = TagliaCopiaIncollaPagGraph.Pulsanti(i).Macro(t)
                        PaginaGraph(IdPag).Pulsanti(i).PaginaDATA(t) = TagliaCopiaIncollaPagGraph.Pulsanti(i).PaginaDATA(t)
                        PaginaGraph(IdPag).Pulsanti(i).ValoreBit(t) = TagliaCopiaIncollaPagGraph.Pulsanti(i).ValoreBit(t)
                        PaginaGraph(IdPag).Pulsanti(i).IndPLC(t) = TagliaCopiaIncollaPagGraph.Pulsanti(i).IndPLC(t)
                        PaginaGraph(IdPag).Pulsanti(i).PortaCOM(t) = TagliaCopiaIncollaPagGraph.Pulsanti(i).PortaCOM(t)
                    Next
                Next

            ElseIf SelectView = 1 Then

                ' Same guard as for pages, with the alarm's own warning strings.
                If TagliaCopiaIncollaAlrGraph Is Nothing Then
                    MessageBox.Show(ResourcesLang(651), ResourcesLang(527), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    SalvaUndo(2, False)
                    Exit Sub
                End If
                AllarmeGraph(IdAlr).NomeAllarme = TagliaCopiaIncollaAlrGraph.NomeAllarme
                AllarmeGraph(IdAlr).ColoreCornice = TagliaCopiaIncollaAlrGraph.ColoreCornice
                AllarmeGraph(IdAlr).ColoreGriglia = TagliaCopiaIncollaAlrGraph.ColoreGriglia
                AllarmeGraph(IdAlr).ColoreScritta = TagliaCopiaIncollaAlrGraph.ColoreScritta
                AllarmeGraph(IdAlr).ColoreSfondo = TagliaCopiaIncollaAlrGraph.ColoreSfondo
                AllarmeGraph(IdAlr).ColoreSfondoScritta = TagliaCopiaIncollaAlrGraph.ColoreSfondoScritta
                ' Uses the same head-removal pattern as for pages to clear the alarm's objects.
                For p = 0 To AllarmeGraph(IdAlr).Oggetto.Count - 1
                    CancellaOggettoGraph(AllarmeGraph(IdAlr).Oggetto.Item(0), True)
                Next

            End If

            'Copio gli oggetti
            For i = 0 To TagliaCopiaIncollaOggetti.Count - 1
                ' Runs for every graphic view after its branch, including views other than 0 and
                ' 1. Each clipboard object i is pasted into a freshly added object, in clipboard
                ' order.
                IncollaOggettoGrafico(AggiungiNuovoOggetto(), i)
            Next

        End If

        ' Refreshes the selection tree so it shows the pasted content before the undo step is
        ' closed.
        AggiornaAlberoSelezione(True)

        SalvaUndo(2, False)

    End Sub

    ''' <summary>
    ''' Copies one ladder component field by field into Comp_Dest. Comp_Dest is taken ByRef, so the
    ''' writes reach the caller's variable even if StrutturaComponente is a value type.
    ''' </summary>
    Public Sub CopiaComponenteLadder(ByRef Comp_Orig As StrutturaComponente, ByRef Comp_Dest As StrutturaComponente)

        With Comp_Dest
            .Commento = Comp_Orig.Commento
            .Indirizzo = Comp_Orig.Indirizzo
            .Mascherato = Comp_Orig.Mascherato
            .Incondizionato = Comp_Orig.Incondizionato
            .Fronte = Comp_Orig.Fronte

            ' Each component holds four data slots, indexes 0 to 3, with matching format, sign,
            ' pointer and online-value entries. The destination arrays must already exist with at
            ' least that size.
            For A As Integer = 0 To 3
                .Data(A) = Comp_Orig.Data(A)
                .DecHex(A) = Comp_Orig.DecHex(A)
                .ConSegno(A) = Comp_Orig.ConSegno(A)
                .Puntatore(A) = Comp_Orig.Puntatore(A)
                .ValueDataOnline(A) = Comp_Orig.ValueDataOnline(A)
            Next

            .Contact_Bottom = Comp_Orig.Contact_Bottom
            .Contact_Left = Comp_Orig.Contact_Left
            .Contact_Right = Comp_Orig.Contact_Right
            .Contact_Top = Comp_Orig.Contact_Top
            .Strumento = Comp_Orig.Strumento
            .BitMap = Comp_Orig.BitMap
            ' The cached image is left empty rather than copied, while BitMap is carried over.
            .CompImage = Nothing
            .CasellaFunzione = Comp_Orig.CasellaFunzione
        End With

    End Sub

    ''' <summary>
    ''' Appends a copy of CopyObj to the TagliaCopiaIncollaOggetti clipboard list. The paste handler
    ''' later reads these entries by position.
    ''' </summary>
    Private Sub CopiaOggettoGrafico(ByVal CopyObj As StrutturaOggetto)

        TagliaCopiaIncollaOggetti.Add(New StrutturaOggetto)
        ' The With block targets the entry just added, at index Count - 1.
        With TagliaCopiaIncollaOggetti(TagliaCopiaIncollaOggetti.Count - 1)

            .Tipo = CopyObj.Tipo
            .Modo = CopyObj.Modo
            .X = CopyObj.X
            .Y = CopyObj.Y
            .Width = CopyObj.Width
            .Height = CopyObj.Height
            ' Eight Spicchi entries are copied into the new object's existing array.
            For i = 0 To 7
                .Spicchi(i) = CopyObj.Spicchi(i)
            Next
            .Spessore = CopyObj.Spessore
            .Grandezza = CopyObj.Grandezza
            .BOX = CopyObj.BOX
            .LAMPEGGIO = CopyObj.LAMPEGGIO
            .COL_DINAMICO = CopyObj.COL_DINAMICO
            .ForeColor = CopyObj.ForeColor
            .BackColor = CopyObj.BackColor
            .BoxColor = CopyObj.BoxColor
            .GraphColor = CopyObj.GraphColor
            .FontText = CopyObj.FontText

            .IdVar = CopyObj.IdVar

            ' The per-language text dictionary is replaced with a new one, and each entry is a new
            ' StrutturaTestoGraph. Keys are read as 0 to Count - 1, so CopyObj.Testo must use
            ' contiguous keys starting at 0.
            .Testo = New Dictionary(Of Integer, StrutturaTestoGraph)
            For L = 0 To CopyObj.Testo.Keys.Count - 1
                .Testo.Add(L, New StrutturaTestoGraph)
                .Testo(L).Testo = CopyObj.Testo(L).Testo
                .Testo(L).ForeColor = CopyObj.Testo(L).ForeColor
                .Testo(L).BackColor = CopyObj.Testo(L).BackColor
                .Testo(L).FontText = CopyObj.Testo(L).FontText
                .Testo(L).X_Lang = CopyObj.Testo(L).X_Lang
                .Testo(L).Y_Lang = CopyObj.Testo(L).Y_Lang
                .Testo(L).Dim_Lang = CopyObj.Testo(L).Dim_Lang
            Next
            .DimCarattere = CopyObj.DimCarattere

            .FormaCursore = CopyObj.FormaCursore
            .DataSavePos = CopyObj.DataSavePos
            .Code = CopyObj.Code

            ' Each touch key is appended and then addressed as KeyTouch(L). This keeps indexes
            ' aligned only if the new object's KeyTouch list starts empty.
            For L = 0 To CopyObj.KeyTouch.Count - 1
                .KeyTouch.Add(New StrutturaPulsanteTouch)
                For i = 0 To CopyObj.KeyTouch(L).TextTouch.Count - 1
                    ' A new StrutturaPulsanteTouch may already hold some TextTouch entries, so
                    ' only indexes past its current count get a new entry. For example, with 2
                    ' existing and 3 source entries, only index 2 is added.
                    If i >= .KeyTouch(L).TextTouch.Count Then .KeyTouch(L).TextTouch.Add(New StrutturaTestoKeyTouch)
                    ' Language entries are assigned by key Y without being added, so each
                    ' destination TextTouch must already contain the source's keys 0 to Count - 1.
                    For Y = 0 To CopyObj.KeyTouch(L).TextTouch(i).Testo.Keys.Count - 1
                        .KeyTouch(L).TextTouch(i).Testo(Y).Testo = CopyObj.KeyTouch(L).TextTouch(i).Testo(Y).Testo
                        .KeyTouch(L).TextTouch(i).Testo(Y).ForeColor = CopyObj.KeyTouch(L).TextTouch(i).Testo(Y).ForeColor
                        .KeyTouch(L).TextTouch(i).Testo(Y).BackColor = CopyObj.KeyTouch(L).TextTouch(i).Testo(Y).BackColor
                        .KeyTouch(L).TextTouch(i).Testo(Y).FontText = CopyObj.KeyTouch(L).TextTouch(i).Testo(Y).FontText
                        .KeyTouch(L).TextTouch(i).Testo(Y).Width = CopyObj.KeyTouch(L).TextTouch(i).Testo(Y).Width
                        .KeyTouch(L).TextTouch(i).Testo(Y).X_Lang = CopyObj.KeyTouch(L).TextTouch(i).Testo(Y).X_Lang
                        .KeyTouch(L).TextTouch(i).Testo(Y).Y_Lang = CopyObj.KeyTouch(L).TextTouch(i).Testo(Y).Y_Lang
                        .KeyTouch(L).TextTouch(i).Testo(Y).Dim_Lang = CopyObj.KeyTouch(L).TextTouch(i).Testo(Y).Dim_Lang
                    Next
                    .KeyTouch(L).TextTouch(i).X = CopyObj.KeyTouch(L).TextTouch(i).X
                    .KeyTouch(L).TextTouch(i).Y = CopyObj.KeyTouch(L).TextTouch(i).Y
                    .KeyTouch(L).TextTouch(i).Height = CopyObj.KeyTouch(L).TextTouch(i).Height
                    .KeyTouch(L).TextTouch(i).DimCarattere = CopyObj.KeyTouch(L).TextTouch(i).DimCarattere
                    .KeyTouch(L).TextTouch(i).Modo = CopyObj.KeyTouch(L).TextTouch(i).Modo
                    .KeyTouch(L).TextTouch(i).IdText = CopyObj.KeyTouch(L).TextTouch(i).IdText
                Next

                ' TextMenu entries are assigned by index, so the destination key must already have
                ' at least as many entries as the source.
                For t = 0 To CopyObj.KeyTouch(L).TextMenu.Count - 1
                    .KeyTouch(L).TextMenu(t) = CopyObj.KeyTouch(L).TextMenu(t)
                Next

                .KeyTouch(L).IdKey = CopyObj.KeyTouch(L).IdKey
                .KeyTouch(L).Nome = CopyObj.KeyTouch(L).Nome
                .KeyTouch(L).StatoLed = CopyObj.KeyTouch(L).StatoLed
                .KeyTouch(L).Trasparente = CopyObj.KeyTouch(L).Trasparente

                ' The per-key settings with two entries each, including images and image pointers,
                ' are copied for indexes 0 and 1.
                For t = 0 To 1
                    .KeyTouch(L).Macro(t) = CopyObj.KeyTouch(L).Macro(t)
                    .KeyTouch(L).PaginaDATA(t) = CopyObj.KeyTouch(L).PaginaDATA(t)
                    .KeyTouch(L).ValoreBit(t) = CopyObj.KeyTouch(L).ValoreBit(t)
                    .KeyTouch(L).IndPLC(t) = CopyObj.KeyTouch(L).IndPLC(t)
                    .KeyTouch(L).PortaCOM(t) = CopyObj.KeyTouch(L).PortaCOM(t)
                    .KeyTouch(L).Immagini(t) = CopyObj.KeyTouch(L).Immagini(t)
                    .KeyTouch(L).ImagePointer(t) = CopyObj.KeyTouch(L).ImagePointer(t)
                Next
            Next

            ' Drop-down menu items are appended one per source item, together with their submenu
            ' count.
            For C = 0 To (CopyObj.ItemMenuTendina.Count - 1)
                .ItemMenuTendina.Add(New StrutturaItemMenuTendina)
                .ItemMenuTendina(C).NumSottomenu = CopyObj.ItemMenuTendina(C).NumSottomenu
                For i = 0 To CopyObj.ItemMenuTendina(C).TextMenu.Count - 1
                    ' TextMenu here is keyed by integer. A missing key is first added with an
                    ' empty string so that the assignment that follows has a slot.
                    If i >= .ItemMenuTendina(C).TextMenu.Count Then .ItemMenuTendina(C).TextMenu.Add(i, String.Empty)
                    .ItemMenuTendina(C).TextMenu(i) = CopyObj.ItemMenuTendina(C).TextMenu(i)
                Next
            Next

        End With

    End Sub

End Class
