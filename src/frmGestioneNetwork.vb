' Shows the project's networks as a tree under the terminal's name and lets the user insert,
' append, delete, open, rename and reorder them from toolbar buttons or function keys. Each action
' reads the selected tree node's index into the shared IdNet and works on the shared Network list,
' or hands off to MDIMain. It then calls AggiornaAlbero, which rebuilds the tree and reselects the
' node at IdNet. Several actions reset the shared CursoreLadder when the chosen network differs
' from the one in MDIMain.dgvNetwork.
Option Compare Text

Public Class frmGestioneNetwork

#Region " Variabili Globali "


#End Region

    ''' <summary>
    ''' Each key calls the matching toolbar handler directly, so keyboard and mouse share one code
    ''' path; the key labels match the texts set in AggiornaTestiGestioneNet.
    ''' </summary>
    Private Sub frmGestioneNetwork_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                tsbEsci_Click(sender, e)
            Case Keys.F2
                tsbInserisci_Click(sender, e)
            Case Keys.F3
                tsbAggiungi_Click(sender, e)
            Case Keys.F4
                tsbElimina_Click(sender, e)
            Case Keys.F5
                tsbVisualizza_Click(sender, e)
            Case Keys.F6
                tsbRinomina_Click(sender, e)
            Case Keys.F7
                tsbSpostaSu_Click(sender, e)
            Case Keys.F8
                tsbSpostaGiu_Click(sender, e)
            Case Keys.F11
                Try
                    ' If the help file cannot be opened, the exception is caught and its message
                    ' is shown instead of ending the handler.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "NetworkManager.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub tsbEsci_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbEsci.Click
        Me.Close()
    End Sub

    Private Sub frmGestioneNetwork_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Keeps the main window's selection tree in step with any changes made while this form was
        ' open.
        MDIMain.AggiornaAlberoSelezione(True)
    End Sub

    Private Sub tsbInserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInserisci.Click

        If Not MDIMain.CheckNumNetwork() Then Exit Sub

        ' The node index is used as the network index, because AggiornaAlbero adds one child per
        ' Network entry in list order.
        IdNet = TreeNetwork.SelectedNode.Index
        ' The text after the first three characters of the grid's Tag is parsed as the displayed
        ' network's index; the ladder cursor returns to the top-left single cell only when the
        ' selected network is a different one.
        If CInt(MDIMain.dgvNetwork.Tag.ToString().Substring(3)) <> IdNet Then
            CursoreLadder.Col = 0
            CursoreLadder.DimCol = 1
            CursoreLadder.Row = 0
            CursoreLadder.DimRow = 1
        End If

        ' Passes the selected index, whereas tsbAggiungi passes Network.Count so that the new
        ' network goes after the last one.
        MDIMain.AggiungiNetwork(TreeNetwork.SelectedNode.Index)

        AggiornaAlbero()

    End Sub

    Private Sub tsbAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAggiungi.Click

        If Not MDIMain.CheckNumNetwork() Then Exit Sub

        IdNet = TreeNetwork.SelectedNode.Index
        If CInt(MDIMain.dgvNetwork.Tag.ToString().Substring(3)) <> IdNet Then
            CursoreLadder.Col = 0
            CursoreLadder.DimCol = 1
            CursoreLadder.Row = 0
            CursoreLadder.DimRow = 1
        End If

        MDIMain.AggiungiNetwork(Network.Count)

        AggiornaAlbero()

    End Sub

    Private Sub tsbElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbElimina.Click

        ' Only network nodes (level 2, under the networks folder) can be deleted.
        If TreeNetwork.SelectedNode.Level <> 2 Then Exit Sub

        ' IdNet is set before the delete so that the rebuilt tree tries to reselect the same
        ' position.
        IdNet = TreeNetwork.SelectedNode.Index
        MDIMain.CancellaNetwork(TreeNetwork.SelectedNode.Index, False)

        AggiornaAlbero()

    End Sub

    Private Sub tsbVisualizza_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbVisualizza.Click

        IdNet = TreeNetwork.SelectedNode.Index
        If Not CInt(MDIMain.dgvNetwork.Tag.ToString().Substring(3)) = IdNet Then
            CursoreLadder.Col = 0
            CursoreLadder.DimCol = 1
            CursoreLadder.Row = 0
            CursoreLadder.DimRow = 1
        End If
        ' The display is refreshed for IdNet before the form closes; a double-click on a node runs
        ' the same steps.
        AggiornaDisplay()

        Me.Close()

    End Sub

    Private Sub TreeNetwork_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeNetwork.NodeMouseDoubleClick
        tsbVisualizza_Click(sender, e)
    End Sub

    Private Sub tsbRinomina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbRinomina.Click

        ' SalvaUndo is called with True before the settings dialog and with False after it, around
        ' the change being made.
        SalvaUndo(2, True)

        IdNet = TreeNetwork.SelectedNode.Index
        If Not CInt(MDIMain.dgvNetwork.Tag.ToString().Substring(3)) = IdNet Then
            CursoreLadder.Col = 0
            CursoreLadder.DimCol = 1
            CursoreLadder.Row = 0
            CursoreLadder.DimRow = 1
        End If

        frmImpostazioniNetwork.ShowDialog()

        AggiornaAlbero()

        SalvaUndo(2, False)

    End Sub

    Private Sub tsbSpostaSu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSpostaSu.Click
        If TreeNetwork.SelectedNode.Index = 0 Then Exit Sub

        SalvaUndo(12, True)

        IdNet = TreeNetwork.SelectedNode.Index
        If Not CInt(MDIMain.dgvNetwork.Tag.ToString().Substring(3)) = IdNet Then
            CursoreLadder.Col = 0
            CursoreLadder.DimCol = 1
            CursoreLadder.Row = 0
            CursoreLadder.DimRow = 1
        End If

        ' Swaps the selected entry with the one above and corrects both positions. If index 1
        ' holds Posizione 2 and index 2 holds Posizione 3, moving index 2 up leaves index 1 with
        ' the moved entry renamed "Net.2" and index 2 with the other one renamed "Net.3".
        Dim NetworkTemp As StrutturaNetwork
        NetworkTemp = Network(TreeNetwork.SelectedNode.Index)
        Network(TreeNetwork.SelectedNode.Index) = Network(TreeNetwork.SelectedNode.Index - 1)

        ' rinomina
        Network(TreeNetwork.SelectedNode.Index).Posizione += 1
        Network(TreeNetwork.SelectedNode.Index).Nome = "Net." & Network(TreeNetwork.SelectedNode.Index).Posizione

        Network(TreeNetwork.SelectedNode.Index - 1) = NetworkTemp

        ' rinomina
        Network(TreeNetwork.SelectedNode.Index - 1).Posizione -= 1
        Network(TreeNetwork.SelectedNode.Index - 1).Nome = "Net." & Network(TreeNetwork.SelectedNode.Index - 1).Posizione

        ' IdNet follows the moved entry, so the rebuilt tree selects it at its new place.
        IdNet -= 1

        AggiornaAlbero()

        MDIMain.AggiornaAlberoSelezione(True)

        SalvaUndo(12, False)

    End Sub

    Private Sub tsbSpostaGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSpostaGiu.Click
        ' Stops on anything other than a network node, or on the last network, since there is no
        ' entry below it to swap with.
        If TreeNetwork.SelectedNode.Level <> 2 OrElse TreeNetwork.SelectedNode.Index = (Network.Count - 1) Then Exit Sub

        SalvaUndo(12, True)

        IdNet = TreeNetwork.SelectedNode.Index
        If Not CInt(MDIMain.dgvNetwork.Tag.ToString().Substring(3)) = IdNet Then
            CursoreLadder.Col = 0
            CursoreLadder.DimCol = 1
            CursoreLadder.Row = 0
            CursoreLadder.DimRow = 1
        End If

        ' Mirror of the move-up swap: the entry below comes up with Posizione minus one, and the
        ' selected one goes down with Posizione plus one, each renamed to match.
        Dim NetworkTemp As StrutturaNetwork
        NetworkTemp = Network(TreeNetwork.SelectedNode.Index)
        Network(TreeNetwork.SelectedNode.Index) = Network(TreeNetwork.SelectedNode.Index + 1)

        ' rinomina
        Network(TreeNetwork.SelectedNode.Index).Posizione -= 1
        Network(TreeNetwork.SelectedNode.Index).Nome = "Net." & Network(TreeNetwork.SelectedNode.Index).Posizione

        Network(TreeNetwork.SelectedNode.Index + 1) = NetworkTemp

        ' rinomina
        Network(TreeNetwork.SelectedNode.Index + 1).Posizione += 1
        Network(TreeNetwork.SelectedNode.Index + 1).Nome = "Net." & Network(TreeNetwork.SelectedNode.Index + 1).Posizione

        IdNet += 1

        AggiornaAlbero()

        MDIMain.AggiornaAlberoSelezione(True)

        SalvaUndo(12, False)

    End Sub

    Private Sub frmGestioneNetwork_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = SceltaIconaForm()

        ' The tree is built before the texts are set; both read shared state that must already be
        ' loaded.
        AggiornaAlbero()

        AggiornaTestiGestioneNet()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from Network, as root (terminal name), then the networks folder at
    ''' level 1, then one node per network at level 2, selecting the node whose index equals IdNet.
    ''' Any exception is shown in a message box and leaves the tree partly built.
    ''' </summary>
    Public Sub AggiornaAlbero()
        Try
            Dim sizeMax As Integer
            Dim Indice As Integer
            Dim NodoRoot As TreeNode
            Dim NodoNetwork As TreeNode

            TreeNetwork.Nodes.Clear()

            ' With no terminal loaded the tree stays empty, and the main tree is not refreshed.
            If Terminale Is Nothing Then Exit Sub

            NodoRoot = TreeNetwork.Nodes.Add(Terminale.Nome)

            NodoRoot.Nodes.Add(ResourcesLang(104))
            NodoRoot.Nodes(0).ImageIndex = 1

            NodoNetwork = NodoRoot.Nodes(0)

            ' aggiungo le networks
            sizeMax = (Network.Count - 1)
            For Indice = 0 To sizeMax
                If Network(Indice).Mascherato Then
                    ' The " - " separator is added only when there is a comment: Posizione 3,
                    ' Titolo "Start" gives "Net.3 : Start", and with Commento "init" it gives
                    ' "Net.3 : Start - init". Masked networks also get a marked suffix and a
                    ' yellow-green background.
                    NodoNetwork.Nodes.Add("Net." & Network(Indice).Posizione & " : " & Network(Indice).Titolo & If(Network(Indice).Commento = String.Empty, String.Empty, " - ") & Network(Indice).Commento & " ***** " & ResourcesLang(667) & " *****")
                    NodoNetwork.Nodes(NodoNetwork.Nodes.Count - 1).BackColor = Color.YellowGreen
                Else
                    NodoNetwork.Nodes.Add("Net." & Network(Indice).Posizione & " : " & Network(Indice).Titolo & If(Network(Indice).Commento = String.Empty, String.Empty, " - ") & Network(Indice).Commento)
                    ' A title equal to resource text 862 is highlighted in orange-red; other nodes
                    ' take the tree's own background.
                    If Network(Indice).Titolo = ResourcesLang(862) Then
                        NodoNetwork.Nodes(NodoNetwork.Nodes.Count - 1).BackColor = Color.OrangeRed
                    Else
                        NodoNetwork.Nodes(NodoNetwork.Nodes.Count - 1).BackColor = TreeNetwork.BackColor
                    End If
                End If

                ' Nodes(Indice) is the node just added, because exactly one child is added per
                ' loop pass.
                If Indice = IdNet Then TreeNetwork.SelectedNode = NodoNetwork.Nodes(Indice)

                NodoNetwork.Nodes(Indice).ImageIndex = 2
            Next

            TreeNetwork.ExpandAll()

            MDIMain.AggiornaAlberoSelezione(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub AggiornaTestiGestioneNet()
        ' Every label comes from ResourcesLang, so the form follows the current language.
        Me.Text = ResourcesLang(58)
        tsbEsci.Text = ResourcesLang(9) & " [ESC]"
        tsbInserisci.Text = ResourcesLang(20) & " [F2]"
        tsbAggiungi.Text = ResourcesLang(21) & " [F3]"
        tsbElimina.Text = ResourcesLang(716) & " [F4]"
        tsbVisualizza.Text = ResourcesLang(101) & " [F5]"
        tsbRinomina.Text = ResourcesLang(715) & " [F6]"
        tsbSpostaSu.Text = ResourcesLang(717) & " [F7]"
        tsbSpostaGiu.Text = ResourcesLang(718) & " [F8]"
    End Sub

End Class
