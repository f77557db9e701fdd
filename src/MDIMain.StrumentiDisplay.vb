' Backs the display-editing side panel of the main form. Search counting, special-character
' insertion, drawing-tool selection, colour choice, tool-panel scrolling, view switching, caption
' translation and variable drag-and-drop onto text pages are all handled here. The handlers share
' form-level state such as Tool, FlgOnLoad, CursoreDisplay, SelectView, IdPag and Terminale.
' AggiornaStrumentoSelezionato raises FlgOnLoad while it checks radio buttons, so the radio
' handler does not call it back recursively. Option Compare Text makes every string "=" here
' case-insensitive, so Display = "TEXT" also matches "text", and the Name and menu-text
' comparisons ignore case.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports System.ComponentModel.Design
Imports System.IO
Imports System.Xml.Serialization
Imports Logic
Imports LogicPaint.Variabili_Costanti
Imports LogicPaint.Funzioni_IO
Imports LogicPaint.Funzioni_FGe
Imports LogicPaint.Funzioni_Grafiche
Imports LogicPaint.Procedure_Programma
Imports LogicPaint.Funzioni_Programma
Imports System.CodeDom
Imports System.Windows.Forms
Imports System.Drawing
Imports LogicPaint.Procedure_Grafiche
Imports System.Drawing.Drawing2D

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Cerca Elemento"

    ''' <summary>
    ''' The counter is zeroed before CercaElemento runs and read right after it. The label therefore
    ''' shows only what that call left in TotTrovati for the current text and options, not a running
    ''' sum across edits.
    ''' </summary>
    Private Sub ContaQuantiSono(ByVal sender As Object, ByVal e As EventArgs) Handles chkMaiuscole.CheckedChanged, chkParoleIntere.CheckedChanged, txtTrova.TextChanged
        TotTrovati = 0
        CercaElemento(False, False)

        lblCntTrova.Visible = False
        lblTotTrovati.Text = ResourcesLang(938) & " : " & TotTrovati.ToString
    End Sub

#End Region


#Region "Caratteri Speciali"

    ''' <summary>
    ''' Rebuilds the special-character list from scratch. Items 0–7 show their own index and image
    ''' 0–7. An optional middle block is added only when the terminal can open and has a colour
    ''' display. The last 96 items are labelled 160 to 255 and always use images 19 to 114, whether
    ''' or not the middle block was added.
    ''' </summary>
    Public Sub AggiornaCaratteriSpeciali()
        Dim IndexLista As Integer
        Dim IdChar2 As Integer


        lwCaratteriSpeciali.Items.Clear()

        ' Both image lists are set, so pictures appear whatever View mode the ListView is in.
        ' SetCaratteri 0 selects the standard set, and any other value selects the Cyrillic set.
        lwCaratteriSpeciali.SmallImageList = If(Terminale.SetCaratteri = 0, ImgCarStandard, ImgCarCirillico)
        lwCaratteriSpeciali.LargeImageList = If(Terminale.SetCaratteri = 0, ImgCarStandard, ImgCarCirillico)

        For i As Integer = 0 To 7
            lwCaratteriSpeciali.Items.Add(i.ToString)
            lwCaratteriSpeciali.Items(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = i
        Next

        IndexLista = 8
        If Terminale.CanOpen And Terminale.DisplayColori Then
            ' The loop bound is inclusive, so this adds SMALL_DISTANCE + 1 items, with image
            ' indexes starting at 8.
            For i As Integer = 0 To SMALL_DISTANCE
                lwCaratteriSpeciali.Items.Add(IdChar_Arial_Norv(i).ToString)
                lwCaratteriSpeciali.Items(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = i + IndexLista
            Next
        End If

        ' Worked values: i = 0 gives text "160" with image 19, and i = 95 gives text "255" with
        ' image 114.
        For i As Integer = 0 To 95
            IdChar2 = 160 + i
            lwCaratteriSpeciali.Items.Add(IdChar2.ToString)
            lwCaratteriSpeciali.Items(lwCaratteriSpeciali.Items.Count - 1).ImageIndex = i + 19
        Next
    End Sub

    ''' <summary>
    ''' Only the first selected item is used, because of the Exit For. The code inserted is
    ''' TrovaIdCarattere(index) plus the item's list index. The cursor is refreshed even when
    ''' nothing is selected.
    ''' </summary>
    Private Sub lwCaratteriSpeciali_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lwCaratteriSpeciali.MouseClick
        Dim CurrentItem As ListViewItem

        For Each CurrentItem In lwCaratteriSpeciali.SelectedItems
            InserimentoCarattereDisplay(TrovaIdCarattere(CurrentItem.Index) + CurrentItem.Index)
            Exit For
        Next

        AggiornaPosizioneCursore()
    End Sub

    ''' <summary>
    ''' The grid preference is saved on every toggle, so it survives a restart without a separate
    ''' save step.
    ''' </summary>
    Private Sub chkInGriglia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInGriglia.CheckedChanged
        My.Settings.InGriglia = chkInGriglia.Checked
        My.Settings.Save()
    End Sub

#End Region

#Region "Immagine Dispay GrafMode"

    ''' <summary>
    ''' One shared handler serves every tool menu item. Each item's Tag carries the numeric tool id,
    ''' which becomes the form-level Tool before the panel, cursor and status strip are
    ''' synchronised.
    ''' </summary>
    Private Sub ToolStrumenti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmToolCursore.Click, tsmToolCancella.Click, tsmToolTesto.Click, tsmToolLinea.Click, _
        tsmToolCerchioVuoto.Click, tsmToolCerchioPieno.Click, tsmToolRettangoloVuoto.Click, tsmToolRettangoloPieno.Click, tsmToolRettangoloArrotondatoVuoto.Click, tsmToolRettangoloArrotondatoPieno.Click, _
        tsmToolCornice.Click, tsmToolVariabile.Click, tsmToolImmagine.Click, tsmToolListaImmagini.Click, tsmToolHIstogramma.Click, tsmToolVIstogramma.Click, tsmToolGrafico.Click, tsmToolPulsanteTouch.Click, _
        tsmToolTachimetro.Click, tsmToolSlide.Click, tsmToolMenu.Click, tsmToolQuadrante.Click, tsmToolMenuTendina.Click
        Dim ToolItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        Tool = CType(ToolItem.Tag, Integer)
        AggiornaStrumentoSelezionato(Tool)
    End Sub

    ''' <summary>
    ''' Wires both CheckedChanged and Click of each radio button directly inside
    ''' PanelStrumentiInside. Each call adds the handlers again, so a second call makes every event
    ''' run the handler twice. The Tool equality guard in Controls_CheckedChanged makes the repeat
    ''' return early.
    ''' </summary>
    Public Sub SetupEventHandlersStrumenti()
        For Each ctrl As Control In PanelStrumentiInside.Controls
            If TypeOf ctrl Is KryptonRadioButton Then
                Dim btn As KryptonRadioButton = CType(ctrl, KryptonRadioButton)
                AddHandler btn.CheckedChanged, AddressOf Controls_CheckedChanged
                AddHandler btn.Click, AddressOf Controls_CheckedChanged
            End If
        Next
    End Sub

    Private Sub Controls_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim rdbtn As KryptonRadioButton

        ' FlgOnLoad is True while AggiornaStrumentoSelezionato sets Checked on radios. Without
        ' this guard, those programmatic changes would re-enter the update.
        If FlgOnLoad Then Exit Sub

        rdbtn = CType(sender, KryptonRadioButton)
        ' Skips the button that is losing its check and a re-click on the current tool. Both
        ' operands of Or are evaluated, which is harmless here.
        If Tool = CType(rdbtn.Tag, Integer) Or Not rdbtn.Checked Then Exit Sub
        Tool = CType(rdbtn.Tag, Integer)
        AggiornaStrumentoSelezionato(Tool)
    End Sub

    ''' <summary>
    ''' The parameter shadows the form-level Tool field, so only the argument is read here. All
    ''' radios in the second child of PanelStrumenti are unchecked until the one whose Tag matches
    ''' is found. That one is checked and its AccessibleDescription and image are copied to the
    ''' status strip. Radios after the match are left as they are.
    ''' </summary>
    Public Sub AggiornaStrumentoSelezionato(ByVal Tool As Integer)
        Dim c As Control
        Dim RadioItem As KryptonRadioButton
        Dim FS As FileStream
        Dim StreamCursore As FileStream
        Dim CurrentCursor As Cursor
        Dim i As Integer
        Dim MenuItem As ToolStripMenuItem

        Try
            ' Raised for the whole update so Checked changes below do not trigger
            ' Controls_CheckedChanged. The Finally block always lowers it again.
            FlgOnLoad = True
            For Each c In PanelStrumenti.Controls.Item(1).Controls
                If TypeOf c Is KryptonRadioButton Then
                    RadioItem = CType(c, KryptonRadioButton)
                    If CType(RadioItem.Tag, Integer) = Tool Then
                        tssToolSelezionato.Text = RadioItem.AccessibleDescription
                        tssToolSelezionato.Image = RadioItem.Values.Image
                        RadioItem.Checked = True
                        Exit For
                    End If
                    RadioItem.Checked = False
                End If
            Next

            ' The touch-button shape group appears only for tool 17, and never on 65536-colour
            ' terminals.
            If NumColors = 65536 Then
                gbFormaPulsanteTouch.Visible = False
            Else
                gbFormaPulsanteTouch.Visible = If(Tool = 17, True, False)
            End If

            ' Tool 0 uses the system arrow. Tool 22 reuses file 20.ico. Any other tool loads
            ' "<Tool>.ico" from Resources\Cursori under WorkDirectory, so tool 5 loads "5.ico".
            If Tool = 0 Then
                CurrentCursor = Cursors.Default
            ElseIf Tool = 22 Then
                FS = New FileStream(WorkDirectory & "\Resources\Cursori\" & "20.ico", FileMode.Open)
                CurrentCursor = New Cursor(FS)
                FS.Close()
            Else
                StreamCursore = New FileStream(WorkDirectory & "\Resources\Cursori\" & Tool.ToString & ".ico", FileMode.Open)
                CurrentCursor = New Cursor(StreamCursore)
                StreamCursore.Close()
            End If

            picPagineGraph.Cursor = CurrentCursor

            ' Drop-down entries are checked by matching their text to the status label set above,
            ' so menu and radio panel stay in step. Separators are skipped because they cannot be
            ' cast to ToolStripMenuItem.
            For i = 0 To tssToolSelezionato.DropDownItems.Count - 1
                If TypeOf tssToolSelezionato.DropDownItems(i) Is Windows.Forms.ToolStripSeparator Then Continue For
                MenuItem = CType(tssToolSelezionato.DropDownItems(i), ToolStripMenuItem)
                MenuItem.Checked = If(MenuItem.Text = tssToolSelezionato.Text, True, False)
            Next
        Catch ex As Exception
            picPagineGraph.Cursor = Cursors.Default
            tsmToolCursore.Checked = True
            rbCursore.Checked = True
        Finally
            FlgOnLoad = False
        End Try
    End Sub

#End Region

#Region "Colori Selezionati"

    ''' <summary>
    ''' Only a left click opens a picker. FlgOK is cleared first, so the colour is applied only if
    ''' the picker path sets it. On 65536-colour terminals Scelta65536Colori returns the colour
    ''' directly. Otherwise the dialog works on the shared ColorSelect, which is seeded with the
    ''' current colour.
    ''' </summary>
    Private Sub ForeColor_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblForeColor.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblForeColor.BackColor)
            Else
                ColorSelect = lblForeColor.BackColor
                frmSceltaColore.ShowDialog()
            End If
            If FlgOK Then
                lblForeColor.BackColor = ColorSelect
                ' Colour and black-and-white displays keep separate saved defaults, so switching
                ' terminal type does not overwrite the other mode's choice.
                If Terminale.DisplayColori Then
                    My.Settings.ForeColor_COLOR = ColorSelect
                Else
                    My.Settings.ForeColor_BW = ColorSelect
                End If
                My.Settings.Save()
                AggiornaDisplay()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the foreground picker, but it writes the background setting pair.
    ''' </summary>
    Private Sub BackColor_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblBackColor.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblBackColor.BackColor)
            Else
                ColorSelect = lblBackColor.BackColor
                frmSceltaColore.ShowDialog()
            End If
            If FlgOK Then
                lblBackColor.BackColor = ColorSelect
                If Terminale.DisplayColori Then
                    My.Settings.BackColor_COLOR = ColorSelect
                Else
                    My.Settings.BackColor_BW = ColorSelect
                End If
                My.Settings.Save()
                AggiornaDisplay()
            End If
        End If
    End Sub

#End Region

#Region "Gestione Barra Laterale"

    ''' <summary>
    ''' Each scroll unit shifts the inner panel left by SMALL_DISTANCE pixels. A value of 3 gives
    ''' Left = -3 * SMALL_DISTANCE.
    ''' </summary>
    Private Sub HScrollBarStrumenti_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles HScrollBarStrumenti.Scroll
        PanelStrumentiInside.Left = HScrollBarStrumenti.Value * -SMALL_DISTANCE
    End Sub

    ''' <summary>
    ''' Always resets the panel to its leftmost position first. Scrolling is enabled only when the
    ''' inner panel is wider than its container. Maximum is the overflow in SMALL_DISTANCE steps
    ''' plus SMALL_DISTANCE. If SMALL_DISTANCE were 10, a 200-pixel overflow would give 200 \ 10 +
    ''' 10 = 30.
    ''' </summary>
    Public Sub ImpostaVisualizzazioneHScrollBarStrumenti()
        HScrollBarStrumenti.Value = 0
        PanelStrumentiInside.Left = (HScrollBarStrumenti.Value * -1)

        If PanelStrumenti.Width < PanelStrumentiInside.Width Then
            HScrollBarStrumenti.Enabled = True
            HScrollBarStrumenti.Maximum = ((PanelStrumentiInside.Width - PanelStrumenti.Width) \ SMALL_DISTANCE) + SMALL_DISTANCE
        Else
            HScrollBarStrumenti.Enabled = False
            HScrollBarStrumenti.Maximum = 0
        End If

    End Sub

#End Region

#Region "Gestione Check Button"

    ''' <summary>
    ''' The four buttons differ only in the index passed: 0 pages, 1 alarms, 2 PLC, 3 function
    ''' blocks.
    ''' </summary>
    Private Sub btnSpecPagine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecPagine.Click
        PagineAllarmiPLC(0)
    End Sub

    Private Sub btnSpecAllarmi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecAllarmi.Click
        PagineAllarmiPLC(1)
    End Sub

    Private Sub btnSpecPLC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecPLC.Click
        PagineAllarmiPLC(2)
    End Sub

    Private Sub btnSpecFunBlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecFunBlock.Click
        PagineAllarmiPLC(3)
    End Sub

#End Region

#Region "Gestione CheckSetDisplay"

    ''' <summary>
    ''' The header mirrors the checked button's text and image. The add and delete buttons show only
    ''' for the variables view. Any button other than PLC, variables or macro brings the link grid
    ''' forward. Assumes a button is always checked, since the casts are not checked for Nothing.
    ''' </summary>
    Private Sub CheckSetDisplay_CheckedButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSetDisplay.CheckedButtonChanged
        HeaderDisplay.Values.Heading = CType(CheckSetDisplay.CheckedButton, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text
        HeaderDisplay.Values.Image = CType(CheckSetDisplay.CheckedButton, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image

        btnAggiungiVar.Visible = If(CType(CheckSetDisplay.CheckedButton, ComponentFactory.Krypton.Toolkit.KryptonButton).Name = "CheckButtonVar", True, False)
        btnCancellaVar.Visible = If(CType(CheckSetDisplay.CheckedButton, ComponentFactory.Krypton.Toolkit.KryptonButton).Name = "CheckButtonVar", True, False)

        Select Case CType(CheckSetDisplay.CheckedButton, ComponentFactory.Krypton.Toolkit.KryptonButton).Name
            Case "CheckButtonPLC"
                SplitContainerPLC.BringToFront()
            Case "CheckButtonVar"
                lwVariabili.BringToFront()
            Case "CheckButtonMacro"
                lwMacro.BringToFront()
            Case Else
                dgvLinkPagina.BringToFront()
        End Select
    End Sub

#End Region

#Region "Gestione Avvio Programma"


    ''' <summary>
    ''' Captions are set first. The variables list's TopItem is captured before
    ''' AggiornaElencoVariabili refreshes the list. Double buffering and tool handlers apply only to
    ''' graphic terminals, so text terminals never wire the tool radios.
    ''' </summary>
    Public Sub Avvio_Display()
        AggiornaTestiDisplay()

        SaveTopItem = lwVariabili.TopItem

        AggiornaElencoVariabili()

        AggiornaMacroPagina()
        If Terminale.Display.ToUpper = "GRAPHIC" Then
            Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
            Me.UpdateStyles()
            Me.SetupEventHandlersStrumenti()
        End If
        TimerLampeggio.Enabled = True
        lblMoveKey.BringToFront()
    End Sub

#End Region

#Region "Traduzione"

    ''' <summary>
    ''' ButtonSpecs are addressed by position, 0 to 3. When Terminale is Nothing, item 3 and the
    ''' help tooltip are left unchanged, and the grid label omits the size. With a terminal loaded,
    ''' a 16x8 grid is shown as "&lt;label&gt;: 16x8".
    ''' </summary>
    Public Sub AggiornaTestiDisplay()
        CType(GroupDisplay.ButtonSpecs.Item(0), ButtonSpec).Text = ResourcesLang(143)
        CType(GroupDisplay.ButtonSpecs.Item(1), ButtonSpec).Text = ResourcesLang(144)
        If Not Terminale Is Nothing Then
            CType(GroupDisplay.ButtonSpecs.Item(2), ButtonSpec).Text = If(Terminale.Programmazione, ResourcesLang(104), ResourcesLang(70))
            CType(GroupDisplay.ButtonSpecs.Item(3), ButtonSpec).Text = ResourcesLang(1003)
            lblGriglia.Text = ResourcesLang(82) & ": " & Terminale.Griglia_X.ToString & "x" & Terminale.Griglia_Y.ToString
            If Terminale.Display = "TEXT" Then
                ToolTipHelp.SetToolTip(picHelpVar, ResourcesLang(504) & vbCrLf & ResourcesLang(505) & vbCrLf & ResourcesLang(506))
            Else
                ToolTipHelp.SetToolTip(picHelpVar, ResourcesLang(653))
            End If
        Else
            CType(GroupDisplay.ButtonSpecs.Item(2), ButtonSpec).Text = ResourcesLang(70)
            lblGriglia.Text = ResourcesLang(82)
        End If

        ButtonSpecImpostazioni.Text = ResourcesLang(167)
        lblCommLineaTop.Text = ResourcesLang(860)

        CheckButtonPLC.Text = ResourcesLang(70)
        CheckButtonVar.Text = ResourcesLang(36)
        CheckButtonMacro.Text = ResourcesLang(33)
        CheckButtonLink.Text = ResourcesLang(37)

        ' Needs CheckSetDisplay to have a checked button, or the cast yields Nothing and the
        ' property access fails.
        HeaderDisplay.Values.Heading = CType(CheckSetDisplay.CheckedButton, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text
        HeaderDisplay.Values.Image = CType(CheckSetDisplay.CheckedButton, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Image

        btnAggiungiVar.Text = ResourcesLang(220)
        btnCancellaVar.Text = ResourcesLang(221)

        ' Column 0 keeps a fixed "Id" caption, while the other eight columns are translated. Only
        ' link-grid columns 1, 3, 4 and 5 receive headers.
        lwVariabili.Columns(0).Text = "Id"
        lwVariabili.Columns(1).Text = ResourcesLang(242)
        lwVariabili.Columns(2).Text = ResourcesLang(270)
        lwVariabili.Columns(3).Text = ResourcesLang(272)
        lwVariabili.Columns(4).Text = ResourcesLang(273)
        lwVariabili.Columns(5).Text = ResourcesLang(228)
        lwVariabili.Columns(6).Text = ResourcesLang(497)
        lwVariabili.Columns(7).Text = ResourcesLang(274)
        lwVariabili.Columns(8).Text = ResourcesLang(275)
        dgvLinkPagina.Columns(1).HeaderText = ResourcesLang(127)
        dgvLinkPagina.Columns(3).HeaderText = ResourcesLang(513)
        dgvLinkPagina.Columns(4).HeaderText = ResourcesLang(295)
        dgvLinkPagina.Columns(5).HeaderText = ResourcesLang(389)

        ToolTipHelp.SetToolTip(CheckButtonVar, ResourcesLang(507))
        ToolTipHelp.SetToolTip(CheckButtonMacro, ResourcesLang(508) & vbCrLf & ResourcesLang(510) & vbCrLf & ResourcesLang(511))
        ToolTipHelp.SetToolTip(CheckButtonLink, ResourcesLang(509) & vbCrLf & ResourcesLang(512))
        btnAggiungiVar.ToolTipTitle = ResourcesLang(514)
        btnCancellaVar.ToolTipTitle = ResourcesLang(515)
    End Sub

    ''' <summary>
    ''' SelectView 0 picks the page strings (522–524), and any other view picks the alarm strings
    ''' (525–527). Menu items get a leading "&amp;" for a keyboard mnemonic, and toolbar buttons do
    ''' not.
    ''' </summary>
    Public Sub AggiornaTagliaCopiaIncollaPagAlr()
        tsmTagliaPagina.Text = If(SelectView = 0, "&" & ResourcesLang(522), "&" & ResourcesLang(525))
        tsbTagliaPagina.Text = If(SelectView = 0, ResourcesLang(522), ResourcesLang(525))
        tsmCopiaPagina.Text = If(SelectView = 0, "&" & ResourcesLang(523), "&" & ResourcesLang(526))
        tsbCopiaPagina.Text = If(SelectView = 0, ResourcesLang(523), ResourcesLang(526))
        tsmIncollaPagina.Text = If(SelectView = 0, "&" & ResourcesLang(524), "&" & ResourcesLang(527))
        tsbIncollaPagina.Text = If(SelectView = 0, ResourcesLang(524), ResourcesLang(527))
    End Sub

#End Region

#Region "Drag'n'Drop Variabili In Griglia --"

    ''' <summary>
    ''' The drop is refused by default and is acted on only in page view with an integer payload.
    ''' Screen coordinates are converted through DisplayPagine even when the drop lands on
    ''' picPagineGraph. Only text terminals place a variable here.
    ''' </summary>
    Private Sub DisplayPagine_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picPagineGraph.DragDrop, DisplayPagine.DragDrop
        Dim CurrentPos As Point
        Dim PosCorrette As Point
        Dim IdVar As String
        Dim NumVar As Integer

        IdVar = e.Data.GetData(DataFormats.Text).ToString

        e.Effect = System.Windows.Forms.DragDropEffects.None

        If SelectView = 0 Then
            If Not Integer.TryParse(IdVar, NumVar) Then Exit Sub
            SelectVar = Convert.ToInt32(IdVar)
            CurrentPos = New Point(e.X, e.Y)
            PosCorrette = DisplayPagine.PointToClient(CurrentPos)
            If Terminale.Display = "TEXT" Then
                ' Each cell is 16 by 27 pixels scaled by nZoom, rounded by CInt. At zoom 1, point
                ' (40, 60) maps to column 2, row 2. At zoom 1.5 the height 40.5 rounds to 40 under
                ' banker's rounding.
                CursoreDisplay.Col = PosCorrette.X \ CInt(16 * nZoom)
                CursoreDisplay.Row = PosCorrette.Y \ CInt(27 * nZoom)

                ' Clamping keeps drops on the margins inside the grid. The cursor moves here even
                ' if the space check below then rejects the variable.
                If CursoreDisplay.Col < 0 Then CursoreDisplay.Col = 0
                If CursoreDisplay.Row < 0 Then CursoreDisplay.Row = 0
                If CursoreDisplay.Col >= Terminale.NumCols Then CursoreDisplay.Col = Terminale.NumCols - 1
                If CursoreDisplay.Row >= Terminale.NumRows Then CursoreDisplay.Row = Terminale.NumRows - 1

                ' Passing -1, -1 means no existing entry is excluded from the overlap test. The
                ' two SalvaUndo calls bracket the append, and CaricaPagina redraws the page with
                ' the new entry.
                If ControllaSpazioNecessarioVariabile(SelectVar, -1, -1) Then
                    SalvaUndo(2, True)
                    PaginaText(IdPag).Variabili.Add(New StrutturaVariabilePagina)
                    NumVar = PaginaText(IdPag).Variabili.Count - 1
                    PaginaText(IdPag).Variabili(NumVar).IdVar = SelectVar
                    PaginaText(IdPag).Variabili(NumVar).Riga = CursoreDisplay.Row
                    PaginaText(IdPag).Variabili(NumVar).Colonna = CursoreDisplay.Col
                    CaricaPagina()
                    SalvaUndo(2, False)
                Else
                    MessageBox.Show(ResourcesLang(572) & " !", ResourcesLang(264), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only text payloads show the copy cursor. Anything else is refused before DragDrop can run.
    ''' </summary>
    Private Sub DisplayPagine_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DisplayPagine.DragEnter, picPagineGraph.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

#End Region

#Region "Gestione Evento Click Cursore Pagine Grafiche"

    ''' <summary>
    ''' A left click inserts the selected variable when the cursor is a single cell or a page
    ''' variable is selected, and only in page view. Otherwise a multi-cell selection is collapsed
    ''' back to one cell. A right click rebuilds the graphic context menu before showing it.
    ''' </summary>
    Private Sub lblCursorePagine_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCursorePagine.MouseClick
        FlgFocus = True
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If (CursoreDisplay.DimRow = 1 And CursoreDisplay.DimCol = 1) Or SelVarInPage >= 0 Then
                If SelectView = 0 Then
                    InserisciVariabile(SelVarInPage)
                End If
            Else
                CursoreDisplay.DimRow = 1
                CursoreDisplay.DimCol = 1
                AggiornaPosizioneCursore()
                FlgFocus = True
            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ViewContextMenuGraph()
            ContextMenuGraph.Show(Me, KryptonContextMenuPositionH.Before, KryptonContextMenuPositionV.Above)
        End If

    End Sub

    ''' <summary>
    ''' Tests whether VarToCheck fits at the cursor. It returns False if it would run past the last
    ''' column or overlap any variable on the same row. The entry at SaveRow and SaveCol is ignored,
    ''' which lets a variable being moved skip itself. On 40 columns, length 5 at column 35 fits
    ''' because 40 &gt; 40 is false.
    ''' </summary>
    Public Function ControllaSpazioNecessarioVariabile(ByVal VarToCheck As Integer, ByVal SaveRow As Integer, ByVal SaveCol As Integer) As Boolean
        Dim Dimensione As Integer
        Dim Dimensione2 As Integer
        Dim Elem As StrutturaVariabilePagina



        Dimensione = CalcolaLunghezzaVariabile(VarToCheck)
        If (CursoreDisplay.Col + Dimensione) > Terminale.NumCols Then Return False
        For Each Elem In PaginaText(IdPag).Variabili
            Dimensione2 = CalcolaLunghezzaVariabile(Elem.IdVar)
            ' First test: an existing variable starting left of the cursor reaches into it. At
            ' column 8 with length 3 it covers 8–10, so a cursor at 10 fails. Second test: an
            ' existing variable starts inside the new span. With length 5 at column 10, one
            ' starting at 15 is adjacent and allowed.
            If Elem.Riga <> SaveRow Or Elem.Colonna <> SaveCol Then
                If Elem.Riga = CursoreDisplay.Row Then
                    If Elem.Colonna < CursoreDisplay.Col And (Elem.Colonna + Dimensione2) > CursoreDisplay.Col Then Return False
                    If Elem.Colonna >= CursoreDisplay.Col And Elem.Colonna < (CursoreDisplay.Col + Dimensione) Then Return False
                End If
            End If
        Next
        Return True
    End Function


#End Region

End Class
