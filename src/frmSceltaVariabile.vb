' Lets the user pick a variable from ElencoVariabili and, in graphic mode, set how it is drawn,
' working through module-wide state such as SelectVar, FiltroVar, SelVarInPage,
' OggettiSelezionati, FlgOK and ColorSelect. Load sets up the font, size, colour and option
' controls from the terminal settings and any selected object, then fills the list through
' AggiornaElencoSceltaVariabili. OK and double-click both go through SelezioneNuovaVariabile: text
' mode checks for room at the cursor and returns the Id in SelectVar, while graphic mode checks
' the size and font and hands off to VariabileGraficaSelezionata, which writes the settings into a
' page object between two SalvaUndo calls. Add, edit and delete go through MDIMain or frmVariabile
' and then refresh both variable lists. With Option Compare Text, every = and <> test on strings
' here ignores case, but Contains, IndexOf and StartsWith still compare exactly.
Option Compare Text
Public Class frmSceltaVariabile
    ''' <summary>
    ''' List index (lv.Index) of the row highlighted as the variable already in use, or -1 when no
    ''' row matches. It is the fallback row when nothing is selected.
    ''' </summary>
    Dim ActiveVar As Integer
    ''' <summary>
    ''' True when FiltroVar names a chart or object family (GRAPH, ISTO, TACHI, SLIDE, OBJ,
    ''' QUADRANT). Those variables hide or lock the size, font, blink and dynamic colour controls.
    ''' </summary>
    Dim FlgSpecialVar As Boolean
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Leaves SelectVar at -1 so it carries no variable Id after the dialog closes.
        SelectVar = -1
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SelezioneNuovaVariabile()
    End Sub

    Private Sub btnAggiungiVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiVar.Click
        Dim IdCount As Integer, Col As Integer, Row As Integer
        Try
            ' The count before and after EseguiAggiungiVar shows whether a variable was really
            ' added. If it was, it is the last entry, at index Count - 1.
            IdCount = ElencoVariabili.Count
            MDIMain.EseguiAggiungiVar(False)
            If IdCount = ElencoVariabili.Count Then Return
            If Terminale.Display = "TEXT" Then
                ' The cursor position is passed only when a variable is in use on the page
                ' (SelVarInPage >= 0). Otherwise -1 is passed for both row and column.
                Row = If(SelVarInPage >= 0, CursoreDisplay.Row, -1)
                Col = If(SelVarInPage >= 0, CursoreDisplay.Col, -1)
                ' If the new variable fits it is returned at once and the dialog closes. If not,
                ' the list is refreshed so it shows the new entry, and an error is shown.
                If MDIMain.ControllaSpazioNecessarioVariabile(ElencoVariabili.Count - 1, Row, Col) Then
                    SelectVar = ElencoVariabili.Count - 1
                    Me.Close()
                Else
                    ' Stores the main window list's current top item in the shared SaveTopItem
                    ' before the lists are rebuilt.
                    SaveTopItem = MDIMain.lwVariabili.TopItem
                    AggiornaElencoSceltaVariabili()
                    MessageBox.Show(ResourcesLang(572) + " !", ResourcesLang(480), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' Graphic mode skips the space check here; VariabileGraficaSelezionata does its
                ' own check at the object's position.
                VariabileGraficaSelezionata(ElencoVariabili.Count - 1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnModificaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaVariabile.Click
        Try
            ' With no selection, falls back to the highlighted row (ActiveVar). With several
            ' selections, the loop leaves the last one. Assigning Text to SelectVar converts the
            ' Id column string to a number.
            If lwVariabili.SelectedItems.Count <= 0 Then
                If lwVariabili.Items.Count = 0 Or ActiveVar < 0 Then Return
                SelectVar = lwVariabili.Items(ActiveVar).Text
            Else
                For Each item As ListViewItem In lwVariabili.SelectedItems
                    SelectVar = item.Text
                Next
            End If
            ' SelectVar already holds the chosen Id when frmVariabile opens. Afterwards both the
            ' main window list and this list are rebuilt so they show any edits.
            frmVariabile.ShowDialog()
            MDIMain.AggiornaElencoVariabili()
            AggiornaElencoSceltaVariabili()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancellaVariabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancellaVariabile.Click
        Try
            ' Picks the Id with the same fallback as the edit button: the selected row first, then
            ' the highlighted row.
            If lwVariabili.SelectedItems.Count <= 0 Then
                If lwVariabili.Items.Count = 0 Or ActiveVar < 0 Then Return
                SelectVar = lwVariabili.Items(ActiveVar).Text
            Else
                For Each item As ListViewItem In lwVariabili.SelectedItems
                    SelectVar = item.Text
                Next
            End If
            ' After the delete, both lists are rebuilt. The Id column is renumbered from the new
            ' ElencoVariabili order.
            MDIMain.EseguiCancellazioneVariabile(SelectVar)
            MDIMain.AggiornaElencoVariabili()
            AggiornaElencoSceltaVariabili()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub lwVariabili_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lwVariabili.SelectedIndexChanged
        ' The three buttons need an explicit selection here. AggiornaElencoSceltaVariabili also
        ' enables them when it highlights the current variable.
        btnOK.Enabled = lwVariabili.SelectedItems.Count > 0
        btnModificaVariabile.Enabled = lwVariabili.SelectedItems.Count > 0
        btnCancellaVariabile.Enabled = lwVariabili.SelectedItems.Count > 0
    End Sub
    Private Sub lwVariabili_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lwVariabili.MouseDoubleClick
        SelezioneNuovaVariabile()
    End Sub
    ''' <summary>
    ''' Shared by the OK button and double-click. It resolves the chosen Id, then either returns it
    ''' (text mode) or checks the graphic settings before placing the variable.
    ''' </summary>
    Private Sub SelezioneNuovaVariabile()
        Try
            Dim Id As Integer = -1
            Dim co, ro As Integer, tipo As String = String.Empty, p As Integer
            If lwVariabili.SelectedItems.Count <= 0 Then
                If lwVariabili.Items.Count = 0 Or ActiveVar < 0 Then Return
                ' The Id column holds the position in ElencoVariabili, not the list row, so it
                ' stays valid after rows are filtered out.
                Id = lwVariabili.Items(ActiveVar).Text
            Else
                For Each item As ListViewItem In lwVariabili.SelectedItems
                    Id = item.Text
                Next
            End If
            If Id >= 0 Then
                If Terminale.Display = "TEXT" Then
                    ro = If(SelVarInPage >= 0, CursoreDisplay.Row, -1)
                    co = If(SelVarInPage >= 0, CursoreDisplay.Col, -1)
                    If MDIMain.ControllaSpazioNecessarioVariabile(Id, ro, co) Then
                        SelectVar = Id
                        Me.Close()
                    Else
                        MessageBox.Show(ResourcesLang(572) + " !", ResourcesLang(480), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    ' Looks up the entry in ElencoTipiVar whose text before "=" matches the
                    ' variable's type. For example, a type "INT" matches an entry beginning
                    ' "INT=". tipo stays empty when no entry matches.
                    For Each Nome In ElencoTipiVar
                        p = Nome.IndexOf("=")
                        If Nome.Substring(0, p) = ElencoVariabili(Id).TipoVar Then
                            tipo = Nome
                            Exit For
                        End If
                    Next
                    ' Rejects a type whose entry mentions Grandezza when the display is in colour
                    ' but not in 65536-colour mode, a non-standard font is chosen and the size
                    ' text contains "1". AggiornaDimensioniCaratteri leaves such sizes out of the
                    ' list for the same combination. Every operand is evaluated, because And does
                    ' not short-circuit.
                    If tipo.Contains("Grandezza") And _
                            NumColors <> 65536 And _
                            Terminale.DisplayColori = True And _
                            cmbFont.SelectedIndex > 0 And _
                            cmbGrandezza.Text.Contains("1") Then
                        MessageBox.Show(ResourcesLang(872) + vbNewLine + cmbGrandezza.Text + " - " + cmbFont.Text, ResourcesLang(480), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        VariabileGraficaSelezionata(Id)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list from ElencoVariabili and highlights the variable currently in use. On any
    ''' error it clears FlgOK and closes the dialog.
    ''' </summary>
    Private Sub AggiornaElencoSceltaVariabili()
        Try
            ' i counts every variable, including those filtered out, so each row's Id column
            ' equals the variable's index in ElencoVariabili.
            Dim i As Integer = 0, Sdec As String
            Dim Item As ListViewItem
            btnOK.Enabled = False
            btnModificaVariabile.Enabled = False
            btnCancellaVariabile.Enabled = False
            lwVariabili.Items.Clear()
            If ElencoVariabili.Count = 0 Then Return
            For Each Var As StrutturaVariabile In ElencoVariabili
                Sdec = String.Empty
                ' The symbolic name is shown only when the variable's address is a key in
                ' IdOperandi. Otherwise that column stays empty.
                If IdOperandi.ContainsKey(Var.IndirizzoVar) Then
                    Sdec = ElencoOperandi(IdOperandi(Var.IndirizzoVar)).Simbolico
                End If
                ' DATE, TIME and DOW variables show "Internal" in place of an address and have no
                ' symbolic name.
                If Var.TipoVar = "DATE" Or Var.TipoVar = "TIME" Or Var.TipoVar = "DOW" Then
                    Dim lv As String() = {i.ToString, Var.Nome, Var.TipoVar, "Internal", String.Empty, Var.Minimo, Var.Massimo, Var.Dimensione, Var.CifreIntere, Var.CifreDecimali, Var.ENA.ToString}
                    Item = New ListViewItem(lv)
                Else
                    Dim lv As String() = {i.ToString, Var.Nome, Var.TipoVar, Var.IndirizzoVar, Sdec, Var.Minimo, Var.Massimo, Var.Dimensione, Var.CifreIntere, Var.CifreDecimali, Var.ENA.ToString}
                    Item = New ListViewItem(lv)
                End If
                If Terminale.Display = "TEXT" Then
                    lwVariabili.Items.Add(Item)
                Else
                    ' And binds tighter than Or. A row is added when the filter is set and the
                    ' type contains it (spaces turned into underscores), or when there is no
                    ' filter and the type is none of the chart or object families. For example,
                    ' with FiltroVar "H ISTO" only types containing "H_ISTO" are listed.
                    If (FiltroVar <> String.Empty And Var.TipoVar.Contains(FiltroVar.Replace(" "c, "_"c))) Or FiltroVar = String.Empty And Not Var.TipoVar.Contains("GRAPH") And
                        Not Var.TipoVar.Contains("ISTO") And Not Var.TipoVar.Contains("TACHI") And Not Var.TipoVar.Contains("SLIDE") And
                        Not Var.TipoVar.Contains("OBJ") And Not Var.TipoVar.Contains("QUADRANT") Then
                        lwVariabili.Items.Add(Item)
                    End If
                End If
                i += 1
            Next
            ' Rows whose Id equals SelVarInPage turn lime, scroll to the top and become ActiveVar.
            ' If none matches, ActiveVar stays -1 and the buttons stay off.
            ActiveVar = -1
            For Each lv As ListViewItem In lwVariabili.Items
                If SelVarInPage = CInt(lv.Text) Then
                    lv.BackColor = Color.Lime
                    lwVariabili.TopItem = lv
                    ActiveVar = lv.Index
                    btnOK.Enabled = True
                    btnModificaVariabile.Enabled = True
                    btnCancellaVariabile.Enabled = True
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies the form's settings to the selected object, or to a new one, and links it to the
    ''' chosen variable, after the type and space checks pass.
    ''' </summary>
    Private Sub VariabileGraficaSelezionata(ByVal IdSelectedVar As Integer)
        ' Gets the position used both for the space check and for a newly created object.
        Dim X As Integer = Ricava_XY_Oggetto(True)
        Dim Y As Integer = Ricava_XY_Oggetto(False)
        If ElencoVariabili(IdSelectedVar).TipoVar = "GRAPH" Then
            Dim FlgGRAPHTrovato As Boolean = False
            ' Only one GRAPH variable is allowed per page. The scan skips the object being edited,
            ' so assigning a GRAPH variable to that same object again is not refused.
            For i As Integer = 0 To PaginaGraph(IdPag).Oggetto.Count - 1
                If Not OggettiSelezionati Is Nothing AndAlso OggettiSelezionati.Count > 0 AndAlso i = OggettiSelezionati(0) Then Continue For
                If PaginaGraph(IdPag).Oggetto(i).Tipo = TipoObj.GRAPH AndAlso ElencoVariabili(PaginaGraph(IdPag).Oggetto(i).IdVar).TipoVar = "GRAPH" Then
                    FlgGRAPHTrovato = True
                    Exit For
                End If
            Next
            If FlgGRAPHTrovato Then
                MessageBox.Show(ResourcesLang(932), ResourcesLang(480), MessageBoxButtons.OK, MessageBoxIcon.Error)
                AggiornaElencoSceltaVariabili()
                Exit Sub
            End If
        End If
        If Not frmVariabile.ControllaSpazioNecessarioVarGraph(IdPag, -1, IdSelectedVar, _
                                                              If(NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0, _
                                                                 FontFromNameToCode(cmbFont.Text), _
                                                                 cmbFont.SelectedIndex), _
                                                              X, Y) Then
            AggiornaElencoSceltaVariabili()
            Exit Sub
        End If
        ' The SalvaUndo(2, True) and SalvaUndo(2, False) calls bracket all changes to the object.
        SalvaUndo(2, True)
        SelectVar = IdSelectedVar
        Dim Ogg As StrutturaOggetto
        ' An existing selection is edited, taken from the page or the alarm list depending on
        ' SelectView. Otherwise a new object of the current Tool type is created at X, Y.
        If Not OggettiSelezionati Is Nothing AndAlso OggettiSelezionati.Count > 0 Then
            Ogg = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
        Else
            Ogg = MDIMain.AggiungiNuovoOggetto()
            Ogg.Tipo = Tool
            Ogg.X = X
            Ogg.Y = Y
        End If
        With Ogg
            ' Without a colour display, fixed black and white values are used and blink and
            ' dynamic colour are turned off, whatever the controls show.
            If Terminale.DisplayColori Then
                .ForeColor = lblForeColor.BackColor
                .BackColor = lblBackColor.BackColor
                .BoxColor = lblBoxColor.BackColor
                .GraphColor = lblGraphColor.BackColor
                .LAMPEGGIO = chkLampeggioVar.Checked
                .COL_DINAMICO = chkColoreDinamico.Checked
            Else
                .ForeColor = Color.Black
                .BackColor = Color.White
                .BoxColor = Color.Black
                .GraphColor = Color.White
                .LAMPEGGIO = False
                .COL_DINAMICO = False
            End If
            If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                .FontText = FontFromNameToCode(cmbFont.Text)
            Else
                .FontText = cmbFont.SelectedIndex
            End If
            .Grandezza = cmbGrandezza.Text
            .BOX = chkBOX.Checked
            ' OBJ types take their width and height from Ref_0 and Ref_1. Chart types keep the
            ' size they already have. Everything else is one character cell.
            Select Case ElencoVariabili(SelectVar).TipoVar
                Case "OBJ", "BIT_OBJ"
                    .Width = CInt(ElencoVariabili(SelectVar).Ref_0)
                    .Height = CInt(ElencoVariabili(SelectVar).Ref_1)
                Case "GRAPH", "GRAPH_XY", "GRAPH_GAUSS", "H_ISTO", "V_ISTO", "TACHI", "QUADRANT", "SLIDE"
                Case Else
                    .Height = AltezzaFont
                    .Width = LarghezzaFont
            End Select
            ' Links the object to the variable. SelectVar was set to IdSelectedVar above.
            .IdVar = SelectVar
            SalvaUndo(2, False)
            Me.Close()
        End With
    End Sub
    ''' <summary>
    ''' Order matters here: the fonts come first, then the sizes that depend on them, then the
    ''' values taken from the selected object, and last the list and the texts.
    ''' </summary>
    Private Sub frmSceltaVariabile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Ogg As StrutturaOggetto, Max As Integer, i As Integer
        Me.Icon = SceltaIconaForm()
        ' The filter notice is shown only in graphic mode when FiltroVar is set.
        lblAvviso.Visible = Terminale.Display = "GRAPHIC" And FiltroVar <> String.Empty
        FlgSpecialVar = FiltroVar.Contains("GRAPH") Or FiltroVar.Contains("ISTO") Or _
                 FiltroVar.Contains("TACHI") Or FiltroVar.Contains("SLIDE") Or FiltroVar.Contains("OBJ") Or _
                 FiltroVar.Contains("QUADRANT")
        GroupBoxColore.Visible = Terminale.DisplayColori
        ' Inizializza combo font
        cmbFont.Items.Clear()
        ' In 65536-colour mode, entry 0 is always listed and the other fonts only if
        ' Terminale.SetFonts contains them. In the other mode, the combo index of this fixed list
        ' is the stored font code.
        If NumColors = 65536 Then
            Max = ElencoFont.Count - 1
            For i = 0 To Max
                If i = 0 OrElse Terminale.SetFonts.Contains(ElencoFont(i)) Then cmbFont.Items.Add(ElencoFont(i))
            Next
        Else
            cmbFont.Items.Add("Standard")
            cmbFont.Items.Add("Arial")
            cmbFont.Items.Add("Arial Bold")
            cmbFont.Items.Add("Comic Sans")
            cmbFont.Items.Add("Comic Sans Bold")
            cmbFont.Items.Add("Ocra")
            cmbFont.Items.Add("Ocra Bold")
            cmbFont.Items.Add("Wes")
            cmbFont.Items.Add("Impact")
        End If
        ' Setting the index raises cmbFont_SelectedIndexChanged, so the size list is rebuilt here
        ' as well as by the explicit call that follows.
        cmbFont.SelectedIndex = 0
        ' Inizializza combo grandezza caratteri
        AggiornaDimensioniCaratteri()
        cmbGrandezza.SelectedIndex = 0
        ' Preleva le impostazioni correnti, se presenti
        chkBOX.Checked = False
        ' Only graphic mode shows the settings group. The size and box values come from the first
        ' selected object, if there is one.
        If Terminale.Display = "GRAPHIC" Then
            If Not OggettiSelezionati Is Nothing AndAlso OggettiSelezionati.Count > 0 Then
                Ogg = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
                cmbGrandezza.Text = Ogg.Grandezza
                chkBOX.Checked = Ogg.BOX
            End If
            lblGrandezza.Visible = Not FlgSpecialVar
            cmbGrandezza.Visible = Not FlgSpecialVar
            lblInfoDim.Visible = Not FlgSpecialVar
            GroupBoxImpostazioni.Visible = True
        Else
            GroupBoxImpostazioni.Visible = False
        End If
        chkLampeggioVar.Visible = Terminale.DisplayColori
        ' For an OBJ filter, blink stays enabled but the text and background colour pickers are
        ' hidden.
        If FiltroVar.Contains("OBJ") Then
            chkLampeggioVar.Enabled = True
            lblColore.Visible = False
            lblForeColor.Visible = False
            lblSfondo.Visible = False
            lblBackColor.Visible = False
        Else
            chkLampeggioVar.Enabled = Not FlgSpecialVar
            lblColore.Visible = True
            lblForeColor.Visible = True
            lblSfondo.Visible = True
            lblBackColor.Visible = True
        End If
        ' Blink and dynamic colour are cleared whenever colours are off or the variable is a
        ' special type, so they can never be stored for those cases.
        If Not Terminale.DisplayColori Or FlgSpecialVar Then chkLampeggioVar.Checked = False
        chkColoreDinamico.Visible = Terminale.DisplayColori
        chkColoreDinamico.Enabled = Not FlgSpecialVar
        If Not Terminale.DisplayColori Or FlgSpecialVar Then chkColoreDinamico.Checked = False
        If Terminale.DisplayColori Then
            lblFont.Visible = Not FlgSpecialVar
            cmbFont.Visible = Not FlgSpecialVar
            If Not OggettiSelezionati Is Nothing AndAlso OggettiSelezionati.Count > 0 Then
                Ogg = If(SelectView = 0, PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))
                ' A font code above 0 in 65536-colour mode is turned back into its name, the
                ' reverse of FontFromNameToCode. Otherwise the code is used as the combo index.
                If NumColors = 65536 AndAlso Ogg.FontText > 0 Then
                    cmbFont.Text = FontFromCodeToName(Ogg.FontText)
                Else
                    cmbFont.SelectedIndex = Ogg.FontText
                End If
                cmbGrandezza.Text = Ogg.Grandezza
                lblForeColor.BackColor = Ogg.ForeColor
                lblBackColor.BackColor = Ogg.BackColor
                lblBoxColor.BackColor = Ogg.BoxColor
                lblGraphColor.BackColor = Ogg.GraphColor
                ' A stored blink setting is kept only for OBJ filters or non-special types,
                ' matching the enabled state set above.
                chkLampeggioVar.Checked = Ogg.LAMPEGGIO AndAlso (FiltroVar.Contains("OBJ") OrElse Not FlgSpecialVar)
                chkColoreDinamico.Checked = Ogg.COL_DINAMICO AndAlso Not FlgSpecialVar
            Else
                ' With no selected object, the colours start from the values saved in My.Settings,
                ' with a red box and a yellow graph colour.
                cmbFont.SelectedIndex = 0
                If Not Terminale.DisplayColori Then
                    lblForeColor.BackColor = My.Settings.ForeColor_BW
                    lblBackColor.BackColor = My.Settings.BackColor_BW
                Else
                    lblForeColor.BackColor = My.Settings.ForeColor_COLOR
                    lblBackColor.BackColor = My.Settings.BackColor_COLOR
                End If
                lblBoxColor.BackColor = Color.Red
                lblGraphColor.BackColor = Color.Yellow
                chkLampeggioVar.Checked = False
                chkColoreDinamico.Checked = False
            End If
        End If
        AggiornaElencoSceltaVariabili()
        AggiornaTestiSceltaVariabile()
    End Sub
    ''' <summary>
    ''' Loads the captions from ResourcesLang. It also shows the extra graph colour and the OBJ info
    ''' line depending on FiltroVar.
    ''' </summary>
    Private Sub AggiornaTestiSceltaVariabile()
        Me.Text = ResourcesLang(480)             ' Scelta Variabile
        lblTitolo.Text = ResourcesLang(479)      ' Seleziona la nuova variabile dall’elenco :
        lblAvviso.Text = ResourcesLang(573) + " : " + FiltroVar
        lwVariabili.Columns(0).Text = "Id"
        lwVariabili.Columns(1).Text = ResourcesLang(242)   ' Nome Var
        lwVariabili.Columns(2).Text = ResourcesLang(384)   ' Tipo Var
        lwVariabili.Columns(3).Text = ResourcesLang(272)   ' Ind
        lwVariabili.Columns(4).Text = ResourcesLang(273)   ' Deco
        lwVariabili.Columns(5).Text = ResourcesLang(274)   ' Min
        lwVariabili.Columns(6).Text = ResourcesLang(275)   ' Max
        lwVariabili.Columns(7).Text = ResourcesLang(228)   ' Dim
        lwVariabili.Columns(10).Text = "ENA"               ' ENA
        btnAggiungiVar.Text = ResourcesLang(220)             ' Aggiungi Variabile
        btnModificaVariabile.Text = ResourcesLang(498)       ' Modifica Variabile
        btnCancellaVariabile.Text = ResourcesLang(221)       ' Cancella Variabile
        btnAnnulla.Text = ResourcesLang(9)               ' Annulla
        lblSfondo.Text = ResourcesLang(542) + " :"         ' Colore Sfondo 
        lblColoreBox.Text = ResourcesLang(577) + " :"         ' Colore Box    
        lblInfo.Text = ResourcesLang(1451)      ' Usato come COLORE TRASPARENTE nelle : MOVING_OBJ
        lblInfo.Visible = FiltroVar.Contains("OBJ")
        lblGrandezza.Text = ResourcesLang(277) + " :"         ' Grandezza
        chkBOX.Text = ResourcesLang(286)              ' BOX    : Rettangolo attorno alla variabile
        chkLampeggioVar.Text = ResourcesLang(574)             ' LAMPEGGIO VARIABILE : Lampeggio a 2 colori
        chkColoreDinamico.Text = ResourcesLang(575)           ' COL.DINAMICO: 2 DATA successivi = Sfondo e BOX
        ' For GRAPH filters, the text colour becomes the first curve's colour and the graph colour
        ' picker is shown for the second curve.
        If FiltroVar.Contains("GRAPH") Then
            lblColoreGraph.Visible = True
            lblGraphColor.Visible = True
            lblColore.Text = ResourcesLang(563) + " 1^ " + ResourcesLang(654) + " :"       ' Colore  1^ curva
            lblColoreGraph.Text = ResourcesLang(563) + " 2^ " + ResourcesLang(654) + " :"  ' Colore  2^ curva
        Else
            lblColoreGraph.Visible = False
            lblGraphColor.Visible = False
            lblColore.Text = ResourcesLang(570) + " :"       ' Colore Testo
        End If
        GroupBoxImpostazioni.Text = ResourcesLang(167)        ' Impostazioni
        GroupBoxColore.Text = ResourcesLang(543)              ' Gestione Colori
        lwVariabili.Visible = True
    End Sub
    ''' <summary>
    ''' Colour pickers share one pattern. FlgOK is cleared first, the picker runs with ColorSelect
    ''' seeded from the label, and the label takes ColorSelect only if FlgOK is true afterwards, so
    ''' a cancelled picker leaves it unchanged.
    ''' </summary>
    Private Sub lblForeColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblForeColor.MouseClick
        If e.Button = MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblForeColor.BackColor)
            Else
                ColorSelect = lblForeColor.BackColor
                frmSceltaColore.ShowDialog()
            End If
            If FlgOK Then
                lblForeColor.BackColor = ColorSelect
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same picker pattern, for the background colour.
    ''' </summary>
    Private Sub lblBackColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBackColor.MouseClick
        If e.Button = MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblBackColor.BackColor)
            Else
                ColorSelect = lblBackColor.BackColor
                frmSceltaColore.ShowDialog()
            End If
            If FlgOK Then
                lblBackColor.BackColor = ColorSelect
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same picker pattern, for the box outline colour.
    ''' </summary>
    Private Sub lblBOXColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBoxColor.MouseClick
        If e.Button = MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblBoxColor.BackColor)
            Else
                ColorSelect = lblBoxColor.BackColor
                frmSceltaColore.ShowDialog()
            End If
            If FlgOK Then
                lblBoxColor.BackColor = ColorSelect
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same picker pattern, for the second graph colour.
    ''' </summary>
    Private Sub lblGraphColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblGraphColor.MouseClick
        If e.Button = MouseButtons.Left Then
            FlgOK = False
            If NumColors = 65536 Then
                ColorSelect = Scelta65536Colori(lblGraphColor.BackColor)
            Else
                ColorSelect = lblGraphColor.BackColor
                frmSceltaColore.ShowDialog()
            End If
            If FlgOK Then
                lblGraphColor.BackColor = ColorSelect
            End If
        End If
    End Sub
    ''' <summary>
    ''' Changing the font rebuilds the size choices, because the valid sizes depend on the font and
    ''' the colour mode.
    ''' </summary>
    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFont.SelectedIndexChanged
        AggiornaDimensioniCaratteri()
    End Sub
    ''' <summary>
    ''' Rebuilds the size list for the current font and terminal. It keeps the previous choice when
    ''' it is still listed.
    ''' </summary>
    Private Sub AggiornaDimensioniCaratteri()
        Dim oldSel As String = cmbGrandezza.Text, posiz_i As Integer, posiz_s As Integer
        cmbGrandezza.Items.Clear()
        ' A Var_Dim of "NORM" allows only the single size D11.
        If Terminale.Var_Dim = "NORM" Then
            cmbGrandezza.Items.Add("D11")
        Else
            ' The size info label shows only for the standard font in 65536-colour mode.
            If NumColors = 65536 Then lblInfoDim.Visible = cmbFont.SelectedIndex <= 0
            If NumColors = 65536 AndAlso cmbFont.SelectedIndex > 0 Then
                cmbGrandezza.Items.Add("16")
                cmbGrandezza.Items.Add("24")
                cmbGrandezza.Items.Add("32")
                cmbGrandezza.Items.Add("48")
                cmbGrandezza.Items.Add("64")
            Else
                ' Var_Dim is read as sizes that each end with a comma. For example, "D11,D22,"
                ' gives D11 and D22, while a last item with no comma after it is not read. With
                ' colours on and a non-standard font, sizes containing "1" are skipped, so
                ' "D11,D22," gives only D22.
                posiz_i = 0 : posiz_s = 0
                Do
                    posiz_i = Terminale.Var_Dim.IndexOf(",", posiz_s)
                    If posiz_i > 0 Then
                        If Not (Terminale.DisplayColori And cmbFont.SelectedIndex > 0 And _
                                Terminale.Var_Dim.Substring(posiz_s, posiz_i - posiz_s).Contains("1")) Then
                            cmbGrandezza.Items.Add(Terminale.Var_Dim.Substring(posiz_s, posiz_i - posiz_s))
                        End If
                        posiz_s = posiz_i + 1
                    End If
                Loop While posiz_i > 0
            End If
        End If
        ' When one of the first two fonts in 65536-colour mode replaces a "D" style size, it
        ' defaults to "32", since the pixel list has no D sizes. Otherwise the old text is
        ' restored if it is listed, or the first entry is used.
        If NumColors = 65536 AndAlso (cmbFont.SelectedIndex = 1 OrElse cmbFont.SelectedIndex = 2) AndAlso oldSel.StartsWith("D") Then
            cmbGrandezza.Text = "32"
        Else
            cmbGrandezza.SelectedIndex = If(cmbGrandezza.Items.IndexOf(oldSel) < 0, 0, cmbGrandezza.Items.IndexOf(oldSel))
        End If
    End Sub
End Class
