' Edits the title, comment, masked flag and read-only flag of either a network (when SelectView is
' 2) or a function block, using the shared Network, FunctionBlock, IdNet, IdFB and SelectView
' state. Load copies the selected item into the controls, OK writes them back and refreshes the
' main window's tree and ladder headings, and Cancel closes without writing. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text
Public Class frmImpostazioniNetwork
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()
        If SelectView = 2 Then
            Network.Item(IdNet).Titolo = txtTitolo.Text
            Network.Item(IdNet).Commento = txtCommento.Text
            Network.Item(IdNet).Mascherato = chkMascherato.Checked
            Network.Item(IdNet).Read_Only = chkReadOnly.Checked
            MDIMain.AggiornaAlberoSelezione(True)
        Else
            ' FlagFB is set only when the title, comment or masked flag differs from the stored
            ' value. Because comparisons ignore case, retyping "Pump" as "PUMP" leaves it False.
            ' Read-only changes never set it.
            Dim FlagFB As Boolean = False
            If FunctionBlock.Item(IdFB).Titolo <> txtTitolo.Text Then FlagFB = True
            FunctionBlock.Item(IdFB).Titolo = txtTitolo.Text
            If FunctionBlock.Item(IdFB).Commento <> txtCommento.Text Then FlagFB = True
            FunctionBlock.Item(IdFB).Commento = txtCommento.Text
            If FunctionBlock.Item(IdFB).Mascherato <> chkMascherato.Checked Then FlagFB = True
            FunctionBlock.Item(IdFB).Mascherato = chkMascherato.Checked
            FunctionBlock.Item(IdFB).Read_Only = chkReadOnly.Checked
            ' While FlgOnLoad is True, the tree refresh and image clearing are skipped. Only the
            ' values are stored.
            If FlgOnLoad = False Then
                MDIMain.AggiornaAlberoSelezione(True)
                ' In programming mode, every FB cell in every network whose Fronte equals IdFB
                ' loses its cached CompImage. For example, if block 3 was retitled, only cells
                ' with Fronte 3 are cleared, and other cells keep their images.
                If Terminale.Programmazione And FlagFB Then
                    If Not Network Is Nothing Then
                        For p As Integer = 0 To Network.Count - 1
                            For i As Integer = 0 To Network.Item(p).Dimensione_Y - 1
                                For j As Integer = 0 To Network.Item(p).Dimensione_X - 1
                                    If Network.Item(p).Componenti(i)(j).Strumento = Simbolo.FB And Network.Item(p).Componenti(i)(j).Fronte = IdFB Then
                                        Network.Item(p).Componenti(i)(j).CompImage = Nothing
                                    End If
                                Next
                            Next
                        Next
                    End If
                End If
            End If
        End If

        If SelectView = 2 Then
            ' The heading is built as Nome, then " : " and Titolo only when the title is
            ' non-empty, then a starred tag for masked and one for read-only. A network named N1
            ' with no title and read-only set shows N1 followed by only the read-only tag.
            MDIMain.khgLadder.ValuesPrimary.Heading = Network.Item(IdNet).Nome & If(Network.Item(IdNet).Titolo <> String.Empty, " : ", "") & Network.Item(IdNet).Titolo & If(Network.Item(IdNet).Mascherato = True, " *" & ResourcesLang(667) & "* ", "") & If(Network.Item(IdNet).Read_Only = True, " *" & ResourcesLang(1008) & "* ", "")
            MDIMain.khgLadder.ValuesSecondary.Heading = ResourcesLang(679) & " : " & Network.Item(IdNet).Commento
        Else
            MDIMain.khgLadder.ValuesPrimary.Heading = FunctionBlock.Item(IdFB).Nome & If(FunctionBlock.Item(IdFB).Titolo <> String.Empty, " : ", "") & FunctionBlock.Item(IdFB).Titolo & If(FunctionBlock.Item(IdFB).Mascherato = True, " *" & ResourcesLang(667) & "* ", "") & If(FunctionBlock.Item(IdFB).Read_Only = True, " *" & ResourcesLang(1008) & "* ", "")
            MDIMain.khgLadder.ValuesSecondary.Heading = ResourcesLang(1015) & " : " & FunctionBlock.Item(IdFB).Commento
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub
    Private Sub frmImpostazioniNetwork_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = SceltaIconaForm()
        AggiornaTesti()
        ' Cancel is disabled while FlgOnLoad is True, so the form can then only be closed through
        ' OK.
        btnAnnulla.Enabled = FlgOnLoad = False
        chkReadOnly.Enabled = True
        If SelectView = 2 Then
            lblNomeNet.Text = Network.Item(IdNet).Nome
            txtTitolo.Text = Network.Item(IdNet).Titolo
            txtCommento.Text = Network.Item(IdNet).Commento
            ' The comment length limit depends on the target: 100 characters for a network here,
            ' 84 for a function block below.
            txtCommento.MaxLength = 100
            chkMascherato.Checked = Network.Item(IdNet).Mascherato
            chkReadOnly.Checked = Network.Item(IdNet).Read_Only
        Else
            lblNomeNet.Text = FunctionBlock.Item(IdFB).Nome
            txtTitolo.Text = FunctionBlock.Item(IdFB).Titolo
            txtCommento.Text = FunctionBlock.Item(IdFB).Commento
            txtCommento.MaxLength = 84
            chkMascherato.Checked = FunctionBlock.Item(IdFB).Mascherato
            chkReadOnly.Checked = FunctionBlock.Item(IdFB).Read_Only
            ' A Fixed function block keeps its stored read-only state, because the checkbox is
            ' locked.
            chkReadOnly.Enabled = FunctionBlock.Item(IdFB).Fixed = False
        End If
    End Sub
    ''' <summary>
    ''' Sets control captions from ResourcesLang, and the window title depends on SelectView.
    ''' </summary>
    Private Sub AggiornaTesti()
        Me.Text = If(SelectView = 2, ResourcesLang(665), ResourcesLang(1009))
        btnAnnulla.Text = ResourcesLang(10)
        lblNome.Text = ResourcesLang(446) & " : "
        lblTitolo.Text = ResourcesLang(666) & " : "
        lblCommento.Text = ResourcesLang(387) & " : "
        chkMascherato.Text = ResourcesLang(667)
        chkReadOnly.Text = ResourcesLang(1008)
    End Sub
End Class
