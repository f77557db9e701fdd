' Edits the settings of one HTML page, selected by Id_TabHtml in shared per-page arrays (titles,
' column titles, refresh, password, logo, font, colours), together with that page's list of data
' entries in ElencoTabelleHTML, which is shown in dgvHTML. Load copies the arrays into the
' controls while FlgOnLoad is raised, so the change handlers ignore these programmatic updates.
' Font, password-enable and colour choices are written back at once. Text fields and the logo are
' written back only when the exit path closes the form. Entries are added, edited through the
' shared frmVarDebug dialog, or removed, and the grid is fully rebuilt after each change. Option
' Compare Text makes every string comparison here case-insensitive, including the label-name
' Select Case and the "LONG_WIDE" check.
Option Compare Text

Imports System.Runtime.InteropServices
Imports System.Drawing.Bitmap
Imports System.Math


Partial Public Class frmCreaPagineHTML

    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata InitializeComponents()

    End Sub

    ''' <summary>
    ''' Working copy of the page logo as a string map whose first ten characters hold width and
    ''' height as two five-character numbers, read by DisegnaLogo. It is copied into HTML_Logo only
    ''' when btnAnnulla_Click runs.
    ''' </summary>
    Dim TmpLogo As String

    ''' <summary>
    ''' Handles btnEsci and the Escape key, commits every text field and the logo to the current
    ''' page's arrays, then closes the form.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEsci.Click

        HTML_Titolo(Id_TabHtml) = txtTitoloHTML.Text
        HTML_SottoTitolo(Id_TabHtml) = txtSottoTitoloHTML.Text
        HTML_Titolo_Colonna1(Id_TabHtml) = txtTitoloCOL1HTML.Text
        HTML_Titolo_Colonna2(Id_TabHtml) = txtTitoloCOL2HTML.Text
        HTML_Titolo_Colonna3(Id_TabHtml) = txtTitoloCOL3HTML.Text
        HTML_Refresh(Id_TabHtml) = txtRefresh.Text
        ' Typed spaces are already blocked by txtPassword_KeyDown. This covers text that arrives
        ' another way, e.g. "ab c" is stored as "ab_c".
        HTML_Password(Id_TabHtml) = txtPassword.Text.Replace(" ", "_")
        HTML_Logo(Id_TabHtml) = TmpLogo
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shortcut keys call the button handlers directly, passing the KeyEventArgs as their
    ''' EventArgs: F1 add entry, F2 delete entry, F3 info, F4 logo, F11 help topic.
    ''' </summary>
    Private Sub frmCreaPagineHTML_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                btnAnnulla_Click(sender, e)
            Case Keys.F1
                btnAddTable_Click(sender, e)
            Case Keys.F2
                btnDelTable_Click(sender, e)
            Case Keys.F3
                btnInfo_Click(sender, e)
            Case Keys.F4
                btnLogo_Click(sender, e)
            Case Keys.F11
                Try
                    ' A help failure is reported in a message box instead of propagating out of
                    ' the key handler.
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "CreateHTMLPages.htm")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

        End Select

    End Sub

    Private Sub frmCreaPagineHTML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = SceltaIconaForm()

        ' Raised before any control is filled so cmbFont, chkPassword and Controls_TextChanged
        ' return early; it is cleared at the end of Load.
        FlgOnLoad = True

        txtTitoloHTML.Text = HTML_Titolo(Id_TabHtml)
        txtSottoTitoloHTML.Text = HTML_SottoTitolo(Id_TabHtml)
        txtTitoloCOL1HTML.Text = HTML_Titolo_Colonna1(Id_TabHtml)
        txtTitoloCOL2HTML.Text = HTML_Titolo_Colonna2(Id_TabHtml)
        txtTitoloCOL3HTML.Text = HTML_Titolo_Colonna3(Id_TabHtml)
        txtRefresh.Text = HTML_Refresh(Id_TabHtml)
        TmpLogo = HTML_Logo(Id_TabHtml)

        ' ToArgb returns 0 only for fully transparent black, the value of an unset Color. Defaults
        ' are applied only when all three colours are unset; if just one is zero, nothing is
        ' replaced.
        If HTML_ForeColor_Titoli(Id_TabHtml).ToArgb = 0 AndAlso HTML_ForeColor_Valori(Id_TabHtml).ToArgb = 0 AndAlso HTML_BackColor_Tabella(Id_TabHtml).ToArgb = 0 Then
            HTML_ForeColor_Titoli(Id_TabHtml) = Color.Blue
            HTML_ForeColor_Valori(Id_TabHtml) = Color.Black
            HTML_BackColor_Tabella(Id_TabHtml) = Color.White
        End If

        ' Setting Checked here does not write back, because FlgOnLoad is raised, so the enabled
        ' state of txtPassword must be set explicitly.
        chkPassword.Checked = HTML_ENA_Pass(Id_TabHtml)
        txtPassword.Enabled = chkPassword.Checked
        txtPassword.Text = HTML_Password(Id_TabHtml)

        ' Fixed list of selectable font names; the combo itself is then drawn in the chosen font.
        cmbFont.Items.Clear()
        cmbFont.Items.Add("Arial")
        cmbFont.Items.Add("Broadway")
        cmbFont.Items.Add("Calibri")
        cmbFont.Items.Add("Century Gothic")
        cmbFont.Items.Add("Comic Sans MS")
        cmbFont.Items.Add("Courier New")
        cmbFont.Items.Add("Georgia")
        cmbFont.Items.Add("Impact")
        cmbFont.Items.Add("MS Sans Serif")
        cmbFont.Items.Add("Tahoma")
        cmbFont.Items.Add("Times New Roman")
        cmbFont.Items.Add("Verdana")

        ' A missing or empty font name defaults to "Arial" so that SelectedItem matches a list
        ' entry.
        If HTML_Font(Id_TabHtml) Is Nothing OrElse HTML_Font(Id_TabHtml) = String.Empty Then HTML_Font(Id_TabHtml) = "Arial"
        cmbFont.SelectedItem = HTML_Font(Id_TabHtml)
        cmbFont.Font = New Font(HTML_Font(Id_TabHtml), 10.0F, FontStyle.Regular)

        ' The three labels act as colour swatches: their background shows the colour, and a click
        ' opens ScegliColore.
        lblForeTitoli.BackColor = HTML_ForeColor_Titoli(Id_TabHtml)
        lblForeNumeri.BackColor = HTML_ForeColor_Valori(Id_TabHtml)
        lblBackTabella.BackColor = HTML_BackColor_Tabella(Id_TabHtml)

        ' Terminale.DisplayColori is switched on only while the logo is drawn and then restored,
        ' so the global setting is unchanged after Load.
        If TmpLogo <> String.Empty Then
            Dim flg_disp_col As Boolean = Terminale.DisplayColori
            Terminale.DisplayColori = True
            DisegnaLogo()
            Terminale.DisplayColori = flg_disp_col
        Else
            PicLogo.BackgroundImage = Nothing
        End If

        AggiornaTestiTabelleHTML()
        AggiornaElencoTabelleHTML()

        ' Only txtRefresh gets the numeric-input handlers, and they are attached after its text
        ' has been set.
        AggiungiEventiTextBox(txtRefresh)

        ' The first cell is selected only when rows exist; indexing dgvHTML(0, 0) on an empty grid
        ' would throw.
        If ElencoTabelleHTML(Id_TabHtml).Count > 0 Then dgvHTML(0, 0).Selected = True

        FlgOnLoad = False

    End Sub

    ''' <summary>
    ''' Fills the captions from the ResourcesLang text table by index. The page number is appended
    ''' to the window title, e.g. Id_TabHtml 3 gives "... n^ 3".
    ''' </summary>
    Private Sub AggiornaTestiTabelleHTML()

        Me.Text = ResourcesLang(736) & " n^ " & Id_TabHtml.ToString
        lblTitolo.Text = ResourcesLang(1221)
        lblRefresh.Text = ResourcesLang(1370) & " : "

        lblTitoloHTML.Text = ResourcesLang(1452) & " : "
        lblTitoloCOL1HTML.Text = ResourcesLang(666) & " COL 1 : "
        lblTitoloCOL2HTML.Text = ResourcesLang(666) & " COL 2 : "
        lblTitoloCOL3HTML.Text = ResourcesLang(666) & " COL 3 : "
        lblPassword.Text = ResourcesLang(1371) & " : "
        GroupBoxPassword.Text = ResourcesLang(1251)
        chkPassword.Text = ResourcesLang(371)
        GroupBoxGrafica.Text = ResourcesLang(568)
        btnInfo.Values.ExtraText = ResourcesLang(1285)
        btnEsci.Text = ResourcesLang(202)

        btnAddValue.Values.ExtraText = ResourcesLang(21) & " DATA"
        btnDelValue.Values.ExtraText = ResourcesLang(23) & " DATA"
        ' Column layout used by AggiornaElencoTabelleHTML: 0 row number, 1 edit cell, 2 address, 3
        ' symbolic name, 4 text, 5 size, 6 write flag.
        dgvHTML.Columns(0).HeaderText = "Id"
        dgvHTML.Columns(1).HeaderText = ResourcesLang(100)
        dgvHTML.Columns(2).HeaderText = ResourcesLang(272)
        dgvHTML.Columns(3).HeaderText = ResourcesLang(273)
        dgvHTML.Columns(4).HeaderText = ResourcesLang(116)
        dgvHTML.Columns(5).HeaderText = ResourcesLang(228)
        dgvHTML.Columns(6).HeaderText = ResourcesLang(1222)
        lblLogo.Text = ResourcesLang(1224)
        btnLogo.Values.ExtraText = ResourcesLang(1225)
        btnLogo.Values.Text = "Logo [F4]"

        btnForeTitoli.Text = ResourcesLang(1248)
        btnForeNumeri.Text = ResourcesLang(1249)
        btnBackTabella.Text = ResourcesLang(1250)

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the current page's entry list. Row index equals list index, and
    ''' Modifica and btnDelTable_Click rely on this. Any exception is shown in a message box, which
    ''' can leave the grid partly filled.
    ''' </summary>
    Public Sub AggiornaElencoTabelleHTML()

        Try

            dgvHTML.Rows.Clear()
            If ElencoTabelleHTML(Id_TabHtml).Count = 0 Then Exit Sub

            ' Adds all the empty rows in one call, one per entry, before they are filled.
            dgvHTML.Rows.Add(ElencoTabelleHTML(Id_TabHtml).Count)

            ' One-based display number, e.g. row index 0 shows "1".
            Dim num_rig As Integer = 1
            For Each rigadgv As DataGridViewRow In dgvHTML.Rows

                dgvHTML(0, rigadgv.Index).Value = num_rig.ToString
                dgvHTML(1, rigadgv.Index).Value = ResourcesLang(100)
                dgvHTML(2, rigadgv.Index).Value = ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).Indirizzo
                ' The symbolic name is found through IdOperandi (address to index in
                ' ElencoOperandi). An address not in the dictionary leaves the cell blank.
                If IdOperandi.ContainsKey(ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).Indirizzo) Then
                    dgvHTML(3, rigadgv.Index).Value = ElencoOperandi(IdOperandi(ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).Indirizzo)).Simbolico
                Else
                    dgvHTML(3, rigadgv.Index).Value = String.Empty
                End If
                dgvHTML(4, rigadgv.Index).Value = ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).Testo

                ' Changes the data itself, not just the display: an entry of size "LONG_WIDE"
                ' always ends up with ENA_Write False. Because this runs on every rebuild,
                ' including right after Modifica, a write flag set on such an entry in the edit
                ' dialog is cleared on return.
                If ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).Dimensione = "LONG_WIDE" AndAlso ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).ENA_Write Then ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).ENA_Write = False

                dgvHTML(5, rigadgv.Index).Value = ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).Dimensione
                ' Column 6 shows one of two resource texts, depending on ENA_Write.
                dgvHTML(6, rigadgv.Index).Value = If(ElencoTabelleHTML(Id_TabHtml)(rigadgv.Index).ENA_Write, ResourcesLang(217), ResourcesLang(218))
                num_rig += 1
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' A single click edits only in column 1, while a double click edits from any column. Header
    ''' clicks have RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub dgvHTML_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHTML.CellClick

        Dim dgv As DataGridView = CType(sender, DataGridView)
        If (e.RowIndex < 0) Then Exit Sub

        If e.ColumnIndex = 1 Then Modifica(e.RowIndex)

    End Sub

    Private Sub dgvHTML_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHTML.CellDoubleClick

        Dim dgv As DataGridView = CType(sender, DataGridView)
        If (e.RowIndex < 0) Then Exit Sub

        Modifica(e.RowIndex)

    End Sub

    ''' <summary>
    ''' IdWrite carries the row index and FlgVarHTML is raised only while frmVarDebug is shown
    ''' modally. Both are shared state, so they must be set before ShowDialog. The grid is rebuilt
    ''' afterwards so any change made in the dialog appears.
    ''' </summary>
    Private Sub Modifica(ByVal r As Integer)

        IdWrite = r
        FlgVarHTML = True
        frmVarDebug.ShowDialog()
        FlgVarHTML = False
        AggiornaElencoTabelleHTML()

    End Sub

    ''' <summary>
    ''' At most 999 entries per page; at the limit a warning is shown and nothing is added.
    ''' Otherwise a blank entry is appended and opened for editing at once, at index Count - 1.
    ''' </summary>
    Private Sub btnAddTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddValue.Click

        If ElencoTabelleHTML(Id_TabHtml).Count >= 999 Then
            MessageBox.Show(ResourcesLang(1228), ResourcesLang(21) & " DATA", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ElencoTabelleHTML(Id_TabHtml).Add(New StrutturaTabelleHTML)
        Modifica(ElencoTabelleHTML(Id_TabHtml).Count - 1)
        ' Rows.Clear in the rebuild drops the selection, so the new last row is selected again.
        dgvHTML(0, ElencoTabelleHTML(Id_TabHtml).Count - 1).Selected = True

    End Sub

    ''' <summary>
    ''' Deletes the entry under the current cell after a confirmation that shows its one-based
    ''' number and its address.
    ''' </summary>
    Private Sub btnDelTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelValue.Click

        Try
            ' Y is -1 when there is no current cell, for example on an empty grid.
            If dgvHTML.CurrentCellAddress.Y < 0 Then Exit Sub

            Dim risp As Boolean = MessageBox.Show(ResourcesLang(240) & " Var n^ " & CStr(dgvHTML.CurrentCellAddress.Y + 1) & " : [" & dgvHTML(2, dgvHTML.CurrentCellAddress.Y).Value.ToString & "]", ResourcesLang(23) & " DATA", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
            If risp Then
                ' Grid row index and list index coincide, so the same index removes the right
                ' entry.
                ElencoTabelleHTML(Id_TabHtml).RemoveAt(dgvHTML.CurrentCellAddress.Y)
                AggiornaElencoTabelleHTML()
                ' If the last entry was deleted, the new last row is selected. When the list
                ' becomes empty, Y is -1 and the test is false.
                If dgvHTML.CurrentCellAddress.Y > ElencoTabelleHTML(Id_TabHtml).Count - 1 Then dgvHTML(0, ElencoTabelleHTML(Id_TabHtml).Count - 1).Selected = True
            End If

        Catch ex As Exception
            ' After the message the form closes without going through btnAnnulla_Click, so edited
            ' text fields are not committed.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' An empty file name means no file was chosen. The image is copied into a new Bitmap inside
    ''' Using, so the file is released when the loaded Image is disposed.
    ''' </summary>
    Private Sub btnLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogo.Click

        Dim nome_file_bmp As String = RichiestaNomeFileBmpArchivio()
        If nome_file_bmp = String.Empty Then
            Exit Sub
        End If

        Using img As Image = Image.FromFile(nome_file_bmp)
            ImageBmp = New Bitmap(img)
        End Using
        Dim flg_disp_col As Boolean = Terminale.DisplayColori
        Terminale.DisplayColori = True
        ' The shared ImageBmp is converted into the string map kept in TmpLogo; it reaches
        ' HTML_Logo only on exit.
        TmpLogo = ConvertiBmpPixel(ImageBmp)
        DisegnaLogo()
        Terminale.DisplayColori = flg_disp_col

    End Sub

    ''' <summary>
    ''' Canvas size comes from TmpLogo, e.g. a map starting "00120" "00040" gives 120 x 40 pixels;
    ''' CInt throws if those fields are not numeric. No smoothing and nearest-neighbour
    ''' interpolation keep pixels sharp on a white background, and the Graphics is disposed while
    ''' the bitmap stays as the preview.
    ''' </summary>
    Private Sub DisegnaLogo()

        Dim BmpCanvas1 As New Bitmap(CInt(TmpLogo.Substring(0, 5)), CInt(TmpLogo.Substring(5, 5)))
        Dim g1 As Graphics = Graphics.FromImage(BmpCanvas1)
        g1.SmoothingMode = Drawing2D.SmoothingMode.None
        g1.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        g1.Clear(Color.White)
        DisegnaImmagineDaMappa(g1, TmpLogo, 0, 0, 1, -1)
        g1.Dispose()
        PicLogo.BackgroundImage = BmpCanvas1


    End Sub

    ''' <summary>
    ''' One handler serves all three swatch labels, chosen by control name, and Case Else covers
    ''' lblBackTabella. The dialog opens on the current colour. OK stores the new colour at once and
    ''' repaints all three swatches, while Cancel changes nothing.
    ''' </summary>
    Private Sub ScegliColore(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblForeTitoli.Click, lblForeNumeri.Click, lblBackTabella.Click

        Dim OdlgFontColor As New ColorDialog
        Dim ctr As Label = CType(sender, Label)

        Select Case ctr.Name
            Case "lblForeTitoli" : OdlgFontColor.Color = HTML_ForeColor_Titoli(Id_TabHtml)
            Case "lblForeNumeri" : OdlgFontColor.Color = HTML_ForeColor_Valori(Id_TabHtml)
            Case Else : OdlgFontColor.Color = HTML_BackColor_Tabella(Id_TabHtml)
        End Select

        OdlgFontColor.AnyColor = True
        OdlgFontColor.FullOpen = True
        OdlgFontColor.AllowFullOpen = True

        If OdlgFontColor.ShowDialog() = DialogResult.OK Then

            Select Case ctr.Name
                Case "lblForeTitoli" : HTML_ForeColor_Titoli(Id_TabHtml) = OdlgFontColor.Color
                Case "lblForeNumeri" : HTML_ForeColor_Valori(Id_TabHtml) = OdlgFontColor.Color
                Case Else : HTML_BackColor_Tabella(Id_TabHtml) = OdlgFontColor.Color
            End Select

            lblForeTitoli.BackColor = HTML_ForeColor_Titoli(Id_TabHtml)
            lblForeNumeri.BackColor = HTML_ForeColor_Valori(Id_TabHtml)
            lblBackTabella.BackColor = HTML_BackColor_Tabella(Id_TabHtml)

        End If

    End Sub

    ''' <summary>
    ''' Ignored during Load; otherwise the font is stored for the page at once and shown on the
    ''' combo.
    ''' </summary>
    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFont.SelectedIndexChanged

        If FlgOnLoad Then Exit Sub
        HTML_Font(Id_TabHtml) = Me.cmbFont.Text
        cmbFont.Font = New Font(HTML_Font(Id_TabHtml), 10.0F, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Ignored during Load; otherwise the password flag is stored at once and the password box is
    ''' enabled or disabled to match.
    ''' </summary>
    Private Sub chkPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPassword.CheckedChanged

        If FlgOnLoad Then Exit Sub
        HTML_ENA_Pass(Id_TabHtml) = chkPassword.Checked
        txtPassword.Enabled = chkPassword.Checked

    End Sub

    ''' <summary>
    ''' Sets the page's HTML_Info flag before showing frmInfoProgetto modally; this form never
    ''' clears it.
    ''' </summary>
    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        HTML_Info(Id_TabHtml) = True
        frmInfoProgetto.ShowDialog()
    End Sub

#Region " Controllo Valori "

    ''' <summary>
    ''' The cast throws InvalidCastException for any control that is not a KryptonTextBox.
    ''' </summary>
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)

        Dim txt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(Ctrl, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown

    End Sub

    ''' <summary>
    ''' Selecting all on focus or click lets typed digits replace the whole value.
    ''' </summary>
    Private Sub Controls_GotFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim txt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        If Not txt Is Nothing Then
            txt.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Ctrl+C and Ctrl+V pass through, and every other Ctrl or Alt combination is suppressed. After
    ''' that, only top-row or keypad digits and editing or navigation keys are let through.
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim Ctrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        If (e.Control = True) And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            Exit Sub
        End If
        If (e.Alt = True) Or (e.Control = True) Then
            e.SuppressKeyPress = True
        End If

        If (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) AndAlso _
               e.KeyCode <> Keys.Back AndAlso _
               e.KeyCode <> Keys.Delete AndAlso _
               e.KeyCode <> Keys.Home AndAlso _
               e.KeyCode <> Keys.End AndAlso _
               e.KeyCode <> Keys.Insert AndAlso _
               e.KeyCode <> Keys.Left AndAlso _
               e.KeyCode <> Keys.Right Then

            e.SuppressKeyPress = True
        End If

    End Sub

    ''' <summary>
    ''' Clamps the value to 0..9999. startText is taken before the empty-to-"0" replacement, and the
    ''' check runs in Finally whatever happens. E.g. "12345" becomes "9999". Setting Text raises
    ''' this handler again, and the second pass finds the value in range. Non-numeric text is left
    ''' as it is.
    ''' </summary>
    Private Sub Controls_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim minimo As Long, massimo As Long

        Dim txt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Dim startText As String = txt.Text

        If FlgOnLoad Then Exit Sub

        Try

            If txt.Text = String.Empty Then txt.Text = "0"

            minimo = 0
            massimo = 9999

        Catch ex As Exception
            ' On an exception the maximum becomes 0, so the Finally clamp turns any positive
            ' number into "0".
            massimo = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If IsNumeric(startText) Then
                If CDbl(startText) < minimo Then
                    txt.Text = minimo.ToString.PadLeft(2, "0"c)
                End If
                If CDbl(startText) > massimo Then
                    txt.Text = massimo.ToString
                End If
            End If
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Blocks typing a space in the password box.
    ''' </summary>
    Private Sub txtPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Space Then
            e.SuppressKeyPress = True
        End If
    End Sub

End Class
