' A dialog for editing the position, size and line thickness of the first selected graphic object
' on a page view or an alarm view. On load it copies five values from the main window's buttons
' into its text boxes and keeps copies of the starting texts. On each valid edit the values are
' parsed, clamped to the per-field min/max tables and, in some cases, snapped to the grid. They
' are then written into the fields of the object record and the main window redraws. OK and Cancel
' both leave a five-field semicolon string in Risposta, and FlgOK tells the caller which button
' closed the form.
Option Compare Text

Public Class frmProprieta
    Private Sub frmProprieta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raised first so that the TextChanged handlers, which fire as each box is filled below,
        ' return at once instead of applying half-loaded values.
        FlgOnLoad = True
        Me.Icon = SceltaIconaForm()

        ' The five boxes also list TextChanged in the Handles clause of TextBox_TextChanged, so
        ' every edit runs both that handler and Controls_TextChanged.
        AggiungiEventiTextBox(txtAltezzaG)
        AggiungiEventiTextBox(txtAltoG)
        AggiungiEventiTextBox(txtLarghezzaG)
        AggiungiEventiTextBox(txtSinistraG)
        AggiungiEventiTextBox(txtSpessore)

        AggiornaTestiProprietaOggetto()

        With MDIMain
            ' The Save* copies hold the starting texts so that Cancel can rebuild the original
            ' answer string.
            SavetxtSinistraG = .btnSinistraG.Text
            txtSinistraG.Text = .btnSinistraG.Text
            SavetxtAltoG = .btnAltoG.Text
            txtAltoG.Text = .btnAltoG.Text
            SavetxtLarghezzaG = .btnLarghezzaG.Text
            txtLarghezzaG.Text = .btnLarghezzaG.Text
            txtLarghezzaG.Enabled = .btnLarghezzaG.Enabled
            SavetxtAltezzaG = .btnAltezzaG.Text
            txtAltezzaG.Text = .btnAltezzaG.Text
            txtAltezzaG.Enabled = .btnAltezzaG.Enabled
            SavetxtSpessore = .btnSpessore.Text
            txtSpessore.Text = .btnSpessore.Text

            ' The thickness row is shown only when the main window's thickness button is visible,
            ' and TextBox_TextChanged writes Spessore under the same condition.
            lblSpessore.Visible = .btnSpessore.Visible
            lbl_Uguale_E.Visible = .btnSpessore.Visible
            txtSpessore.Visible = .btnSpessore.Visible
        End With

        FlgOnLoad = False
    End Sub
    Private Sub AggiornaTestiProprietaOggetto()

        Me.Text = ResourcesLang(35)

        lblTitolo.Text = ResourcesLang(229) & " " & ResourcesLang(562) & " " & MDIMain.cmbOggettoSelezionato.Text


        Dim k As StrutturaOggetto

        ' SelectView 0 means a page and anything else means an alarm. Only element 0 of
        ' OggettiSelezionati is read, so at least one object must be selected.
        If SelectView = 0 Then
            k = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
        Else
            k = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))
        End If


        ' For this type the four fields are labelled as the coordinates of two points rather than
        ' as left, top, width and height.
        If k.Tipo = GTool.RettaAngolare Then
            lblSinistraG.Text = "X1"
            lblAltoG.Text = "Y1"
            lblLarghezzaG.Text = "X2"
            lblAltezzaG.Text = "Y2"

        Else
            lblSinistraG.Text = ResourcesLang(557)
            lblAltoG.Text = ResourcesLang(558)
            lblLarghezzaG.Text = ResourcesLang(559)
            lblAltezzaG.Text = ResourcesLang(560)

        End If
        lblSpessore.Text = ResourcesLang(1436)

        btnAnnulla.Text = ResourcesLang(10)
        btnOK.Text = ResourcesLang(2)
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If any field is empty, an error is shown and the form stays open.
        If (txtSinistraG.Text = String.Empty Or txtAltoG.Text = String.Empty Or _
            txtLarghezzaG.Text = String.Empty Or txtAltezzaG.Text = String.Empty Or _
            txtSpessore.Text = String.Empty) _
        Then
            MessageBox.Show(ResourcesLang(1437), ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Each field is left-padded with zeros to four characters. For example, 10, 20, 35, 40
            ' and 1 give "0010;0020;0035;0040;0001".
            Risposta = txtSinistraG.Text.PadLeft(4, "0"c) & ";" & txtAltoG.Text.PadLeft(4, "0"c) & ";" & txtLarghezzaG.Text.PadLeft(4, "0"c) & ";" & txtAltezzaG.Text.PadLeft(4, "0"c) & ";" & txtSpessore.Text.PadLeft(4, "0"c)
            FlgOK = True
            Me.Close()
        End If
    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        'ripristino valori iniziali
        Risposta = SavetxtSinistraG.PadLeft(4, "0"c) & ";" & SavetxtAltoG.PadLeft(4, "0"c) & ";" & SavetxtLarghezzaG.PadLeft(4, "0"c) & ";" & SavetxtAltezzaG.PadLeft(4, "0"c) & ";" & SavetxtSpessore.PadLeft(4, "0"c)
        ' Risposta now holds the starting values, so a caller that reads it after Cancel gets the
        ' original settings back.
        FlgOK = False
        Me.Close()
    End Sub
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSinistraG.TextChanged, txtAltoG.TextChanged, txtLarghezzaG.TextChanged, txtAltezzaG.TextChanged, txtSpessore.TextChanged
        If FlgOnLoad Then Exit Sub

        Dim k As StrutturaOggetto

        If SelectView = 0 Then
            k = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
        Else
            k = AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0))
        End If

        Dim FlgSave As Boolean = False
        ' Incomplete input returns without touching the object. This happens every time a box is
        ' cleared while the user is typing.
        If txtSinistraG.Text = String.Empty Or txtAltoG.Text = String.Empty Or _
        txtLarghezzaG.Text = String.Empty Or txtAltezzaG.Text = String.Empty Or _
        txtSpessore.Text = String.Empty Then Exit Sub

        Dim TestoModificator As String = txtSinistraG.Text.PadLeft(4, "0"c) & ";" & txtAltoG.Text.PadLeft(4, "0"c) & ";" & txtLarghezzaG.Text.PadLeft(4, "0"c) & ";" & txtAltezzaG.Text.PadLeft(4, "0"c) & ";" & txtSpessore.Text.PadLeft(4, "0"c)

        ' Risposta is refreshed on every complete edit, so it follows the latest typing even
        ' before OK is pressed.
        Risposta = TestoModificator
        Dim ValoreCampo As Integer
        ' Each field starts at offset j*5 (four characters plus the separator), so field 2 is at
        ' offset 10. One non-numeric field cancels the whole update.
        For j As Integer = 0 To 4
            If Not Integer.TryParse(Risposta.Substring(j * 5, 4), ValoreCampo) Then Exit Sub
        Next
        For i As Integer = 0 To 4

            Dim x As String = Risposta.Substring(i * 5, 4)
            ' Clamps to the per-field limits. With a maximum of 799, "0900" becomes "799".
            If Convert.ToInt32(x) < MinValueSelGraphObj(i) Then x = MinValueSelGraphObj(i).ToString
            If Convert.ToInt32(x) > MaxValueSelGraphObj(i) Then x = MaxValueSelGraphObj(i).ToString
            ' In VB, And binds tighter than Or, so snapping applies in three cases: on a
            ' non-colour display when GrigliaTools allows it for the type; on a colour display
            ' when the grid box is unchecked; or on a colour display for Candela and the two arrow
            ' types.
            If ((Not Terminale.DisplayColori) And GrigliaTools(k.Tipo)) _
             Or (Terminale.DisplayColori) And (Not MDIMain.chkInGriglia.Checked) _
             Or (Terminale.DisplayColori) And ((k.Tipo = GTool.Candela) Or (k.Tipo = GTool.Freccia_Sx) Or (k.Tipo = GTool.Freccia_Dx)) Then

                Select Case i
                    Case 0 'Sinistra
                        ' Integer division rounds down to a grid multiple. With x = 37 and
                        ' Griglia_X = 8, 37\8 = 4, giving 32. Thickness is never snapped.
                        TestoModificator = (Convert.ToInt32(x) \ Terminale.Griglia_X) * Terminale.Griglia_X
                    Case 1 'Alto
                        TestoModificator = (Convert.ToInt32(x) \ Terminale.Griglia_Y) * Terminale.Griglia_Y
                    Case 2 'Larghezza
                        TestoModificator = (Convert.ToInt32(x) \ Terminale.Griglia_X) * Terminale.Griglia_X
                    Case 3 'Altezza
                        TestoModificator = (Convert.ToInt32(x) \ Terminale.Griglia_Y) * Terminale.Griglia_Y
                    Case 4 'Spessore
                        TestoModificator = Convert.ToInt32(x)
                End Select
            Else
                TestoModificator = Convert.ToInt32(x)
            End If
            Select Case i
                Case 0 'Sinistra
                    ' With 65536 colours, polylines keep their X/Y per language in Testo(SelLang)
                    ' instead of in X/Y.
                    If (NumColors = 65536) And (k.Tipo = GTool.Retta_a_spezzata) Then k.Testo(SelLang).X_Lang = TestoModificator Else k.X = TestoModificator
                Case 1 'Alto
                    If (NumColors = 65536) And (k.Tipo = GTool.Retta_a_spezzata) Then k.Testo(SelLang).Y_Lang = TestoModificator Else k.Y = TestoModificator
                Case 2 'Larghezza
                    If (k.Tipo = GTool.Rect_Arrotondato) AndAlso (k.Width <> TestoModificator) Then
                        FlgSave = True
                    End If
                    k.Width = TestoModificator
                Case 3 'Altezza
                    If (k.Tipo = GTool.Rect_Arrotondato) AndAlso (k.Height <> TestoModificator) Then
                        FlgSave = True
                    End If
                    k.Height = TestoModificator
                Case 4 'Spessore
                    If MDIMain.btnSpessore.Visible Then
                        k.Spessore = TestoModificator
                    End If
            End Select
        Next
        ' Redraws once, after all five fields have been applied.
        MDIMain.AggiornaGrafica()
    End Sub
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As System.Windows.Forms.Control)
        Dim ctrTxt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = Ctrl
        AddHandler Ctrl.LostFocus, AddressOf Controls_LostFocus_Click
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub
    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim objText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
    End Sub
    Private Sub Controls_LostFocus_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim objText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' PadLeft(1) turns an empty box into "0" and leaves any non-empty text unchanged.
        objText.Text = objText.Text.PadLeft(1, "0"c)
    End Sub
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim objText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' Ctrl+C and Ctrl+V return before the suppression below, so copy and paste still work.
        ' Pasted text is then checked by TryParse in TextBox_TextChanged.
        If (e.Control = True) AndAlso ((e.KeyCode = Keys.C) OrElse (e.KeyCode = Keys.V)) Then Return
        'SopprimiSfogliaLaterale
        If e.Alt Or e.Control Then
            e.SuppressKeyPress = True
        End If
        ' Only digits, Backspace, Delete, Home, End, Insert and the left and right arrows get
        ' through. Any other key is suppressed.
        If Not ((e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse _
        (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) _
        OrElse e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse _
        e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse e.KeyCode = Keys.Insert OrElse _
        e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If FlgOnLoad Then Exit Sub
        Dim objText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' The text is captured before the empty-to-"0" replacement, and the Finally block tests
        ' this captured value.
        Dim VecchioTesto As String = objText.Text
        Dim NewMinValue, NewMaxValue As Long
        Try
            ' Assigning "0" raises TextChanged again, so both handlers run once more for the new
            ' text.
            If objText.Text = String.Empty Then objText.Text = "0"
            ' Limits are chosen by control name. Any name other than the first four uses index 4,
            ' the thickness limits.
            Select Case objText.Name
                Case "txtSinistraG"
                    NewMinValue = MinValueSelGraphObj(0)
                    NewMaxValue = MaxValueSelGraphObj(0)
                Case "txtAltoG"
                    NewMinValue = MinValueSelGraphObj(1)
                    NewMaxValue = MaxValueSelGraphObj(1)
                Case "txtLarghezzaG"
                    NewMinValue = MinValueSelGraphObj(2)
                    NewMaxValue = MaxValueSelGraphObj(2)
                Case "txtAltezzaG"
                    NewMinValue = MinValueSelGraphObj(3)
                    NewMaxValue = MaxValueSelGraphObj(3)
                Case Else
                    NewMinValue = MinValueSelGraphObj(4)
                    NewMaxValue = MaxValueSelGraphObj(4)
            End Select
        Catch ex As Exception
            ' After an error the maximum becomes 0, so in Finally any positive numeric text is
            ' reset to "0".
            NewMaxValue = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'controllo range ammissibile maggiore
            If IsNumeric(VecchioTesto) Then
                If CDbl(VecchioTesto) > NewMaxValue Then
                    ' With a maximum of 799, typing 900 replaces the text with "799", which raises
                    ' TextChanged again on both handlers.
                    objText.Text = NewMaxValue.ToString
                End If
            End If
        End Try
    End Sub
End Class
