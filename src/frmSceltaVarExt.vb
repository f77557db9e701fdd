' Shows the external variables in a list and lets the user pick one whose DataDest is copied into
' the address box of frmVariabile. The list is rebuilt from VariabiliEsterne after every change,
' and the row whose DataDest equals that address box is highlighted. Adding and editing open
' frmOpzioniProgetto, which reads the shared SelectVarExt to know which variable to work on.
' Option Compare Text makes the DataDest comparison in the list rebuild case-insensitive, so "DB1"
' matches "db1".
Option Compare Text

Public Class frmSceltaVarExt

    ''' <summary>
    ''' Index of the highlighted row, or -1 when none. It is used whenever an action runs with
    ''' nothing selected.
    ''' </summary>
    Dim ActiveVar As Integer

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SelezioneNuovaVariabileExt()
    End Sub

    Private Sub btnAggiungiVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiVar.Click
        Try
            ' The count before the add call. If it grows, for example from 3 to 4, SelectVarExt
            ' becomes 3, so the options dialog opens on the new last variable.
            Dim nVarExt As Integer = VariabiliEsterne.Count
            frmOpzioniProgetto.AggiungiVarEsterna(sender, e)
            If Not (nVarExt = VariabiliEsterne.Count) Then
                SelectVarExt = VariabiliEsterne.Count - 1
                FlgOnLoad = True
                IdSelItem(0) = -1 : IdSelItem(1) = -1 : IdSelItem(2) = -1
                frmOpzioniProgetto.ShowDialog()
            End If
            ' The dialog may have removed variables, so the index is clamped. With an empty list
            ' it becomes -1, and no row is reselected.
            If SelectVarExt > VariabiliEsterne.Count - 1 Then SelectVarExt = VariabiliEsterne.Count - 1

            AggiornaElencoVariabiliExt()
            ' A row is reselected only when a variable was added. This matches the index set
            ' before the dialog was shown.
            If Not (nVarExt = VariabiliEsterne.Count) AndAlso SelectVarExt >= 0 Then lwVarExt.Items(SelectVarExt).Selected = True

            If FlgChangeMode Then ChangeMode()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnModificaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaVariabile.Click
        Try
            If lwVarExt.SelectedItems.Count > 0 Then
                ' If several rows are selected, the last one wins.
                For Each item As ListViewItem In lwVarExt.SelectedItems
                    SelectVarExt = item.Index
                Next
            Else
                ' With nothing selected, this falls back to the highlighted row. It exits quietly
                ' if the list is empty or nothing is highlighted.
                If lwVarExt.Items.Count = 0 Or ActiveVar < 0 Then Exit Sub
                SelectVarExt = ActiveVar
            End If

            frmOpzioniProgetto.ShowDialog()
            ' Same clamp as after adding, because the dialog may have removed variables.
            If SelectVarExt > VariabiliEsterne.Count - 1 Then SelectVarExt = VariabiliEsterne.Count - 1

            AggiornaElencoVariabiliExt()
            If SelectVarExt >= 0 Then lwVarExt.Items(SelectVarExt).Selected = True
            If FlgChangeMode Then ChangeMode()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deselecting also raises this event, so the buttons stay enabled. The handlers then fall back
    ''' to ActiveVar.
    ''' </summary>
    Private Sub lwVarExt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lwVarExt.SelectedIndexChanged
        btnOK.Enabled = True
        btnModificaVariabile.Enabled = True
    End Sub

    Private Sub lwVarExt_MouseDoubleClick(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.MouseEventArgs) Handles lwVarExt.MouseDoubleClick
        SelezioneNuovaVariabileExt()
    End Sub

    Private Sub SelezioneNuovaVariabileExt()
        Try
            Dim selIndex As Integer = -1
            If lwVarExt.SelectedItems.Count > 0 Then
                For Each item As ListViewItem In lwVarExt.SelectedItems
                    ' The Id column is numbered from 1 in list order, so Id "4" maps to
                    ' VariabiliEsterne(3).
                    selIndex = CInt(item.Text) - 1
                Next
            Else
                If lwVarExt.Items.Count = 0 Or ActiveVar < 0 Then Exit Sub
                selIndex = CInt(lwVarExt.Items(ActiveVar).Text) - 1
            End If

            ' Only DataDest is passed back. The dialog then closes.
            frmVariabile.txtIndirizzoVar.Text = VariabiliEsterne(selIndex).DataDest
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' ActiveVar is reset and the buttons are disabled first. They are enabled again only if a row
    ''' matches the current address.
    ''' </summary>
    Private Sub AggiornaElencoVariabiliExt()
        Try
            Dim i As Integer = 1
            ActiveVar = -1
            btnOK.Enabled = False
            btnModificaVariabile.Enabled = False
            lwVarExt.Items.Clear()
            If VariabiliEsterne.Count = 0 Then Exit Sub
            For Each v As StrutturaVariabileEsterna In VariabiliEsterne
                Dim Causale As String = String.Empty
                ' RD_WR_Continua codes 0 to 4 get their own labels. Any other value gets a shared
                ' fallback label.
                Select Case v.RD_WR_Continua
                    Case 0 : Causale = ResourcesLang(232)
                    Case 1 : Causale = ResourcesLang(233)
                    Case 2 : Causale = ResourcesLang(234)
                    Case 3 : Causale = ResourcesLang(963)
                    Case 4 : Causale = ResourcesLang(980)
                    Case Else : Causale = ResourcesLang(1395)
                End Select
                ' The subitem order must match the column headers set in
                ' AggiornaTestiSceltaVariabile.
                Dim array() As String = New String() {i.ToString, v.Nome, v.Com, v.NodeAddr, v.OriginAddr, v.DataDest, v.DimVar, _
                                                      Causale}
                Dim itm As ListViewItem
                itm = New ListViewItem(array)
                lwVarExt.Items.Add(itm)
                ' Because of the ActiveVar < 0 test, only the first variable with a matching
                ' DataDest is highlighted and scrolled to the top.
                If ActiveVar < 0 And frmVariabile.txtIndirizzoVar.Text = v.DataDest Then
                    lwVarExt.Items(lwVarExt.Items.Count - 1).BackColor = Color.Tomato
                    lwVarExt.TopItem = lwVarExt.Items(lwVarExt.Items.Count - 1)
                    ActiveVar = lwVarExt.Items(lwVarExt.Items.Count - 1).Index

                    btnOK.Enabled = True
                    btnModificaVariabile.Enabled = True
                End If
                i = i + 1
            Next
            lwVarExt.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' FlgOK is cleared before the dialog closes after a failed rebuild.
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    Private Sub frmSceltaVarExt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                ' The shortcuts work only while the matching button is visible.
                If btnAggiungiVar.Visible = True Then btnAggiungiVar_Click(sender, e)
            Case Keys.F2
                If btnModificaVariabile.Visible = True Then btnModificaVariabile_Click(sender, e)
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "SetUpVariables.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' The list is filled before the texts are set. AggiornaTestiSceltaVariabile then makes the
    ''' list visible.
    ''' </summary>
    Private Sub frmSceltaVarExt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        AggiornaElencoVariabiliExt()
        AggiornaTestiSceltaVariabile()
    End Sub

    Private Sub AggiornaTestiSceltaVariabile()
        Me.Text = ResourcesLang(480)
        lblTitolo.Text = ResourcesLang(479)
        ' The first header is fixed as "Id". Every other header is localized.
        lwVarExt.Columns(0).Text = "Id"
        lwVarExt.Columns(1).Text = ResourcesLang(242)
        lwVarExt.Columns(2).Text = ResourcesLang(223)
        lwVarExt.Columns(3).Text = ResourcesLang(224)
        lwVarExt.Columns(4).Text = ResourcesLang(227)
        lwVarExt.Columns(5).Text = ResourcesLang(225)
        lwVarExt.Columns(6).Text = ResourcesLang(228)
        lwVarExt.Columns(7).Text = ResourcesLang(105)
        btnAggiungiVar.Text = ResourcesLang(220) & " [F1]"
        btnModificaVariabile.Text = ResourcesLang(498) & " [F2]"
        btnAnnulla.Text = ResourcesLang(10)
        lwVarExt.Visible = True
    End Sub

End Class
