' Lets the user choose colors for the page preview, the alarm preview and the PLC/ladder area,
' keeping every choice in form fields until OK is pressed. Load copies My.Settings into the
' fields. ScegliColore and ColoriDefault change the fields, and each then calls AggiornaAnteprime
' to redraw the previews and swatches. OK writes the fields back to the settings that match the
' terminal mode, saves them and refreshes the display, while Cancel only closes. Option Compare
' Text makes string comparisons case-insensitive, including the Select Case on label names and the
' Display = "TEXT" tests.
Option Compare Text

Public Class frmColoriSfondo

    ''' <summary>
    ''' Working copies of the colors. For pages and alarms, the setting each field maps to depends
    ''' on Terminale.Display: "TEXT" uses the plain keys and any other value uses the keys ending in
    ''' G.
    ''' </summary>
    Dim ForePagine As Drawing.Color
    Dim BackPagine As Drawing.Color
    Dim VarColor As Drawing.Color
    Dim ForeAllarmi As Drawing.Color
    Dim BackAllarmi As Drawing.Color
    Dim ForePlc As Drawing.Color
    Dim BackPlc As Drawing.Color
    ''' <summary>
    ''' CursoreLadder is written back only in programming mode, and ColoreCommenti/ColoreIstruzioni
    ''' only outside it, although Load reads all three.
    ''' </summary>
    Dim CursoreLadder As Drawing.Color
    Dim ColoreCommenti As Drawing.Color
    Dim ColoreIstruzioni As Drawing.Color

    ''' <summary>
    ''' Closing here skips every write, so edits held in the fields are discarded with the form.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' When DisplayColori is true the page and alarm fields were never loaded and their
        ' controls are hidden, so they are not written back. Any Display other than "TEXT", such
        ' as "GRAPHIC" or "NONE", goes to the G keys.
        If Not Terminale.DisplayColori Then
            If Terminale.Display = "TEXT" Then
                My.Settings.ForePagine = ForePagine
                My.Settings.BackPagine = BackPagine
                My.Settings.VarColor = VarColor
                My.Settings.ForeAllarmi = ForeAllarmi
                My.Settings.BackAllarmi = BackAllarmi
            Else
                My.Settings.GrigliaPagineG = ForePagine
                My.Settings.BackPagineG = BackPagine
                My.Settings.VarPagineG = VarColor
                My.Settings.GrigliaAllarmiG = ForeAllarmi
                My.Settings.BackAllarmiG = BackAllarmi
            End If
        End If
        ' The mode decides which ladder/editor colors are persisted: only the cursor in
        ' programming mode, otherwise comments and instructions.
        If Terminale.Programmazione Then
            My.Settings.CursoreLadder = CursoreLadder
            PulisciImg_AggiornaSimb_Comp(False) 'importante, dobbiamo ripulire il buffer grafico che ha i vecchi colori
        Else
            My.Settings.ColoreCommenti = ColoreCommenti
            My.Settings.ColoreIstruzioni = ColoreIstruzioni
        End If
        My.Settings.ForePlc = ForePlc
        My.Settings.BackPlc = BackPlc
        ' Settings are saved before the form closes, and AggiornaDisplay runs last, after Close.
        My.Settings.Save()
        ImpostaColori()
        Me.Close()
        AggiornaDisplay()
    End Sub

    Private Sub btnDefaultPagine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultPagine.Click
        ' IdDefault 0 is pages, 1 is alarms, and any other value (here 3) falls into Case Else and
        ' resets the PLC and ladder colors.
        ColoriDefault(0)
    End Sub

    Private Sub btnDefaultAllarmi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultAllarmi.Click
        ColoriDefault(1)
    End Sub

    Private Sub btnDefaultPlc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultPlc.Click
        ColoriDefault(3)
    End Sub

    ''' <summary>
    ''' Resets one group of fields to fixed defaults and redraws the previews. My.Settings is
    ''' untouched until OK is pressed.
    ''' </summary>
    Public Sub ColoriDefault(ByVal IdDefault As Integer)
        Select Case IdDefault
            Case 0
                ' Case 0 tests for "TEXT" while Case 1 tests for "GRAPHIC". With Display "NONE",
                ' for example, pages get the gray/turquoise graphic defaults but the alarm
                ' foreground becomes Black.
                If Terminale.Display = "TEXT" Then
                    ForePagine = Color.Black
                    BackPagine = Color.PaleGreen
                Else
                    ForePagine = Color.Gray
                    If Terminale.DisplayColori Then BackPagine = Color.Black Else BackPagine = Color.PaleTurquoise
                End If
                VarColor = Color.Red
            Case 1
                If Terminale.Display = "GRAPHIC" Then
                    ForeAllarmi = Color.Gray
                Else
                    ForeAllarmi = Color.Black
                End If
                BackAllarmi = Color.Khaki
            ' All three ladder/editor colors are reset whatever Terminale.Programmazione is, even
            ' though only some of them are saved by OK.
            Case Else
                BackPlc = Color.WhiteSmoke
                ForePlc = Color.Black
                ' Ladder
                CursoreLadder = Color.SkyBlue
                ColoreCommenti = Color.Green
                ColoreIstruzioni = Color.Red
        End Select
        AggiornaAnteprime()
    End Sub

    Private Sub frmColoriSfondo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F11 opens the BackgroundColors topic in the help file; if that throws, the message
            ' is shown in a box with resource 112 as the caption.
            Case Keys.F11 'Help specifico della form
                Try
                    Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "BackgroundColors.htm")
                Catch Errore As Exception
                    MessageBox.Show(Errore.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    Private Sub frmColoriSfondo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = SceltaIconaForm()
        ' The pages group is shown only when a display exists; the ToUpper makes "none" match too.
        GBPagineText.Visible = Not (Terminale.Display.ToUpper = "NONE") ' solo se ho il display
        ' A nonzero VERSIONE_PROGRAMMA hides the alarms group and moves the pages and PLC groups
        ' to fixed left positions to fill the gap.
        If VERSIONE_PROGRAMMA = 0 Then
            GBAllarmiText.Visible = Not (Terminale.Display.ToUpper = "NONE") ' solo se ho il display
        Else
            GBAllarmiText.Visible = False
            GBPagineText.Left = 90
            GroupBoxPlc.Left = 390
        End If
        GroupBoxPlc.Visible = Terminale.Plc
        ' With DisplayColori true, the page and alarm fields keep their default Color value, and
        ' their controls are hidden by AggiornaAnteprime.
        If Not Terminale.DisplayColori Then
            If Terminale.Display.ToUpper = "TEXT" Then
                ForePagine = My.Settings.ForePagine
                BackPagine = My.Settings.BackPagine
                VarColor = My.Settings.VarColor
                ForeAllarmi = My.Settings.ForeAllarmi
                BackAllarmi = My.Settings.BackAllarmi
            Else
                ForePagine = My.Settings.GrigliaPagineG
                BackPagine = My.Settings.BackPagineG
                VarColor = My.Settings.VarPagineG
                ForeAllarmi = My.Settings.GrigliaAllarmiG
                BackAllarmi = My.Settings.BackAllarmiG
            End If
        End If
        ' The PLC colors and all three ladder/editor colors are loaded in every mode, so any
        ' swatch shown starts from the saved value.
        ForePlc = My.Settings.ForePlc
        BackPlc = My.Settings.BackPlc
        CursoreLadder = My.Settings.CursoreLadder
        ColoreCommenti = My.Settings.ColoreCommenti
        ColoreIstruzioni = My.Settings.ColoreIstruzioni
        ' Captions are set before the first preview render, and the preview then reflects the
        ' loaded fields.
        AggiornaTestiColoriSfondo()
        AggiornaAnteprime()
    End Sub

    ''' <summary>
    ''' One handler serves nine swatch labels and tells them apart by Name. Case Else is reached
    ''' only by lblBackPlc, the one handled label with no explicit case.
    ''' </summary>
    Private Sub ScegliColore(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblForePlc.Click, lblBackPlc.Click, lblVarPagine.Click, lblForePagine.Click, lblForeAllarmi.Click, lblColore3.Click, lblColore4.Click, lblBackPagine.Click, lblBackAllarmi.Click
        Dim dlg As New System.Windows.Forms.ColorDialog
        Dim lbl As Label = CType(sender, Label)
        Select Case lbl.Name
            Case "lblForePagine"
                dlg.Color = ForePagine
            Case "lblBackPagine"
                dlg.Color = BackPagine
            Case "lblVarPagine"
                dlg.Color = VarColor
            Case "lblForeAllarmi"
                dlg.Color = ForeAllarmi
            Case "lblBackAllarmi"
                dlg.Color = BackAllarmi
            Case "lblForePlc"
                dlg.Color = ForePlc
            Case "lblColore3"
                ' lblColore3 edits the ladder cursor in programming mode and the comment color
                ' otherwise, so the same mode test is repeated when the result is stored.
                If Terminale.Programmazione Then dlg.Color = CursoreLadder Else dlg.Color = ColoreCommenti
            Case "lblColore4"
                dlg.Color = ColoreIstruzioni
            Case Else
                dlg.Color = BackPlc
        End Select
        ' The dialog opens with the custom-color panel already expanded.
        dlg.AnyColor = True
        dlg.FullOpen = True
        dlg.AllowFullOpen = True
        ' On Cancel the fields stay unchanged. The previews are redrawn in either case.
        If dlg.ShowDialog() = DialogResult.OK Then
            Select Case lbl.Name
                Case "lblForePagine"
                    ForePagine = dlg.Color
                Case "lblBackPagine"
                    BackPagine = dlg.Color
                Case "lblVarPagine"
                    VarColor = dlg.Color
                Case "lblForeAllarmi"
                    ForeAllarmi = dlg.Color
                Case "lblBackAllarmi"
                    BackAllarmi = dlg.Color
                Case "lblForePlc"
                    ForePlc = dlg.Color
                Case "lblColore3"
                    If Terminale.Programmazione Then CursoreLadder = dlg.Color Else ColoreCommenti = dlg.Color
                Case "lblColore4"
                    ColoreIstruzioni = dlg.Color
                Case Else
                    BackPlc = dlg.Color
            End Select
        End If
        AggiornaAnteprime()
    End Sub

    ''' <summary>
    ''' Sets the visibility of controls for the current mode, renders the page and alarm previews
    ''' into new bitmaps and updates the color swatches. nZoom is forced to 1 so the preview label
    ''' draws at unit scale, and the Finally block restores it even when drawing throws.
    ''' </summary>
    Private Sub AggiornaAnteprime()
        Dim oldZoom As Double = nZoom
        Dim g As Graphics
        Dim img As Bitmap
        Dim ListaOggetti As List(Of GraphItem)
        Dim lbl As ColorLabel
        Dim i As Integer
        nZoom = 1
        Try
            lblForePagine.Visible = Not Terminale.DisplayColori
            lblBackPagine.Visible = Not Terminale.DisplayColori
            lblVarPagine.Visible = Not Terminale.DisplayColori
            btnForePagine.Visible = Not Terminale.DisplayColori
            btnBackPagine.Visible = Not Terminale.DisplayColori
            btnVarPagine.Visible = Not Terminale.DisplayColori
            picAnteprimaPagine.Visible = Not Terminale.DisplayColori
            btnDefaultPagine.Visible = Not Terminale.DisplayColori
            lblForeAllarmi.Visible = Not Terminale.DisplayColori
            lblBackAllarmi.Visible = Not Terminale.DisplayColori
            btnForeAllarmi.Visible = Not Terminale.DisplayColori
            btnBackAllarmi.Visible = Not Terminale.DisplayColori
            picAnteprimaAllarmi.Visible = Not Terminale.DisplayColori
            btnDefaultAllarmi.Visible = Not Terminale.DisplayColori
            ' The Colore3/Colore4 buttons and lblColore3 appear only in programming mode;
            ' lblColore4 is always hidden.
            btnColore3.Visible = Terminale.Programmazione
            lblColore3.Visible = Terminale.Programmazione
            btnColore4.Visible = Terminale.Programmazione
            lblColore4.Visible = False
            If Not Terminale.DisplayColori Then
                ' SelectView is saved, set to 0 for drawing and restored at the end of this block.
                i = SelectView
                SelectView = 0 ' mi assicuro di avere quella corrente
                ' One ColorLabel showing resource 449 in upper case is drawn on both previews and
                ' recolored between them.
                lbl = New ColorLabel(ResourcesLang(449).ToUpper)
                lbl.Flg_Text = True
                ' In graphic mode ForePagine is the grid color, so the label text uses the form's
                ' ForeColor and starts at x=24 instead of 30.
                lbl.Location = If(Terminale.Display.ToUpper = "GRAPHIC", New Point(24, 8), New Point(30, 8))
                lbl.Font = Font_Type.Text
                lbl.Dimension = "D33"
                lbl.ForeColor = If(Terminale.Display.ToUpper = "GRAPHIC", Me.ForeColor, ForePagine)
                lbl.BackColor = BackPagine
                ListaOggetti = New List(Of GraphItem)
                ' The bitmap matches the picture box size and is cleared to the background color.
                ' In graphic mode a grid is then drawn in the foreground color before the label.
                img = New Bitmap(picAnteprimaPagine.Width, picAnteprimaPagine.Height)
                g = Graphics.FromImage(img)
                g.SmoothingMode = Drawing2D.SmoothingMode.None
                g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
                g.Clear(BackPagine)
                If Terminale.Display.ToUpper = "GRAPHIC" Then DisegnaGriglia(g, picAnteprimaPagine.Height, picAnteprimaPagine.Width, ForePagine, 1D)
                ListaOggetti.Clear()
                ListaOggetti.Add(lbl)
                For Each oggetto As GraphItem In ListaOggetti
                    oggetto.Draw(g)
                Next
                ' The previous background bitmap is disposed before it is replaced, so repeated
                ' repaints do not pile up undisposed images. The Graphics object is disposed after
                ' assignment.
                If picAnteprimaPagine.BackgroundImage IsNot Nothing Then picAnteprimaPagine.BackgroundImage.Dispose()
                picAnteprimaPagine.BackgroundImage = img
                g.Dispose()
                lblForePagine.BackColor = ForePagine
                lblBackPagine.BackColor = BackPagine
                lblVarPagine.BackColor = VarColor
                picAnteprimaPagine.BackColor = BackPagine
                img = New Bitmap(picAnteprimaAllarmi.Width, picAnteprimaAllarmi.Height)
                g = Graphics.FromImage(img)
                g.SmoothingMode = Drawing2D.SmoothingMode.None
                g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
                g.Clear(BackAllarmi)
                If Terminale.Display.ToUpper = "GRAPHIC" Then DisegnaGriglia(g, picAnteprimaAllarmi.Height, picAnteprimaAllarmi.Width, ForeAllarmi, 1D)
                ListaOggetti.Clear()
                ' The same label is recolored with the alarm colors for the second preview.
                lbl.ForeColor = If(Terminale.Display.ToUpper = "GRAPHIC", Me.ForeColor, ForeAllarmi)
                lbl.BackColor = BackAllarmi
                ListaOggetti.Add(lbl)
                For Each oggetto As GraphItem In ListaOggetti
                    oggetto.Draw(g)
                Next
                If picAnteprimaAllarmi.BackgroundImage IsNot Nothing Then picAnteprimaAllarmi.BackgroundImage.Dispose()
                picAnteprimaAllarmi.BackgroundImage = img
                g.Dispose()
                lblForeAllarmi.BackColor = ForeAllarmi
                lblBackAllarmi.BackColor = BackAllarmi
                picAnteprimaAllarmi.BackColor = BackAllarmi
                SelectView = i
            End If
            ' PLC and ladder swatches are updated in every mode, outside the DisplayColori branch.
            lblForePlc.BackColor = ForePlc
            lblBackPlc.BackColor = BackPlc
            ' Ladder
            If Terminale.Programmazione Then
                lblColore3.BackColor = CursoreLadder
            Else
                lblColore3.BackColor = ColoreCommenti
                lblColore4.BackColor = ColoreIstruzioni
            End If
            lblAnteprimaPlc.ForeColor = ForePlc
            lblAnteprimaPlc.BackColor = BackPlc
        Catch Errore As Exception
            MessageBox.Show(Errore.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            nZoom = oldZoom
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form and button captions from ResourcesLang. The foreground buttons read resource
    ''' 539 for a "TEXT" display and 38 otherwise.
    ''' </summary>
    Private Sub AggiornaTestiColoriSfondo()
        Me.Text = ResourcesLang(76)
        btnForePagine.Text = If(Terminale.Display = "TEXT", ResourcesLang(539), ResourcesLang(38))
        btnBackPagine.Text = ResourcesLang(542)
        btnVarPagine.Text = ResourcesLang(570)
        btnForeAllarmi.Text = If(Terminale.Display = "TEXT", ResourcesLang(539), ResourcesLang(38))
        btnBackAllarmi.Text = ResourcesLang(542)
        btnBackPlc.Text = ResourcesLang(542)
        btnAnnulla.Text = ResourcesLang(10)
        btnDefaultPagine.Text = ResourcesLang(448)
        btnDefaultAllarmi.Text = ResourcesLang(448)
        btnDefaultPlc.Text = ResourcesLang(448)
        lblAnteprimaPlc.Text = ResourcesLang(449)
        GBPagineText.Text = ResourcesLang(450)
        GBAllarmiText.Text = ResourcesLang(451)
        ' In programming mode the PLC group takes image 5 and the ladder captions, matching the
        ' cursor role of lblColore3. Otherwise it takes image 3 and the comment/instruction
        ' captions.
        If Terminale.Programmazione Then
            GroupBoxPlc.Values.Image = My.Forms.MDIMain.ImageListIcone16x16.Images(5)
            btnForePlc.Text = ResourcesLang(78)
            GroupBoxPlc.Text = ResourcesLang(693)
            btnColore3.Text = ResourcesLang(902)
            btnColore4.Text = ResourcesLang(1003)
        Else
            GroupBoxPlc.Values.Image = My.Forms.MDIMain.ImageListIcone16x16.Images(3)
            btnForePlc.Text = ResourcesLang(539)
            GroupBoxPlc.Text = ResourcesLang(452)
            btnColore3.Text = ResourcesLang(1420)
            btnColore4.Text = ResourcesLang(1421)
        End If
        Me.Refresh()
    End Sub
End Class
