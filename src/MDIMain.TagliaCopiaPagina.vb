' Implements the cut and copy commands of the main form for the item open in the current view.
' That item is a ladder network (SelectView 2), a function block (3), or a page (0) or alarm (1)
' on either a text or a graphic terminal. Copy duplicates the item field by field into buffers
' shared on the form, and the previous content of the buffer for that kind is replaced. Cut runs
' copy first, then empties the item in place between two SalvaUndo calls, and finally refreshes
' the selection tree. FlgTaglia tells whether the buffers came from a cut: copy sets it False at
' its end, so cut must set it True only after copy returns. Option Compare Text makes the `=`
' string tests case-insensitive, so a Display of "text" also takes the text branches.
Option Compare Text

Imports System.Windows.Forms
Imports System.Drawing

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits KryptonForm

#Region "GESTIONE DEI COMANDI PRINCIPALI DI TAGLIA"

    ''' <summary>
    ''' Cut handler for both the menu item and the toolbar button. If ModificheAttive(True) returns
    ''' False or ControllaAllarmiFissi(True) returns True, it stops before any undo snapshot, copy
    ''' or clearing happens.
    ''' </summary>
    Private Sub TagliaPagina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTagliaPagina.Click, tsbTagliaPagina.Click
        If ModificheAttive(True) = False Then Exit Sub
        If ControllaAllarmiFissi(True) Then Exit Sub
        ' Undo snapshot taken before the item is copied and cleared. It is paired with
        ' SalvaUndo(2, False) at the end, and also just before the early exit in the function
        ' block branch.
        SalvaUndo(2, True)
        CopiaPagina_Click(sender, e)
        ' Must come after the copy call, because CopiaPagina_Click ends by setting FlgTaglia to
        ' False. In the other order the buffers would look like a plain copy.
        FlgTaglia = True

        ' Networks and function blocks are tested before the display type, so they are cut the
        ' same way on text and graphic terminals.
        If SelectView = 2 Then
            If Terminale.Programmazione = False Then Exit Sub
            ' The network is replaced by a new structure instead of having its fields cleared.
            ' Only the position and a generated name are set, e.g. IdNet 5 gives "Net.5".
            Network(IdNet) = New StrutturaNetwork
            Network(IdNet).Posizione = IdNet
            Network(IdNet).Nome = "Net." & IdNet
            CreaRigaVuotaComponenti(2, 0, True)

        ElseIf SelectView = 3 Then
            If Terminale.Programmazione = False Then SalvaUndo(2, False) : Exit Sub
            ' Same replacement for the function block. Its generated name has two dots, e.g. IdFB
            ' 3 gives "FB..3".
            FunctionBlock(IdFB) = New StrutturaFunctionBlock
            FunctionBlock(IdFB).Posizione = IdFB
            FunctionBlock(IdFB).Nome = "FB.." & IdFB
            CreaRigaVuotaComponenti(3, 0, True)

        ElseIf Terminale.Display = "TEXT" Then
            If SelectView = 0 Then
                PaginaText(IdPag).Attributi = "2"
                ' The bound is the clipboard's button count, which the copy just filled from this
                ' same page, so it equals the page's button count. Both slots (k = 0 and 1) of
                ' each button are reset to fixed default strings.
                For i = 0 To TagliaCopiaIncollaText.Pulsanti.Count - 1
                    PaginaText(IdPag).Pulsanti(i).StatoLed = False
                    PaginaText(IdPag).Pulsanti(i).Trasparente = False
                    For k = 0 To 1
                        PaginaText(IdPag).Pulsanti(i).Macro(k) = "MAC_NULL"
                        PaginaText(IdPag).Pulsanti(i).PaginaDATA(k) = "0"
                        PaginaText(IdPag).Pulsanti(i).ValoreBit(k) = "0"
                        PaginaText(IdPag).Pulsanti(i).IndPLC(k) = "1"
                        PaginaText(IdPag).Pulsanti(i).PortaCOM(k) = "INTERNAL"
                    Next
                Next
                PaginaText(IdPag).Variabili.Clear()
                ' After the copy, the clipboard holds one text per language, so every language
                ' text becomes a blank screen, e.g. 20 columns by 4 rows gives 80 spaces.
                For i = 0 To TagliaCopiaIncollaText.Testo.Count - 1
                    PaginaText(IdPag).Testo(i) = StrDup(Terminale.NumCols * Terminale.NumRows, " ")
                Next
            ElseIf SelectView = 1 Then
                For L = 0 To Lingue.Count - 1
                    ' The placeholder plus padding always fills NumCols * NumRows characters: the
                    ' marker is 11 characters on ARM and 7 otherwise, e.g. 20x4 on ARM gives 11 +
                    ' 69 = 80. String.Contains is case-sensitive whatever Option Compare says.
                    If Terminale.Microprocessore.Contains("ARM") Then
                        AllarmeText(IdAlr).Testo(L) = "Alr:***/***" & StrDup(Terminale.NumCols * Terminale.NumRows - 11, " ")
                    Else
                        AllarmeText(IdAlr).Testo(L) = "***/***" & StrDup(Terminale.NumCols * Terminale.NumRows - 7, " ")
                    End If
                Next
            End If
        Else
            If SelectView = 0 Then
                ' The bound is computed once, before the loop, so it runs as many passes as there
                ' were objects at the start. Each pass handles whichever object is first at that
                ' moment.
                For y = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                    CancellaOggettoGraph(PaginaGraph(IdPag).Oggetto(0), True)
                Next
            Else
                ' On a graphic terminal, any view other than 0 reaching here is handled as an
                ' alarm.
                For y = 0 To AllarmeGraph(IdAlr).Oggetto.Count - 1
                    CancellaOggettoGraph(AllarmeGraph(IdAlr).Oggetto(0), True)
                Next
            End If
        End If
        AggiornaAlberoSelezione(True)
        SalvaUndo(2, False)
    End Sub

    ''' <summary>
    ''' Copy handler, also called first by the cut handler. It only reads the current item and
    ''' writes the shared buffers.
    ''' </summary>
    Private Sub CopiaPagina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCopiaPagina.Click, tsbCopiaPagina.Click
        If SelectView = 2 Then
            If Terminale.Programmazione = False Then Exit Sub
            'COPIA IL NETWORK CORRENTE
            TagliaCopiaIncollaNetwork.Componenti.Clear()
            TagliaCopiaIncollaNetwork.CommentiLinea.Clear()
            ' The network's scalar settings are copied one by one into the buffer, whose line
            ' comments and components were just emptied.
            With Network(IdNet)
                TagliaCopiaIncollaNetwork.Commento = .Commento
                TagliaCopiaIncollaNetwork.Dimensione_X = .Dimensione_X
                TagliaCopiaIncollaNetwork.Dimensione_Y = .Dimensione_Y
                TagliaCopiaIncollaNetwork.Mascherato = .Mascherato
                TagliaCopiaIncollaNetwork.Read_Only = .Read_Only
                TagliaCopiaIncollaNetwork.Titolo = .Titolo
                ' Adding an empty entry and then assigning it keeps every buffer index equal to
                ' the source index.
                For i = 0 To .CommentiLinea.Count - 1
                    TagliaCopiaIncollaNetwork.CommentiLinea.Add(String.Empty)
                    TagliaCopiaIncollaNetwork.CommentiLinea(i) = .CommentiLinea(i)
                Next
                ' Rows (rg) can differ in length. Each cell gets its own new StrutturaComponente,
                ' filled by CopiaComponenteLadder.
                For rg = 0 To .Componenti.Count - 1
                    TagliaCopiaIncollaNetwork.Componenti.Add(New List(Of StrutturaComponente))
                    For cl = 0 To .Componenti(rg).Count - 1
                        TagliaCopiaIncollaNetwork.Componenti(rg).Add(New StrutturaComponente)
                        CopiaComponenteLadder(.Componenti(rg)(cl), TagliaCopiaIncollaNetwork.Componenti(rg)(cl))
                    Next
                Next
            End With

        ElseIf SelectView = 3 Then
            If Terminale.Programmazione = False Then Exit Sub
            ' A function block copy saves two parts: its variable list goes into SaveElencoVarFB,
            ' which is a new list on every copy; its body goes into the buffer used for networks.
            With FunctionBlock(IdFB)
                'COPIA I DATI SUL BLOCCO
                SaveElencoVarFB = New List(Of StrutturaVariabileFunctionBlock)
                SaveElencoVarFB.Clear()
                'SALVA LE VARIABILI PRESENTI SUL FB
                For i = 0 To .ElencoVarFB.Count - 1
                    ' Each variable is rebuilt from five fields: comment, address, symbol, type
                    ' and operand.
                    SaveElencoVarFB.Add(New StrutturaVariabileFunctionBlock)
                    SaveElencoVarFB(i).Commento = .ElencoVarFB(i).Commento
                    SaveElencoVarFB(i).Indirizzo = .ElencoVarFB(i).Indirizzo
                    SaveElencoVarFB(i).Simbolico = .ElencoVarFB(i).Simbolico
                    SaveElencoVarFB(i).Tipo = .ElencoVarFB(i).Tipo
                    SaveElencoVarFB(i).Operando = .ElencoVarFB(i).Operando
                Next
                'POI SALVA IL BLOCCO
                TagliaCopiaIncollaNetwork.Componenti.Clear()
                ' This is the same TagliaCopiaIncollaNetwork buffer used for networks, so copying
                ' a function block replaces a copied network and vice versa.
                TagliaCopiaIncollaNetwork.CommentiLinea.Clear()
                TagliaCopiaIncollaNetwork.Commento = .Commento
                TagliaCopiaIncollaNetwork.Dimensione_X = .Dimensione_X
                TagliaCopiaIncollaNetwork.Dimensione_Y = .Dimensione_Y
                TagliaCopiaIncollaNetwork.Mascherato = .Mascherato
                TagliaCopiaIncollaNetwork.Read_Only = .Read_Only
                TagliaCopiaIncollaNetwork.Titolo = .Titolo
                For i = 0 To .CommentiLinea.Count - 1
                    TagliaCopiaIncollaNetwork.CommentiLinea.Add(String.Empty)
                    TagliaCopiaIncollaNetwork.CommentiLinea(i) = .CommentiLinea(i)
                Next
                For rg = 0 To .Componenti.Count - 1
                    TagliaCopiaIncollaNetwork.Componenti.Add(New List(Of StrutturaComponente))
                    For cl = 0 To .Componenti(rg).Count - 1
                        TagliaCopiaIncollaNetwork.Componenti(rg).Add(New StrutturaComponente)
                        CopiaComponenteLadder(.Componenti(rg)(cl), TagliaCopiaIncollaNetwork.Componenti(rg)(cl))
                    Next
                Next
            End With

        ElseIf Terminale.Display = "TEXT" Then
            ' All three text lists are emptied whatever the view. An alarm copy therefore leaves
            ' buttons and variables empty, and the Testo keys added below, starting from 0, cannot
            ' clash with old ones.
            TagliaCopiaIncollaText.Pulsanti.Clear()
            TagliaCopiaIncollaText.Variabili.Clear()
            TagliaCopiaIncollaText.Testo.Clear()

            If SelectView = 0 Then
                ' A text page copies its attributes, each button's two slots, its variable
                ' positions and one text per language.
                TagliaCopiaIncollaText.Attributi = PaginaText(IdPag).Attributi
                For i = 0 To PaginaText(IdPag).Pulsanti.Count - 1
                    TagliaCopiaIncollaText.Pulsanti.Add(New StrutturaPulsante)
                    TagliaCopiaIncollaText.Pulsanti(i).StatoLed = PaginaText(IdPag).Pulsanti(i).StatoLed
                    TagliaCopiaIncollaText.Pulsanti(i).Trasparente = PaginaText(IdPag).Pulsanti(i).Trasparente
                    For k = 0 To 1
                        TagliaCopiaIncollaText.Pulsanti(i).Macro(k) = PaginaText(IdPag).Pulsanti(i).Macro(k)
                        TagliaCopiaIncollaText.Pulsanti(i).PaginaDATA(k) = PaginaText(IdPag).Pulsanti(i).PaginaDATA(k)
                        TagliaCopiaIncollaText.Pulsanti(i).ValoreBit(k) = PaginaText(IdPag).Pulsanti(i).ValoreBit(k)
                        TagliaCopiaIncollaText.Pulsanti(i).IndPLC(k) = PaginaText(IdPag).Pulsanti(i).IndPLC(k)
                        TagliaCopiaIncollaText.Pulsanti(i).PortaCOM(k) = PaginaText(IdPag).Pulsanti(i).PortaCOM(k)
                    Next
                Next
                For i = 0 To PaginaText(IdPag).Variabili.Count - 1
                    TagliaCopiaIncollaText.Variabili.Add(New StrutturaVariabilePagina)
                    TagliaCopiaIncollaText.Variabili(i).IdVar = PaginaText(IdPag).Variabili(i).IdVar
                    TagliaCopiaIncollaText.Variabili(i).Riga = PaginaText(IdPag).Variabili(i).Riga
                    TagliaCopiaIncollaText.Variabili(i).Colonna = PaginaText(IdPag).Variabili(i).Colonna
                Next
                ' Texts are keyed by language index 0 to Lingue.Count - 1, which the cut handler
                ' then walks by count.
                For i = 0 To Lingue.Count - 1
                    TagliaCopiaIncollaText.Testo.Add(i, String.Empty)
                    TagliaCopiaIncollaText.Testo(i) = PaginaText(IdPag).Testo(i)
                Next
            ElseIf SelectView = 1 Then
                For i = 0 To Lingue.Count - 1
                    TagliaCopiaIncollaText.Testo.Add(i, String.Empty)
                    TagliaCopiaIncollaText.Testo(i) = AllarmeText(IdAlr).Testo(i)
                Next
            End If
        Else
            ' The shared graphic object buffer is emptied once. CopiaOggettoGrafico is then called
            ' once for each object, in list order.
            TagliaCopiaIncollaOggetti.Clear()
            If SelectView = 0 Then
                'COPIA L'INTESTAZIONE DELLA PAGINA
                TagliaCopiaIncollaPagGraph = New StrutturaPaginaGrafica
                ' The page header is a new structure on every copy. Only its name, attributes and
                ' three colours are carried over.
                TagliaCopiaIncollaPagGraph.NomePagina = PaginaGraph(IdPag).NomePagina
                TagliaCopiaIncollaPagGraph.Attributi = PaginaGraph(IdPag).Attributi
                TagliaCopiaIncollaPagGraph.ColoreEditorVar = PaginaGraph(IdPag).ColoreEditorVar
                TagliaCopiaIncollaPagGraph.ColoreGriglia = PaginaGraph(IdPag).ColoreGriglia
                TagliaCopiaIncollaPagGraph.ColoreSfondo = PaginaGraph(IdPag).ColoreSfondo

                'PRIMA AGGIUNGE LE FORME, POI AGGIUNGE I PULSANTI
                For i = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                    CopiaOggettoGrafico(PaginaGraph(IdPag).Oggetto(i))
                Next
                ' Buttons are copied after the shapes, each with its two slots, into the new
                ' header's button list.
                For i = 0 To PaginaGraph(IdPag).Pulsanti.Count - 1
                    TagliaCopiaIncollaPagGraph.Pulsanti.Add(New StrutturaPulsante)
                    TagliaCopiaIncollaPagGraph.Pulsanti(i).StatoLed = PaginaGraph(IdPag).Pulsanti(i).StatoLed
                    TagliaCopiaIncollaPagGraph.Pulsanti(i).Trasparente = PaginaGraph(IdPag).Pulsanti(i).Trasparente
                    For k = 0 To 1
                        TagliaCopiaIncollaPagGraph.Pulsanti(i).Macro(k) = PaginaGraph(IdPag).Pulsanti(i).Macro(k)
                        TagliaCopiaIncollaPagGraph.Pulsanti(i).PaginaDATA(k) = PaginaGraph(IdPag).Pulsanti(i).PaginaDATA(k)
                        TagliaCopiaIncollaPagGraph.Pulsanti(i).ValoreBit(k) = PaginaGraph(IdPag).Pulsanti(i).ValoreBit(k)
                        TagliaCopiaIncollaPagGraph.Pulsanti(i).IndPLC(k) = PaginaGraph(IdPag).Pulsanti(i).IndPLC(k)
                        TagliaCopiaIncollaPagGraph.Pulsanti(i).PortaCOM(k) = PaginaGraph(IdPag).Pulsanti(i).PortaCOM(k)
                    Next
                Next
            Else
                'COPIA L'INTESTAZIONE DELLA PAGINA
                TagliaCopiaIncollaAlrGraph = New StrutturaAllarmeGrafico
                ' The alarm header gets its name and five colours. Its objects go through the same
                ' CopiaOggettoGrafico path as page objects.
                TagliaCopiaIncollaAlrGraph.NomeAllarme = AllarmeGraph(IdAlr).NomeAllarme
                TagliaCopiaIncollaAlrGraph.ColoreCornice = AllarmeGraph(IdAlr).ColoreCornice
                TagliaCopiaIncollaAlrGraph.ColoreGriglia = AllarmeGraph(IdAlr).ColoreGriglia
                TagliaCopiaIncollaAlrGraph.ColoreScritta = AllarmeGraph(IdAlr).ColoreScritta
                TagliaCopiaIncollaAlrGraph.ColoreSfondo = AllarmeGraph(IdAlr).ColoreSfondo
                TagliaCopiaIncollaAlrGraph.ColoreSfondoScritta = AllarmeGraph(IdAlr).ColoreSfondoScritta

                For i = 0 To AllarmeGraph(IdAlr).Oggetto.Count - 1
                    CopiaOggettoGrafico(AllarmeGraph(IdAlr).Oggetto(i))
                Next
            End If
        End If
        ' Marks the buffers as coming from a plain copy. The cut handler overrides this after the
        ' call returns.
        FlgTaglia = False
    End Sub

#End Region

End Class
