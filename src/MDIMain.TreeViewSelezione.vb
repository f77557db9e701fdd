' Builds and drives the side tree that lists a project's pages, alarms, PLC networks and function
' blocks, and fills the captions of the project and properties panels. AggiornaAlberoSelezione
' rebuilds the tree from the page, alarm, Network and FunctionBlock collections, and TrovaIndice
' gives the position of the network and function-block roots. CambiaImmagineNodoTreeView then
' marks the current item by its icon, raising FlgOnLoad so that the AfterSelect handler ignores
' the selection this causes. A user selection is mapped back to IdPag, IdAlr, IdNet or IdFB and
' passed to PagineAllarmiPLC. Option Compare Text makes the = comparisons of node texts
' case-insensitive, but it does not affect StartsWith.
Option Compare Text

#Region "Imports"

Imports ComponentFactory.Krypton.Toolkit

#End Region

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Treeview Selezione"

    ''' <summary>
    ''' Rebuilds the whole tree from scratch. Roots are added first, so their positions match
    ''' TrovaIndice. Each root's children are then appended in collection order, so a child's Index
    ''' equals its position in its collection. When FlgUpdate is set, the display view is also
    ''' refreshed through CambiaVisualizzazioneDisplay once the tree is filled. Any exception is
    ''' caught and shown in a message box, and the tree may then be left partly filled.
    ''' </summary>
    Public Sub AggiornaAlberoSelezione(ByVal FlgUpdate As Boolean)
        Try
            Dim I As Integer

            Dim con As TreeNode

            ' The tree is cleared before the Nothing check, so a missing terminal leaves an empty
            ' tree.
            TreeViewSelezione.Nodes.Clear()

            If Terminale Is Nothing Then Return

            ' Roots are added in a fixed order: pages, then alarms (skipped when
            ' VERSIONE_PROGRAMMA is 1), then either the network and function-block roots or a
            ' single PLC root.
            If Terminale.Display.ToUpper <> "NONE" Then

                TreeViewSelezione.Nodes.Add(ResourcesLang(143))
                If VERSIONE_PROGRAMMA <> 1 Then TreeViewSelezione.Nodes.Add(ResourcesLang(144))
            End If
            If Terminale.Plc Then
                If Terminale.Programmazione Then
                    TreeViewSelezione.Nodes.Add(ResourcesLang(104))
                    ' TrovaIndice is needed because the network root's position shifts with the
                    ' display and version. For example, display TEXT with VERSIONE_PROGRAMMA 1
                    ' puts it at 1, and display NONE puts it at 0.
                    TreeViewSelezione.Nodes(TrovaIndice(2)).ImageIndex = 5
                    TreeViewSelezione.Nodes.Add(ResourcesLang(1003)) 'Function Block
                    TreeViewSelezione.Nodes(TrovaIndice(3)).ImageIndex = SMALL_DISTANCE
                Else
                    TreeViewSelezione.Nodes.Add(ResourcesLang(70)) 'PLC
                    TreeViewSelezione.Nodes(TrovaIndice(2)).ImageIndex = 3
                End If
            End If
            If Terminale.Display.ToUpper <> "NONE" Then
                ' Whenever a display exists, the pages root is at position 0.
                con = TreeViewSelezione.Nodes(0)
                TreeViewSelezione.Nodes(0).ImageIndex = 1
                'Pagine
                If Terminale.Display.ToUpper = "TEXT" Then
                    For I = 0 To PaginaText.Count - 1
                        ' Bit 0 of Attributi marks a password-protected page. Such a page gets a
                        ' *PASSWORD* suffix and a YellowGreen background, while other pages get
                        ' the tree's own back color.
                        If (CInt(PaginaText.Item(I).Attributi) And 1) = 1 Then
                            con.Nodes.Add("Pag." & PaginaText.Item(I).IdPagina & " : " & PaginaText.Item(I).NomePagina & " *PASSWORD*")
                            con.Nodes(con.Nodes.Count - 1).BackColor = Color.YellowGreen
                        Else
                            con.Nodes.Add("Pag." & PaginaText.Item(I).IdPagina & " : " & PaginaText.Item(I).NomePagina)
                            con.Nodes(con.Nodes.Count - 1).BackColor = TreeViewSelezione.BackColor
                        End If
                        con.Nodes(I).ImageIndex = 1
                    Next
                Else
                    For I = 0 To PaginaGraph.Count - 1
                        If (CInt(PaginaGraph.Item(I).Attributi) And 1) = 1 Then
                            con.Nodes.Add("Pag." & PaginaGraph.Item(I).IdPagina & " : " & PaginaGraph.Item(I).NomePagina & " *PASSWORD*")
                            con.Nodes(con.Nodes.Count - 1).BackColor = Color.YellowGreen
                        Else
                            con.Nodes.Add("Pag." & PaginaGraph.Item(I).IdPagina & " : " & PaginaGraph.Item(I).NomePagina)
                            con.Nodes(con.Nodes.Count - 1).BackColor = TreeViewSelezione.BackColor
                        End If
                        con.Nodes(I).ImageIndex = 1
                    Next
                End If
                If VERSIONE_PROGRAMMA <> 1 Then
                    'Allarmi
                    con = TreeViewSelezione.Nodes(1)
                    TreeViewSelezione.Nodes(1).ImageIndex = 2
                    If Terminale.Display.ToUpper = "TEXT" Then
                        For I = 0 To AllarmeText.Count - 1
                            con.Nodes.Add("Alr." & AllarmeText.Item(I).IdAllarme & " : " & AllarmeText.Item(I).NomeAllarme)
                            con.Nodes(I).ImageIndex = 2
                        Next
                    Else
                        For I = 0 To AllarmeGraph.Count - 1
                            con.Nodes.Add("Alr." & AllarmeGraph.Item(I).IdAllarme & " : " & AllarmeGraph.Item(I).NomeAllarme)
                            con.Nodes(I).ImageIndex = 2
                        Next
                    End If
                End If
            End If
            'PLC
            If Terminale.Plc And Terminale.Programmazione Then
                ' The network and function-block roots get children only in programming mode; the
                ' plain PLC root stays a leaf.
                con = TreeViewSelezione.Nodes(TrovaIndice(2))
                For I = 0 To Network.Count - 1
                    ' A masked network is tagged with the uppercased resource 667 text and shown
                    ' in YellowGreen. An unmasked network whose title equals resource 862 is shown
                    ' in OrangeRed. The " - " separator is added only when the comment is not
                    ' empty, so position 0, title Start and an empty comment give "Net.0 : Start".
                    If Network(I).Mascherato Then
                        con.Nodes.Add("Net." & Network(I).Posizione & " : " & Network(I).Titolo & " *" & ResourcesLang(667).ToUpper & "* " & If(Network(I).Commento <> String.Empty, " - ", String.Empty) & Network(I).Commento)
                        con.Nodes(con.Nodes.Count - 1).BackColor = Color.YellowGreen
                    Else
                        con.Nodes.Add("Net." & Network(I).Posizione & " : " & Network(I).Titolo & If(Network(I).Commento <> String.Empty, " - ", String.Empty) & Network(I).Commento)
                        If Network(I).Titolo = ResourcesLang(862) Then con.Nodes(con.Nodes.Count - 1).BackColor = Color.OrangeRed Else con.Nodes(con.Nodes.Count - 1).BackColor = TreeViewSelezione.BackColor
                    End If
                    con.Nodes(I).ImageIndex = 8
                Next
                con = TreeViewSelezione.Nodes(TrovaIndice(3))
                For I = 0 To FunctionBlock.Count - 1
                    ' The "FB.." prefix, with two dots, is what the AfterSelect handler tests for
                    ' to tell these nodes apart from the "Net." ones.
                    con.Nodes.Add("FB.." & FunctionBlock.Item(I).Posizione & " : " & FunctionBlock.Item(I).Titolo & If(FunctionBlock.Item(I).Commento <> String.Empty, " - ", String.Empty) & FunctionBlock.Item(I).Commento)
                    con.Nodes(I).ImageIndex = 9
                Next
            End If
            ' Expanding everything makes every item visible without any user action.
            TreeViewSelezione.ExpandAll()
            If FlgUpdate Then Call CambiaVisualizzazioneDisplay()
            TreeViewSelezione.Update()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every child's icon to the default for its root. It then puts IdImage on the item of
    ''' the current view and selects it: SelectView 0 is page IdPag, 1 is alarm IdAlr, 2 is network
    ''' IdNet or the PLC root, and any other value is function block IdFB. It assumes the tree was
    ''' built by AggiornaAlberoSelezione from the same collections, because collection counts and
    ''' the Id values are used directly as node indexes.
    ''' </summary>
    Public Sub CambiaImmagineNodoTreeView(ByVal IdImage As Integer)
        Dim con As TreeNode
        Dim I As Integer

        If TreeViewSelezione Is Nothing Or TreeViewSelezione.Nodes.Count = 0 Then Return

        ' Setting SelectedNode below raises AfterSelect. FlgOnLoad makes that handler return at
        ' once, so the highlight does not reopen the item.
        FlgOnLoad = True
        If Terminale.Display.ToUpper <> "NONE" Then
            'Pagine
            con = TreeViewSelezione.Nodes(0)
            ' The loop bound picks the text or graphic collection by the same display rule the
            ' builder used.
            For I = 0 To If(Terminale.Display.ToUpper = "TEXT", PaginaText.Count - 1, PaginaGraph.Count - 1)
                con.Nodes(I).ImageIndex = 1
            Next
            If VERSIONE_PROGRAMMA <> 1 Then
                'Allarmi
                con = TreeViewSelezione.Nodes(1)
                For I = 0 To If(Terminale.Display.ToUpper = "TEXT", AllarmeText.Count - 1, AllarmeGraph.Count - 1)
                    con.Nodes(I).ImageIndex = 2
                Next
            End If
        End If
        'PLC
        If Terminale.Plc Then
            If Terminale.Programmazione Then
                con = TreeViewSelezione.Nodes(TrovaIndice(2))
                For I = 0 To Network.Count - 1
                    con.Nodes(I).ImageIndex = 8
                Next
                con = TreeViewSelezione.Nodes(TrovaIndice(3))
                For I = 0 To FunctionBlock.Count - 1
                    con.Nodes(I).ImageIndex = 9
                Next
            Else
                ' Outside programming the PLC root has no children, so its own icon is reset to 3.
                TreeViewSelezione.Nodes(TrovaIndice(2)).ImageIndex = 3
            End If
        End If

        ' Pages and alarms use the fixed roots 0 and 1, which matches the builder's layout when a
        ' display is present.
        If SelectView = 0 Then
            con = TreeViewSelezione.Nodes(0)
            con.Nodes(IdPag).ImageIndex = IdImage
            TreeViewSelezione.SelectedNode = con.Nodes(IdPag)
        ElseIf SelectView = 1 Then
            con = TreeViewSelezione.Nodes(1)
            con.Nodes(IdAlr).ImageIndex = IdImage
            TreeViewSelezione.SelectedNode = con.Nodes(IdAlr)
        ElseIf SelectView = 2 Then
            If Terminale.Programmazione Then
                con = TreeViewSelezione.Nodes(TrovaIndice(2))
                con.Nodes(IdNet).ImageIndex = IdImage
                TreeViewSelezione.SelectedNode = con.Nodes(IdNet)
            Else
                TreeViewSelezione.Nodes(TrovaIndice(2)).ImageIndex = IdImage
                TreeViewSelezione.SelectedNode = TreeViewSelezione.Nodes(TrovaIndice(2))
            End If
        Else
            con = TreeViewSelezione.Nodes(TrovaIndice(3))
            con.Nodes(IdFB).ImageIndex = IdImage
            TreeViewSelezione.SelectedNode = con.Nodes(IdFB)
        End If
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Maps the selected node back to an item and opens it through PagineAllarmiPLC, passing 0 for
    ''' pages, 1 for alarms, 2 for networks or the PLC root and 3 for function blocks, then sets
    ''' FlgFocus. Root nodes are ignored by comparing their text with the same resource strings used
    ''' to create them.
    ''' </summary>
    Private Sub TreeViewSelezioneSelezione_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewSelezione.AfterSelect
        Try
            If FlgOnLoad Then Return

            ' Restores the default PLC icon, because a highlight set by CambiaImmagineNodoTreeView
            ' would otherwise stay on that root.
            If Terminale.Plc AndAlso Not Terminale.Programmazione Then
                TreeViewSelezione.Nodes(TrovaIndice(2)).ImageIndex = 3
            End If

            ' These = comparisons are case-insensitive under Option Compare Text. Exit Sub on the
            ' function-block root has the same effect as Return.
            If TreeViewSelezione.SelectedNode.Text = ResourcesLang(143) Then Return
            If TreeViewSelezione.SelectedNode.Text = ResourcesLang(144) Then Return
            If TreeViewSelezione.SelectedNode.Text = ResourcesLang(104) Then Return
            If TreeViewSelezione.SelectedNode.Text = ResourcesLang(1003) Then Exit Sub

            If TreeViewSelezione.SelectedNode.Text.StartsWith("Pag.") Then
                'Pagine
                If Terminale.Display.ToUpper = "TEXT" Then
                    For Each Pag As StrutturaPaginaText In PaginaText
                        ' A node matches only when its text starts with the page's label and the
                        ' page's IdPagina equals the node's Index. Because the builder adds pages
                        ' in list order, ids have to match list positions: for example, the third
                        ' page must have id 2.
                        If TreeViewSelezione.SelectedNode.Text.StartsWith("Pag." & Pag.IdPagina & " : " & Pag.NomePagina) And Pag.IdPagina = TreeViewSelezione.SelectedNode.Index Then
                            IdPag = Pag.IdPagina
                            Call PagineAllarmiPLC(0)
                            FlgFocus = True
                            Return
                        End If
                    Next
                Else
                    For Each Pag As StrutturaPaginaGrafica In PaginaGraph
                        If TreeViewSelezione.SelectedNode.Text.StartsWith("Pag." & Pag.IdPagina & " : " & Pag.NomePagina) And Pag.IdPagina = TreeViewSelezione.SelectedNode.Index Then
                            IdPag = Pag.IdPagina
                            Call PagineAllarmiPLC(0)
                            FlgFocus = True
                            Return
                        End If
                    Next
                End If
            ElseIf TreeViewSelezione.SelectedNode.Text.StartsWith("Alr.") Then
                'Allarmi
                If Terminale.Display.ToUpper = "TEXT" Then
                    ' Alarms use the same two tests with IdAllarme and then open view 1.
                    For Each Alr As StrutturaAllarmeText In AllarmeText
                        If TreeViewSelezione.SelectedNode.Text.StartsWith("Alr." & Alr.IdAllarme & " : " & Alr.NomeAllarme) And Alr.IdAllarme = TreeViewSelezione.SelectedNode.Index Then
                            IdAlr = Alr.IdAllarme
                            Call PagineAllarmiPLC(1)
                            FlgFocus = True
                            Return
                        End If
                    Next
                Else
                    For Each Alr As StrutturaAllarmeGrafico In AllarmeGraph
                        If TreeViewSelezione.SelectedNode.Text.StartsWith("Alr." & Alr.IdAllarme & " : " & Alr.NomeAllarme) And Alr.IdAllarme = TreeViewSelezione.SelectedNode.Index Then
                            IdAlr = Alr.IdAllarme
                            Call PagineAllarmiPLC(1)
                            FlgFocus = True
                            Return
                        End If
                    Next
                End If
            ElseIf TreeViewSelezione.SelectedNode.Text.StartsWith("FB..") Then
                'PLC in programmazione
                'FB
                For Each Fb As StrutturaFunctionBlock In FunctionBlock
                    If TreeViewSelezione.SelectedNode.Text.StartsWith("FB.." & Fb.Posizione & " : " & Fb.Titolo) And Fb.Posizione = TreeViewSelezione.SelectedNode.Index Then
                        IdFB = Fb.Posizione
                        ' The ladder cursor goes back to the top-left 1x1 cell only when the
                        ' grid's Tag shows that another block is loaded. Reselecting the block
                        ' that is already open keeps the cursor where it was.
                        If dgvNetwork.Tag.ToString <> "FB_" & IdFB.ToString Then
                            CursoreLadder.Col = 0
                            CursoreLadder.DimCol = 1
                            CursoreLadder.Row = 0
                            CursoreLadder.DimRow = 1
                        End If
                        Call PagineAllarmiPLC(3)
                        FlgFocus = True
                        Return
                    End If
                Next
            Else
                'PLC in programmazione
                If Terminale.Programmazione Then
                    'Network
                    For Each Net As StrutturaNetwork In Network
                        ' Nodes without the Pag., Alr. or FB.. prefix land in this branch; in
                        ' programming mode these are the "Net." network nodes, matched the same
                        ' way as pages.
                        If TreeViewSelezione.SelectedNode.Text.StartsWith("Net." & Net.Posizione & " : " & Net.Titolo) And Net.Posizione = TreeViewSelezione.SelectedNode.Index Then
                            IdNet = Net.Posizione
                            ' Networks follow the same cursor rule as function blocks, using the
                            ' "Net" form of the tag.
                            If dgvNetwork.Tag.ToString <> "Net" & IdNet.ToString Then
                                CursoreLadder.Col = 0
                                CursoreLadder.DimCol = 1
                                CursoreLadder.Row = 0
                                CursoreLadder.DimRow = 1
                            End If
                            Call PagineAllarmiPLC(2)
                            FlgFocus = True
                            Return
                        End If
                    Next
                Else
                    ' Outside programming the only PLC entry is the root itself, which is opened
                    ' when its text matches the selection.
                    If TreeViewSelezione.SelectedNode.Text = TreeViewSelezione.Nodes(TrovaIndice(2)).Text Then Call PagineAllarmiPLC(2)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub TreeViewSelezione_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeViewSelezione.NodeMouseClick
        ' A right click also makes the clicked node the selection. This raises AfterSelect and
        ' opens the item just as a left click does.
        If e.Button = Windows.Forms.MouseButtons.Right Then TreeViewSelezione.SelectedNode = e.Node
    End Sub

    ''' <summary>
    ''' Returns the root position of the network or PLC node (argument 2) or of the function-block
    ''' node (argument 3). With a display, these roots follow pages and, unless VERSIONE_PROGRAMMA
    ''' is 1, alarms: for example, positions 2 and 3 when both are present. With display NONE they
    ''' are 0 and 1. Any other argument returns 0.
    ''' </summary>
    Private Function TrovaIndice(ByVal i As Integer) As Integer
        Select Case i
            Case 2
                If Terminale.Display.ToUpper <> "NONE" Then Return If(VERSIONE_PROGRAMMA = 1, 1, 2) Else Return 0
            Case 3
                If Terminale.Display.ToUpper <> "NONE" Then Return If(VERSIONE_PROGRAMMA = 1, 2, 3) Else Return 1
            Case Else
                Return 0
        End Select
    End Function

#End Region

#Region "Gestione Progetto"

    ''' <summary>
    ''' Applies the current resource strings to the headings, labels and tooltips of the project and
    ''' properties panels, so calling it again refreshes them. The help tooltip for variables joins
    ''' three strings on separate lines with CR LF.
    ''' </summary>
    Public Sub AggiornaTestiGestioneProgetto()

        GroupGestioneProgetto.ValuesPrimary.Heading = ResourcesLang(32)

        GroupFinestraProprieta.ValuesPrimary.Heading = ResourcesLang(35)
        lblOggetto.Text = ResourcesLang(562) '"Oggetto grafico:"
        lblPosizione.Text = ResourcesLang(229) '"Pos.:"
        lblSinistraG.Text = ResourcesLang(557) '"Sinistra"
        lblAltoG.Text = ResourcesLang(558) '"Alto"
        lblLarghezzaG.Text = ResourcesLang(559) '"Larghezza"
        lblAltezzaG.Text = ResourcesLang(560) '"Altezza"
        lblSpessore.Text = ResourcesLang(1436) '"Spessore"
        lblColore.Text = ResourcesLang(563) '"Colore"
        lblSfondo.Text = ResourcesLang(564) '"Sfondo"
        chkInvertiColori.Text = ResourcesLang(652) '"Inverti colori"
        ToolTipHelp.SetToolTip(picHelpVar, ResourcesLang(528) & Chr(13) & Chr(10) & ResourcesLang(529) & Chr(13) & Chr(10) & ResourcesLang(530))
        ToolTipHelp.SetToolTip(lblVarSelezionata, ResourcesLang(531))
        ToolTipHelp.SetToolTip(lblDimensione, ResourcesLang(532))
        ToolTipHelp.SetToolTip(lblTipo, ResourcesLang(533))
        ToolTipHelp.SetToolTip(lblSimbolico, ResourcesLang(273))
        ToolTipHelp.SetToolTip(lblIndirizzo, ResourcesLang(272))
        ToolTipHelp.SetToolTip(GroupGestioneProgetto, ResourcesLang(534))

    End Sub


#End Region

End Class
