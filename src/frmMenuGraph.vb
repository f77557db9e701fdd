Option Compare Text

' Editor of the graphic menu bar (object type 20, one per page): one row per menu key with its
' text in the current language and the macro it runs; the bar spans the page width at the click point.
Public Class frmMenuGraph
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents dgvVoci As New DataGridView
    Private WithEvents btnOK As New Button
    Private WithEvents btnAnnulla As New Button
    Private Oggetto As StrutturaOggetto

    Private Sub frmMenuGraph_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        Me.Size = New Size(420, 360)
        Me.KeyPreview = True
        dgvVoci.SetBounds(8, 8, 390, 270)
        dgvVoci.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        dgvVoci.Columns.Clear()
        dgvVoci.Columns.Add("Testo", ResourcesLang(103))
        Dim ColMacro As New DataGridViewComboBoxColumn With {.Name = "Macro", .HeaderText = "Macro", .Width = 160}
        ColMacro.Items.Add(String.Empty)
        For Each M As String In ElencoMacro
            If M.Contains("=") Then ColMacro.Items.Add(M.Substring(0, M.IndexOf("=")))
        Next
        dgvVoci.Columns.Add(ColMacro)
        btnOK.Text = "OK" : btnOK.SetBounds(220, 290, 85, 26) : btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnAnnulla.Text = ResourcesLang(10) : btnAnnulla.SetBounds(312, 290, 85, 26) : btnAnnulla.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Controls.AddRange({dgvVoci, btnOK, btnAnnulla})
        AcceptButton = btnOK : CancelButton = btnAnnulla

        ' Double-click edits the selected menu; placing a new one starts empty.
        Oggetto = Nothing
        If OggettiSelezionati IsNot Nothing AndAlso OggettiSelezionati.Length = 1 AndAlso SelectView = 0 Then
            Oggetto = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
            If Oggetto.Tipo <> 20 Then Oggetto = Nothing
        End If
        dgvVoci.Rows.Clear()
        If Oggetto IsNot Nothing Then
            For Each T As StrutturaPulsanteTouch In Oggetto.KeyTouch
                Dim Testo As String = If(T.TextMenu.ContainsKey(SelLang), T.TextMenu(SelLang), String.Empty)
                Dim r As Integer = dgvVoci.Rows.Add(Testo)
                If ColMacro.Items.Contains(T.Macro(0)) Then dgvVoci.Rows(r).Cells(1).Value = T.Macro(0)
            Next
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        FlgOK = False
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' EndEdit commits the cell still being edited, so the value typed last is in the grid when
        ' the rows are read below.
        dgvVoci.EndEdit()
        ' The changes to Oggetto are bracketed by SalvaUndo, called with True before any of them
        ' and with False after the last one.
        SalvaUndo(enumUndoRedo.Scelta, True)
        If Oggetto Is Nothing Then
            Oggetto = MDIMain.AggiungiNuovoOggetto()
            Oggetto.Tipo = 20
            Oggetto.Modo = "DRAW"
            Oggetto.X = 0
            Oggetto.Y = StartPoint.Y
            Oggetto.ForeColor = If(Terminale.DisplayColori, My.Settings.ForeColor_COLOR, Color.Black)
            Oggetto.BackColor = If(Terminale.DisplayColori, My.Settings.BackColor_COLOR, Color.White)
            Oggetto.BoxColor = Oggetto.ForeColor
        End If
        Dim Voci As New List(Of StrutturaPulsanteTouch)
        ' The new-row placeholder and rows whose text cell was never filled are dropped. The rest
        ' are renumbered by Voci.Count, so rows "A", unfilled, "C" get IdKey 0 and 1.
        For Each R As DataGridViewRow In dgvVoci.Rows
            If R.IsNewRow OrElse R.Cells(0).Value Is Nothing Then Continue For
            ' An entry is reused by grid index, not by its new position, so the row "C" at grid
            ' index 2 reuses KeyTouch(2) and keeps its other fields.
            Dim T As StrutturaPulsanteTouch = If(R.Index < Oggetto.KeyTouch.Count, Oggetto.KeyTouch(R.Index), New StrutturaPulsanteTouch)
            T.IdKey = Voci.Count
            ' A language that has no text yet gets the text typed for SelLang. Texts already
            ' present in other languages are kept, and only SelLang is overwritten.
            For L As Integer = 0 To Lingue.Count - 1
                If Not T.TextMenu.ContainsKey(L) Then T.TextMenu.Add(L, R.Cells(0).Value.ToString)
            Next
            T.TextMenu(SelLang) = R.Cells(0).Value.ToString
            T.Macro(0) = If(R.Cells(1).Value, String.Empty).ToString
            Voci.Add(T)
        Next
        Oggetto.KeyTouch = Voci
        ' The height is the text height times the digit at position 3 of DimCarattere, halved with
        ' integer division, plus 4. If CalcolaAltezzaTesto returns 8 and DimCarattere is "D12",
        ' the height is 8 * 2 \ 2 + 4 = 12. A non-digit there makes Val return 0, which gives a
        ' height of 4.
        Oggetto.Height = CalcolaAltezzaTesto(Oggetto.FontText, Oggetto.DimCarattere, 2) * CInt(Val(Mid(Oggetto.DimCarattere, 3, 1))) \ 2 + 4
        ' The bar runs from X to the right edge of the terminal. Because X is 0 for a new menu, it
        ' spans the full width.
        Oggetto.Width = Terminale.XMax - Oggetto.X
        ' The bar is pushed up to stay on screen. With YMax 240, Height 12 and Y 235, Y becomes
        ' 228. Math.Max keeps Y from going below 0 when the bar is taller than the screen.
        If Oggetto.Y + Oggetto.Height > Terminale.YMax Then Oggetto.Y = Math.Max(Terminale.YMax - Oggetto.Height, 0)
        SalvaUndo(enumUndoRedo.Scelta, False)
        FlgOK = True
        Me.Close()
    End Sub

End Class
