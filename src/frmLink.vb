' Lets the user pick two macro keys and a page range, then rewrites those keys on every page in
' the range so one steps forward and the other steps back. When ImgBackRichiesta is nonzero, the
' same keys get MAC_NULL instead. On load the page combos are filled from the text or graphic page
' list, and the key combos from keys listed in Key_Macro. OK validates the choice, calls
' SalvaUndo(2, True), and edits each page through AggiornaLinkPagina. It then refreshes the
' display and calls SalvaUndo(2, False). Option Compare Text makes every string "=" here
' case-insensitive, including the key-name matches.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Public Class frmLink

#Region "Pulsanti frmLink"

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If AggiornaLink() = True Then
            CambiaVisualizzazioneDisplay()
            ' This call, with False, runs only after AggiornaLink has already called SalvaUndo(2,
            ' True) before editing any button.
            SalvaUndo(2, False)
            Me.Close()
        End If
    End Sub

#End Region

#Region "Funzioni frmLink"

    Private Sub frmLink_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            'help
            Case Keys.F11
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "Link.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' ImgBackRichiesta picks the background image here, and later it also picks the dialog mode
    ''' and the message-box titles.
    ''' </summary>
    Private Sub frmLink_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = SceltaIconaForm()

        AggiornaTesti()

        CaricaCombo()

        picSfondo.Image = ImageListBackground.Images.Item(ImgBackRichiesta)

    End Sub

    Private Sub AggiornaTesti()
        btnAnnulla.Text = ResourcesLang(10)

        lblPaginaIniziale.Text = ResourcesLang(166)

        lblPaginaFinale.Text = ResourcesLang(355)

        lblIncrementoPagina.Text = ResourcesLang(356)

        lblDecrementoPagina.Text = ResourcesLang(357)

        lblUnirePagine.Text = ResourcesLang(360)
    End Sub

    Private Sub CaricaCombo()
        Dim Key As ParamKey

        cmbPaginaIniziale.Items.Clear()
        cmbPaginaFinale.Items.Clear()
        cmbIncrementoPagina.Items.Clear()
        cmbDecrementoPagina.Items.Clear()

        dudUnirePagine.Items.Clear()
        dudUnirePagine.Items.Add(ResourcesLang(217))
        dudUnirePagine.Items.Add(ResourcesLang(218))
        dudUnirePagine.SelectedIndex = 0

        ' A graphic display with no keys takes neither branch, so both page combos stay empty.
        If Terminale.Display.ToUpper = "GRAPHIC" And Terminale.Key.Count = 0 Then
        ElseIf Terminale.Display = "TEXT" Then
            For Each PaginaT In PaginaText
                cmbPaginaIniziale.Items.Add(PaginaT.IdPagina & " - " & PaginaT.NomePagina)
                cmbPaginaFinale.Items.Add(PaginaT.IdPagina & " - " & PaginaT.NomePagina)
            Next
        Else
            For Each PaginaG In PaginaGraph
                cmbPaginaIniziale.Items.Add(PaginaG.IdPagina & " - " & PaginaG.NomePagina)
                cmbPaginaFinale.Items.Add(PaginaG.IdPagina & " - " & PaginaG.NomePagina)
            Next
        End If

        If cmbPaginaIniziale.Items.Count > 0 Then
            cmbPaginaIniziale.SelectedIndex = 0
        End If

        If cmbPaginaFinale.Items.Count > 0 Then
            cmbPaginaFinale.SelectedIndex = 0
        End If

        ' Each entry is formatted "Nome - Simbolico", and AggiornaLinkPagina recovers the name by
        ' cutting at the first " - ".
        For Each Key In Terminale.Key
            If Terminale.Key_Macro.Contains(Key.Nome) Then
                cmbIncrementoPagina.Items.Add(Key.Nome & " - " & Key.Simbolico)
                cmbDecrementoPagina.Items.Add(Key.Nome & " - " & Key.Simbolico)
            End If
        Next

        If cmbIncrementoPagina.Items.Count > 0 Then
            cmbIncrementoPagina.SelectedIndex = 0
        End If

        If cmbDecrementoPagina.Items.Count > 0 Then
            cmbDecrementoPagina.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Each validation failure leaves through Exit Function, so the result is False and btnOK keeps
    ''' the form open without touching undo or pages.
    ''' </summary>
    Private Function AggiornaLink() As Boolean

        'controllo il doppio utilizzo di un tasto
        If cmbIncrementoPagina.Text = cmbDecrementoPagina.Text Then
            MessageBox.Show(ResourcesLang(359), ResourcesLang(51 + ImgBackRichiesta), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        'controllo intervallo
        If cmbPaginaIniziale.SelectedIndex >= cmbPaginaFinale.SelectedIndex Then
            MessageBox.Show(ResourcesLang(358), ResourcesLang(51 + ImgBackRichiesta), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        SalvaUndo(2, True)

        If Terminale.Display = "TEXT" Then
            For Each Pagina In PaginaText
                ' For example, start index 1 and end index 3 process pages with IdPagina 1, 2 and
                ' 3.
                If Pagina.IdPagina >= cmbPaginaIniziale.SelectedIndex And Pagina.IdPagina <= cmbPaginaFinale.SelectedIndex Then
                    AggiornaLinkPagina(Pagina.Pulsanti, Pagina.IdPagina)
                End If
            Next
        Else
            For Each Pagina As StrutturaPaginaGrafica In PaginaGraph
                If Pagina.IdPagina >= cmbPaginaIniziale.SelectedIndex And Pagina.IdPagina <= cmbPaginaFinale.SelectedIndex Then
                    AggiornaLinkPagina(Pagina.Pulsanti, Pagina.IdPagina)
                End If
            Next
        End If

        MessageBox.Show(ResourcesLang(353), ResourcesLang(51 + ImgBackRichiesta), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return True

    End Function

    Private Sub AggiornaLinkPagina(ByVal ListPulsanti As List(Of StrutturaPulsante), ByVal IdP As Integer)
        For Each Puls In ListPulsanti
            ' The selected key name is the combo text before " - ". Any button with that name on
            ' this page is rewritten.
            If Puls.Nome = cmbIncrementoPagina.Text.Substring(0, cmbIncrementoPagina.Text.IndexOf(" - ")) Then
                ' When ImgBackRichiesta is nonzero, the key is set to MAC_NULL and "0" on every
                ' page of the range, regardless of position.
                If ImgBackRichiesta = 0 Then
                    ' The last page of the range wraps to the first page, or gets MAC_NULL with
                    ' "0" when the second dudUnirePagine entry is chosen. With range 1 to 3 and
                    ' wrapping on, the forward key goes 1→2, 2→3 and 3→1.
                    If IdP = cmbPaginaFinale.SelectedIndex Then
                        Puls.Macro(0) = If(dudUnirePagine.SelectedIndex = 0, "MAC_PAGE", "MAC_NULL")
                        Puls.PaginaDATA(0) = If(dudUnirePagine.SelectedIndex <> 0, "0", cmbPaginaIniziale.SelectedIndex.ToString)
                    Else
                        Puls.Macro(0) = "MAC_PAGE"
                        Puls.PaginaDATA(0) = (IdP + 1).ToString
                    End If
                Else
                    Puls.Macro(0) = "MAC_NULL"
                    Puls.PaginaDATA(0) = "0"
                End If
                ' Whichever branch ran, a matched key is bound to the main COM port and to the PLC
                ' address of the first serial set.
                Puls.PortaCOM(0) = Terminale.MainCom
                Puls.IndPLC(0) = Terminale.SerialiSet(0).PlcAddr
            End If

            If Puls.Nome = cmbDecrementoPagina.Text.Substring(0, cmbDecrementoPagina.Text.IndexOf(" - ")) Then
                If ImgBackRichiesta = 0 Then
                    ' This mirrors the forward key. With range 1 to 3 and wrapping on, the back
                    ' key goes 3→2, 2→1 and 1→3.
                    If IdP = cmbPaginaIniziale.SelectedIndex Then
                        Puls.Macro(0) = If(dudUnirePagine.SelectedIndex = 0, "MAC_PAGE", "MAC_NULL")
                        Puls.PaginaDATA(0) = If(dudUnirePagine.SelectedIndex <> 0, "0", cmbPaginaFinale.SelectedIndex.ToString)
                    Else
                        Puls.Macro(0) = "MAC_PAGE"
                        Puls.PaginaDATA(0) = (IdP - 1).ToString
                    End If
                Else
                    Puls.Macro(0) = "MAC_NULL"
                    Puls.PaginaDATA(0) = "0"
                End If
                Puls.PortaCOM(0) = Terminale.MainCom
                Puls.IndPLC(0) = Terminale.SerialiSet(0).PlcAddr
            End If
        Next
    End Sub

#End Region

End Class
