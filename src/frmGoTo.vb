' Provides a "go to" dialog that lets the user pick a page, alarm, network or function block from
' a list, or type a row number, and hands the choice back through the shared Risposta value. The
' mode comes from the shared ImgBackRichiesta: 0 for pages, 1 for alarms, 2 for networks, 21 for
' function blocks and 9 for a row. Load sets the captions and the background, and the first
' Activated fills the controls from the shared collections and current ids. List entries are built
' as text, and the selection is mapped back to an id by rebuilding the same text and comparing it
' with the combo. Option Compare Text makes those comparisons, and the "TEXT" display checks,
' ignore case.
Option Compare Text

Public Class frmGoTo
    ''' <summary>
    ''' Set on the first Activated and cleared again on FormClosed, so the controls are filled once
    ''' per opening even if the same instance is shown again.
    ''' </summary>
    Private Caricato As Boolean = False

    Private Sub frmGoTo_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Caricato = False
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        ' Cancel reports an empty Risposta; OK in row mode with an empty box produces the same
        ' empty string.
        Risposta = String.Empty
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Row mode returns the typed row as text, already clamped by txtNumRiga_TextChanged. Every
        ' other mode returns the id shown in lblValPagSelezionata, which the Carica methods and
        ' cmbVai_SelectedIndexChanged keep current.
        If ImgBackRichiesta = 9 Then
            Risposta = txtNumRiga.Text
        Else
            Risposta = lblValPagSelezionata.Text
        End If
        Me.Close()
    End Sub

    Private Sub frmGoto_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Activated can fire more than once while the dialog is open, so the dialog is filled
        ' only on the first activation of each opening; the list is emptied before the fill to
        ' avoid duplicate entries.
        If Caricato Then Exit Sub
        Caricato = True
        cmbVai.Items.Clear()
        ' Row mode shows only the number box; the list modes show the combo and the group holding
        ' the current item's details.
        txtNumRiga.Visible = ImgBackRichiesta = 9
        cmbVai.Visible = ImgBackRichiesta <> 9
        GroupBoxCorrente.Visible = ImgBackRichiesta <> 9
        If ImgBackRichiesta = 0 Then 'Pagine
            ' The fill selects the entry at index IdPag, so list order must match the ids: IdPag 3
            ' selects the fourth entry.
            CaricaPagineDisponibili()
            lblValPagCorrente.Text = IdPag.ToString
            ' TEXT and graphic terminals keep separate page collections, and the total shown is
            ' the size of the whole collection.
            If Terminale.Display = "TEXT" Then
                lblValNomePagCorrente.Text = PaginaText.Item(IdPag).NomePagina
                lblValTotPag.Text = PaginaText.Count.ToString
            Else
                lblValNomePagCorrente.Text = PaginaGraph.Item(IdPag).NomePagina
                lblValTotPag.Text = PaginaGraph.Count.ToString
            End If

        ElseIf ImgBackRichiesta = 1 Then 'Allarmi
            CaricaAllarmiDisponibili()
            lblValPagCorrente.Text = IdAlr.ToString
            If Terminale.Display = "TEXT" Then
                lblValNomePagCorrente.Text = AllarmeText.Item(IdAlr).NomeAllarme
                lblValTotPag.Text = AllarmeText.Count.ToString
            Else
                lblValNomePagCorrente.Text = AllarmeGraph.Item(IdAlr).NomeAllarme
                lblValTotPag.Text = AllarmeGraph.Count.ToString
            End If
        ElseIf ImgBackRichiesta = 2 Then 'Network
            CaricaNetworkDisponibili()
            lblValPagCorrente.Text = IdNet.ToString
            lblValNomePagCorrente.Text = Network.Item(IdNet).Nome
            lblValTotPag.Text = Network.Count.ToString
        ElseIf ImgBackRichiesta = 21 Then 'Function Block
            CaricaFBDisponibili()
            lblValPagCorrente.Text = IdFB.ToString
            lblValNomePagCorrente.Text = FunctionBlock.Item(IdFB).Nome
            lblValTotPag.Text = FunctionBlock.Count.ToString

        Else ' Riga
            ' The box and the selected label both start at the cursor's current row.
            txtNumRiga.Text = CursoreLadder.Row.ToString
            lblValPagSelezionata.Text = CursoreLadder.Row.ToString
            ' The total is the highest row index of the open network when SelectView is 2,
            ' otherwise of the open function block. For example, Dimensione_Y 20 gives 19, the
            ' same limit the text box clamps to.
            lblValTotPag.Text = (If(SelectView = 2, Network.Item(IdNet).Dimensione_Y - 1, FunctionBlock.Item(IdFB).Dimensione_Y - 1)).ToString
            lblValNomePagCorrente.Text = String.Empty
            lblValPagCorrente.Text = String.Empty
            txtNumRiga.Focus()
        End If
    End Sub

    Private Sub frmGoTo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11 'HELP
                Try
                    ' The help topic depends on the mode; if the help call throws, its message is
                    ' shown instead of the exception propagating.
                    If ImgBackRichiesta = 9 Then ' Salto per riga
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "GoToRow.htm")
                    Else
                        Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "GoToPageAlarmNetwork.htm")
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub frmGoto_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        AggiornaTestiGoTo()

        If ImgBackRichiesta = 9 Then
            ' Row mode uses background image 3; the other modes pick the image by the current view
            ' index SelectView.
            picSfondo.Image = ImageListBackground.Images.Item(3)
        Else
            picSfondo.Image = ImageListBackground.Images.Item(SelectView)
        End If
    End Sub

    ''' <summary>
    ''' Sets the caption, labels and Cancel text from ResourcesLang for the current mode. It runs
    ''' from Load, before Activated fills the values. In row mode the current-name and
    ''' current-number captions are blanked, matching the values Activated blanks.
    ''' </summary>
    Private Sub AggiornaTestiGoTo()
        If ImgBackRichiesta = 0 Then 'Pagine
            Me.Text = ResourcesLang(389)
            GroupBoxCorrente.Values.Heading = ResourcesLang(15)
            lblVai.Text = ResourcesLang(389)
            lblNumPagSelezionata.Text = ResourcesLang(397)
            lblNomePagCorrente.Text = ResourcesLang(391)
            lblNumPagCorrente.Text = ResourcesLang(393)
            lblTotPag.Text = ResourcesLang(395)
        ElseIf ImgBackRichiesta = 1 Then 'Allarmi
            Me.Text = ResourcesLang(390)
            GroupBoxCorrente.Values.Heading = ResourcesLang(16)
            lblVai.Text = ResourcesLang(390)
            lblNumPagSelezionata.Text = ResourcesLang(398)
            lblNomePagCorrente.Text = ResourcesLang(392)
            lblNumPagCorrente.Text = ResourcesLang(394)
            lblTotPag.Text = ResourcesLang(396)
        ElseIf ImgBackRichiesta = 2 Then 'Network
            Me.Text = ResourcesLang(680)
            GroupBoxCorrente.Values.Heading = ResourcesLang(57)
            lblVai.Text = ResourcesLang(680)
            lblNumPagSelezionata.Text = ResourcesLang(681)
            lblNomePagCorrente.Text = ResourcesLang(682)
            lblNumPagCorrente.Text = ResourcesLang(683)
            lblTotPag.Text = ResourcesLang(684)
        ElseIf ImgBackRichiesta = 21 Then 'Function Block
            Me.Text = ResourcesLang(1010)
            GroupBoxCorrente.Values.Heading = ResourcesLang(1000)
            lblVai.Text = ResourcesLang(1010)
            lblNumPagSelezionata.Text = ResourcesLang(1059)
            lblNomePagCorrente.Text = ResourcesLang(1060)
            lblNumPagCorrente.Text = ResourcesLang(1061)
            lblTotPag.Text = ResourcesLang(1062)
        Else ' Riga
            Me.Text = ResourcesLang(918)
            lblVai.Text = ResourcesLang(918)
            lblNumPagSelezionata.Text = ResourcesLang(919)
            lblTotPag.Text = ResourcesLang(920)
            lblNomePagCorrente.Text = String.Empty
            lblNumPagCorrente.Text = String.Empty
        End If
        btnAnnulla.Text = ResourcesLang(10)
    End Sub

    Private Sub CaricaPagineDisponibili()
        If Terminale.Display = "TEXT" Then 'Pagine
            For Each Pagina As StrutturaPaginaText In PaginaText
                ' Each entry is the localized page word, the id and the name joined as "<word> 4 :
                ' Main"; cmbVai_SelectedIndexChanged rebuilds this exact string to find the id.
                cmbVai.Items.Add(ResourcesLang(15) & " " & Pagina.IdPagina & " : " & Pagina.NomePagina)
            Next
        Else
            For Each Pagina As StrutturaPaginaGrafica In PaginaGraph
                cmbVai.Items.Add(ResourcesLang(15) & " " & Pagina.IdPagina & " : " & Pagina.NomePagina)
            Next
        End If
        ' Setting SelectedIndex raises SelectedIndexChanged. The label is then also set directly
        ' to IdPag, so it shows the current id whatever the text match found.
        cmbVai.SelectedIndex = IdPag
        lblValPagSelezionata.Text = IdPag.ToString
    End Sub

    Private Sub CaricaAllarmiDisponibili()
        If Terminale.Display = "TEXT" Then
            For Each Allarme As StrutturaAllarmeText In AllarmeText
                cmbVai.Items.Add(ResourcesLang(16) & " " & Allarme.IdAllarme & " : " & Allarme.NomeAllarme)
            Next
        Else
            For Each Allarme As StrutturaAllarmeGrafico In AllarmeGraph
                cmbVai.Items.Add(ResourcesLang(16) & " " & Allarme.IdAllarme & " : " & Allarme.NomeAllarme)
            Next
        End If
        cmbVai.SelectedIndex = IdAlr
        lblValPagSelezionata.Text = IdAlr.ToString
    End Sub

    Private Sub CaricaNetworkDisponibili()
        For Each Rete As StrutturaNetwork In Network
            ' Networks are listed by Posizione and Titolo, while the initial selection uses IdNet
            ' as a list index.
            cmbVai.Items.Add("Net." & Rete.Posizione & " : " & Rete.Titolo)
        Next
        cmbVai.SelectedIndex = IdNet
        lblValPagSelezionata.Text = IdNet.ToString
    End Sub

    Private Sub CaricaFBDisponibili()
        For Each FB As StrutturaFunctionBlock In FunctionBlock
            cmbVai.Items.Add("FB.." & FB.Posizione & " : " & FB.Titolo)
        Next
        cmbVai.SelectedIndex = IdFB
        lblValPagSelezionata.Text = IdFB.ToString
    End Sub

    ''' <summary>
    ''' Maps the chosen entry back to an id by rebuilding each item's text and comparing it with
    ''' cmbVai.Text. The first match wins; with no match the label keeps its previous value. The
    ''' final Else serves function blocks and any mode not handled above.
    ''' </summary>
    Private Sub cmbVai_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbVai.SelectedIndexChanged
        If ImgBackRichiesta = 0 Then ' Pagine
            If Terminale.Display = "TEXT" Then
                For Each Pagina As StrutturaPaginaText In PaginaText
                    If (ResourcesLang(15) & " " & Pagina.IdPagina & " : " & Pagina.NomePagina) = cmbVai.Text Then
                        lblValPagSelezionata.Text = Pagina.IdPagina.ToString
                        Exit For
                    End If
                Next
            Else
                For Each Pagina As StrutturaPaginaGrafica In PaginaGraph
                    If (ResourcesLang(15) & " " & Pagina.IdPagina & " : " & Pagina.NomePagina) = cmbVai.Text Then
                        lblValPagSelezionata.Text = Pagina.IdPagina.ToString
                        Exit For
                    End If
                Next
            End If
        ElseIf ImgBackRichiesta = 1 Then ' Allarmi
            If Terminale.Display = "TEXT" Then
                For Each Allarme As StrutturaAllarmeText In AllarmeText
                    If (ResourcesLang(16) & " " & Allarme.IdAllarme & " : " & Allarme.NomeAllarme) = cmbVai.Text Then
                        lblValPagSelezionata.Text = Allarme.IdAllarme.ToString
                        Exit For
                    End If
                Next
            Else
                For Each Allarme As StrutturaAllarmeGrafico In AllarmeGraph
                    If (ResourcesLang(16) & " " & Allarme.IdAllarme & " : " & Allarme.NomeAllarme) = cmbVai.Text Then
                        lblValPagSelezionata.Text = Allarme.IdAllarme.ToString
                        Exit For
                    End If
                Next
            End If
        ElseIf ImgBackRichiesta = 2 Then 'Network
            For Each Rete As StrutturaNetwork In Network
                If ("Net." & Rete.Posizione & " : " & Rete.Titolo) = cmbVai.Text Then
                    ' For networks the reported value is Posizione, read from the matched item.
                    lblValPagSelezionata.Text = Rete.Posizione.ToString
                    Exit For
                End If
            Next
        Else 'Function Block
            For Each FB As StrutturaFunctionBlock In FunctionBlock
                If ("FB.." & FB.Posizione & " : " & FB.Titolo) = cmbVai.Text Then
                    lblValPagSelezionata.Text = FB.Posizione.ToString
                    Exit For
                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass untouched so copy and paste still work. Otherwise any key with Alt,
    ''' Ctrl or Shift is suppressed. Only digits (top row and keypad) and Back, Delete, Home, End,
    ''' Insert, Left and Right are let through, so a minus sign or letters cannot be typed, though
    ''' pasted text is not filtered here.
    ''' </summary>
    Private Sub txtNumRiga_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtNumRiga.KeyDown
        If (e.Control) And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            'ctrl-C or ctrl-V combinations.
        Else
            If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True
            If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) Then e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Clamps the typed row to the last row index, but only for a PLC terminal when SelectView is
    ''' neither 0 nor 1. For example, Dimensione_Y 30 gives DimY 29, and typing 45 replaces the text
    ''' with 29. That change raises TextChanged again, but 29 then passes the check. Empty text is
    ''' left as it is, and so is text that fails Long.TryParse, such as pasted letters or a number
    ''' beyond Long's range.
    ''' </summary>
    Private Sub txtNumRiga_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNumRiga.TextChanged
        If (Terminale.Plc = False) OrElse (SelectView = 0 OrElse SelectView = 1) Then Exit Sub
        If txtNumRiga.Text = String.Empty Then Exit Sub
        ' SelectView 2 reads the current network; any other view that reaches here reads the
        ' current function block, as in Activated.
        Dim DimY As Integer = If(SelectView = 2, Network.Item(IdNet).Dimensione_Y - 1, FunctionBlock.Item(IdFB).Dimensione_Y - 1)
        Dim NumRiga As Long
        If Not Long.TryParse(txtNumRiga.Text, NumRiga) Then Exit Sub
        If NumRiga > DimY Then
            txtNumRiga.Text = DimY.ToString
        End If
    End Sub
End Class
