' Event handlers on the main form that edit the graphic properties of the selected objects, which
' live on the current page when SelectView is 0 and on the current alarm otherwise. All of them
' read the shared selection and view state in Variabili_Costanti, and each editing handler first
' checks ModificheAttive(True). TrovaSpicchioSelezionato maps a click to one of eight 45-degree
' wedges, the MouseDown handler toggles that wedge, and the Paint handler draws the wedges. The
' property handler sets bounds, shows frmProprieta, then reads back, clamps and grid-snaps its
' fixed-width answer, with SalvaUndo(2, True/False) around both edits.
Option Compare Text

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Swaps the drawing mode of every selected object between its drawing and deleting form,
    ''' keeping filled and unfilled variants apart, then redraws.
    ''' </summary>
    Private Sub chkInvertiColori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInvertiColori.Click
        ' With nothing selected there is nothing to swap, and the editability check is skipped as
        ' well.
        If Variabili_Costanti.OggettiSelezionati.Count <= 0 Then Exit Sub
        If ModificheAttive(True) = False Then Exit Sub

        ' Indexes in OggettiSelezionati point into the Oggetto list of the page or the alarm,
        ' chosen by SelectView.
        For ContaObj As Integer = 0 To Variabili_Costanti.OggettiSelezionati.Count - 1
            Dim Graph As StrutturaOggetto
            If Variabili_Costanti.SelectView = 0 Then
                Graph = Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(Variabili_Costanti.OggettiSelezionati(ContaObj))
            Else
                Graph = Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto(Variabili_Costanti.OggettiSelezionati(ContaObj))
            End If
            With Graph
                ' Option Compare Text makes these string matches case-insensitive. Any other Modo
                ' value is left unchanged.
                Select Case .Modo
                    Case "DRAW"
                        .Modo = "DEL"
                    Case "DEL"
                        .Modo = "DRAW"
                    Case "DRAW_FILL"
                        .Modo = "DEL_FILL"
                    Case "DEL_FILL"
                        .Modo = "DRAW_FILL"
                End Select
            End With
        Next

        ' Redraws once, after the whole selection has been processed.
        Call AggiornaGrafica()
    End Sub
    ''' <summary>
    ''' Maps a point in the wedge picker to a wedge index from 0 to 7, or -1 if none. Wedges run
    ''' clockwise from the positive x axis in 45-degree steps, matching the start angles I * 45 used
    ''' by the Paint handler.
    ''' </summary>
    Private Function TrovaSpicchioSelezionato(ByVal x As Integer, ByVal y As Integer) As Integer
        Try
            Dim ValRad As Double
            'x = 30 : y=30 posizione del clic del mouse
            Dim Spicchio As Integer = -1
            ' Centre of the picker is fixed at (30, 30), so the result depends on the control
            ' being drawn about that point.
            Dim CordX As Integer = 30
            Dim CordY As Integer = 30
            Dim Raggio As Integer = 30
            Dim Sfx As Integer
            Dim Sfy As Integer
            ' Absolute offsets reduce every quadrant to an angle between 0 and 90 degrees. The
            ' quadrant is then recovered from the signs below.
            Sfx = Math.Abs(CordX - x)
            Sfy = Math.Abs(CordY - y)
            ' A click exactly on the horizontal or vertical line through the centre selects
            ' nothing. This also avoids dividing by zero.
            If Sfy = 0 Or Sfx = 0 Then Return Spicchio
            ' Sfy / Sfx is floating-point division, so the result is the angle in radians from the
            ' horizontal. Example: click (50, 35) gives atan(5 / 20), about 14 degrees.
            ValRad = Math.Atan(Sfy / Sfx)
            ' Screen y grows downwards, so a positive difference means below the centre. The
            ' clockwise angles 0 to 180 degrees lie there.
            If y - CordY > 0 Then
                ' Below and right: 0 to 45 degrees clockwise is wedge 0 and 45 to 90 degrees is
                ' wedge 1. The (50, 35) example lands in wedge 0.
                If x - CordX > 0 Then
                    'Spicchio1
                    If ValRad > (45 * Math.PI / 180) Then
                        Spicchio = 1
                    Else
                        Spicchio = 0
                    End If
                Else
                    ' Below and left: steep is wedge 2, shallow is wedge 3. An angle of exactly 45
                    ' degrees is not greater, so it always goes to the shallow wedge.
                    If ValRad > (45 * Math.PI / 180) Then
                        Spicchio = 2
                    Else
                        Spicchio = 3
                    End If
                End If
            Else
                ' Above and right covers clockwise angles 270 to 360 degrees: steep is wedge 6,
                ' shallow is wedge 7.
                If x - CordX > 0 Then
                    If ValRad > (45 * Math.PI / 180) Then
                        Spicchio = 6
                    Else
                        Spicchio = 7
                    End If

                Else
                    ' Above and left: steep is wedge 5, shallow is wedge 4. Example: (10, 10)
                    ' gives exactly 45 degrees and so wedge 4.
                    If ValRad > (45 * Math.PI / 180) Then
                        Spicchio = 5
                    Else
                        Spicchio = 4
                    End If

                End If
            End If

            Return Spicchio
        Catch ex As Exception
            ' Any exception is reported as no wedge, so callers only need to test for a negative
            ' result.
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Toggles the clicked wedge of the first selected object only, between an undo snapshot before
    ''' and after the change.
    ''' </summary>
    Private Sub picBoxSpicchi_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBoxSpicchi.MouseDown
        If ModificheAttive(True) = False Then Exit Sub
        ' A negative result means the click hit a dividing line or failed, and then nothing is
        ' toggled.
        Dim NumSpicc As Integer = TrovaSpicchioSelezionato(e.X, e.Y)
        If NumSpicc >= 0 AndAlso Variabili_Costanti.OggettiSelezionati IsNot Nothing AndAlso Variabili_Costanti.OggettiSelezionati.Count > 0 Then
            ' SalvaUndo(2, True) records the state before the edit and SalvaUndo(2, False) the
            ' state after it, so the pair must stay around the change.
            SalvaUndo(2, True)
            If Variabili_Costanti.SelectView = 0 Then
                ' Flips the Boolean in place, so a second click on the same wedge turns it off
                ' again.
                Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(Variabili_Costanti.OggettiSelezionati(0)).Spicchi(NumSpicc) = Not (Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(Variabili_Costanti.OggettiSelezionati(0)).Spicchi(NumSpicc))
            Else
                Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto(Variabili_Costanti.OggettiSelezionati(0)).Spicchi(NumSpicc) = Not (Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto(Variabili_Costanti.OggettiSelezionati(0)).Spicchi(NumSpicc))
            End If

            SalvaUndo(2, False)
        End If

        ' Repaints the picker and the drawing even when nothing was toggled.
        picBoxSpicchi.Invalidate()
        AggiornaGrafica()
    End Sub
    ''' <summary>
    ''' Draws the picker: a grey background, the active wedges of the first selected object in the
    ''' colour from lblColoreColor, and dark blue dividing lines.
    ''' </summary>
    Private Sub picBoxSpicchi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picBoxSpicchi.Paint
        Try
            ' The background is filled before any guard, so an empty or invalid selection shows a
            ' plain grey picker.
            e.Graphics.FillRectangle(Brushes.Gray, 0, 0, picBoxSpicchi.Height, picBoxSpicchi.Width)

            ' Exits without dividing lines when nothing is selected.
            If Variabili_Costanti.OggettiSelezionati Is Nothing OrElse Variabili_Costanti.OggettiSelezionati.Count = 0 Then
                Exit Sub
            End If

            If Variabili_Costanti.SelectView = 0 Then
                ' Guards against a stale page index or object index, which would otherwise throw
                ' when the object is fetched.
                If Variabili_Costanti.PaginaGraph.Count <= Variabili_Costanti.IdPag OrElse Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto.Count <= Variabili_Costanti.OggettiSelezionati(0) Then
                    Exit Sub
                End If
            Else
                If Variabili_Costanti.AllarmeGraph.Count <= Variabili_Costanti.IdAlr OrElse Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto.Count <= Variabili_Costanti.OggettiSelezionati(0) Then
                    Exit Sub
                End If
            End If

            Dim Graph As StrutturaOggetto
            If Variabili_Costanti.SelectView = 0 Then
                Graph = Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(Variabili_Costanti.OggettiSelezionati(0))
            Else
                Graph = Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto(Variabili_Costanti.OggettiSelezionati(0))
            End If
            With Graph
                For I As Integer = 0 To .Spicchi.Count - 1
                    If .Spicchi(I) = True Then
                        ' Objects of Tipo 4 get wedge outlines only. Every other type gets filled
                        ' wedges.
                        If .Tipo = 4 Then
                            Using Penna As New Pen(lblColoreColor.BackColor)
                                e.Graphics.DrawPie(Penna, 0, 0, picBoxSpicchi.Width - 1, picBoxSpicchi.Height - 1, I * 45, 45)
                            End Using
                        Else
                            Using Pennello As New SolidBrush(lblColoreColor.BackColor)
                                e.Graphics.FillPie(Pennello, 0, 0, picBoxSpicchi.Width - 1, picBoxSpicchi.Height - 1, I * 45, 45)
                            End Using
                        End If
                    End If
                Next

            End With

            ' Two diagonals and two midlines split the control into the eight 45-degree wedges
            ' that the user clicks.
            Using PennaBordi As New Pen(Color.DarkBlue)
                e.Graphics.DrawLine(PennaBordi, 0, 0, picBoxSpicchi.Width, picBoxSpicchi.Height)
                e.Graphics.DrawLine(PennaBordi, 0, picBoxSpicchi.Height, picBoxSpicchi.Width, 0)
                e.Graphics.DrawLine(PennaBordi, CInt(picBoxSpicchi.Width / 2), 0, CInt(picBoxSpicchi.Width / 2), picBoxSpicchi.Height)
                e.Graphics.DrawLine(PennaBordi, 0, CInt(picBoxSpicchi.Height / 2), picBoxSpicchi.Width, CInt(picBoxSpicchi.Height / 2))
            End Using
        Catch ex As Exception
            ' The message box title comes from entry 112 of the language resources.
            System.Windows.Forms.MessageBox.Show(ex.Message, Variabili_Costanti.ResourcesLang(112), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Shared by the five property buttons. Sets the allowed range for X, Y, width, height and
    ''' thickness, opens frmProprieta, then clamps, snaps and writes back all five values, not only
    ''' the one whose button was pressed.
    ''' </summary>
    Private Sub ProprietaGrafiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAltezzaG.Click, btnLarghezzaG.Click, btnAltoG.Click, btnSinistraG.Click, btnSpessore.Click
        If ModificheAttive(True) = False Then Exit Sub
        Dim DimX As Integer = 0
        Dim ValSpes As Integer
        Dim DimY As Integer = 0
        ' Every handled control is a KryptonButton, so the cast holds for all listed sources.
        Dim TastoPremuto As ComponentFactory.Krypton.Toolkit.KryptonButton = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
        Dim Graph As StrutturaOggetto
        ' Only the first selected object is edited, even when more are selected.
        If Variabili_Costanti.SelectView = 0 Then
            Graph = Variabili_Costanti.PaginaGraph(Variabili_Costanti.IdPag).Oggetto(Variabili_Costanti.OggettiSelezionati(0))
        Else
            Graph = Variabili_Costanti.AllarmeGraph(Variabili_Costanti.IdAlr).Oggetto(Variabili_Costanti.OggettiSelezionati(0))
        End If

        Try

            ' Page view uses the whole terminal area. Alarm view uses the AreaDisponibile width
            ' and height in grid cells times the grid step.
            If Variabili_Costanti.SelectView = 0 Then
                DimX = Variabili_Costanti.Terminale.XMax
                DimY = Variabili_Costanti.Terminale.YMax
            Else
                DimX = Variabili_Costanti.Terminale.AreaDisponibile(2) * Variabili_Costanti.Terminale.Griglia_X
                DimY = Variabili_Costanti.Terminale.AreaDisponibile(3) * Variabili_Costanti.Terminale.Griglia_Y
            End If

            ' Index 0 is X. The minimum is 0 on a page, or the first column of the available area,
            ' in pixels, for an alarm.
            Variabili_Costanti.MinValueSelGraphObj(0) = If(Variabili_Costanti.SelectView = 0, 0, Variabili_Costanti.Terminale.AreaDisponibile(0) * Variabili_Costanti.Terminale.Griglia_X)
            ' For Tipo 3 the position may reach the area edge. Other types subtract their size so
            ' they stay inside. Example: DimX 320 and Width 50 give a maximum X of 270.
            If Graph.Tipo = 3 Then
                Variabili_Costanti.MaxValueSelGraphObj(0) = DimX
            Else
                Variabili_Costanti.MaxValueSelGraphObj(0) = DimX - Graph.Width
            End If
            Variabili_Costanti.MinValueSelGraphObj(1) = If(Variabili_Costanti.SelectView = 0, 0, Variabili_Costanti.Terminale.AreaDisponibile(1) * Variabili_Costanti.Terminale.Griglia_Y)
            If Graph.Tipo = 3 Then
                Variabili_Costanti.MaxValueSelGraphObj(1) = DimY
            Else
                Variabili_Costanti.MaxValueSelGraphObj(1) = DimY - Graph.Height
            End If

            ' Index 2 is width. Tipo 3 uses the same range as X, while other types need at least
            ' one grid step and may reach the right edge from their current X.
            Select Case Graph.Tipo
                Case 3
                    Variabili_Costanti.MinValueSelGraphObj(2) = If(Variabili_Costanti.SelectView = 0, 0, Variabili_Costanti.Terminale.AreaDisponibile(0) * Variabili_Costanti.Terminale.Griglia_X)
                    Variabili_Costanti.MaxValueSelGraphObj(2) = DimX
                Case 12 To 19, 21
                    Variabili_Costanti.MinValueSelGraphObj(2) = Variabili_Costanti.Terminale.Griglia_X
                    Variabili_Costanti.MaxValueSelGraphObj(2) = DimX - Graph.X
                Case Else
                    Variabili_Costanti.MinValueSelGraphObj(2) = Variabili_Costanti.Terminale.Griglia_X
                    Variabili_Costanti.MaxValueSelGraphObj(2) = DimX - Graph.X
            End Select

            ' Index 3 is height, with the same rules applied vertically.
            Select Case Graph.Tipo
                Case 3
                    Variabili_Costanti.MinValueSelGraphObj(3) = If(Variabili_Costanti.SelectView = 0, 0, Variabili_Costanti.Terminale.AreaDisponibile(1) * Variabili_Costanti.Terminale.Griglia_Y)
                    Variabili_Costanti.MaxValueSelGraphObj(3) = DimY
                Case 12 To 19, 21
                    Variabili_Costanti.MinValueSelGraphObj(3) = Variabili_Costanti.Terminale.Griglia_Y
                    Variabili_Costanti.MaxValueSelGraphObj(3) = DimY - Graph.Y
                Case Else
                    Variabili_Costanti.MinValueSelGraphObj(3) = Variabili_Costanti.Terminale.Griglia_Y
                    Variabili_Costanti.MaxValueSelGraphObj(3) = DimY - Graph.Y
            End Select

            With Graph
                Select Case .Tipo
                    ' Index 4 is thickness, limited to 1..15 for types 4, 6, 8 and 10, and to
                    ' 0..9999 for any other type.
                    Case 4, 6, 8, 10
                        Variabili_Costanti.MinValueSelGraphObj(4) = 1
                        Variabili_Costanti.MaxValueSelGraphObj(4) = 15
                    Case Else
                        Variabili_Costanti.MinValueSelGraphObj(4) = 0
                        Variabili_Costanti.MaxValueSelGraphObj(4) = 9999

                End Select
            End With

            ' The undo snapshot is taken just before the dialog, which reads the bounds set above.
            SalvaUndo(2, True)
            frmProprieta.ShowDialog()

            Dim Progress As Boolean = False
            ' Order must match the five fields of Risposta and the bound indices: X, Y, width,
            ' height, thickness.
            Dim TastiCampi() As ComponentFactory.Krypton.Toolkit.KryptonButton = {btnSinistraG, btnAltoG, btnLarghezzaG, btnAltezzaG, btnSpessore}
            For CntX As Integer = 0 To 4
                ' Risposta holds five 4-character numbers at offsets 0, 5, 10, 15 and 20, so it
                ' needs at least 24 characters. A non-numeric field throws and ends in the error
                ' message below.
                Dim str As String = Variabili_Costanti.Risposta.Substring(CntX * 5, 4)

                ' Clamping to the minimum runs before the maximum, so if a minimum ever exceeds
                ' its maximum, the maximum wins. Example: 0300 with bounds 8..270 becomes 270.
                If Convert.ToInt32(str) < Variabili_Costanti.MinValueSelGraphObj(CntX) Then
                    str = Variabili_Costanti.MinValueSelGraphObj(CntX).ToString
                End If

                If Convert.ToInt32(str) > Variabili_Costanti.MaxValueSelGraphObj(CntX) Then
                    str = Variabili_Costanti.MaxValueSelGraphObj(CntX).ToString
                End If

                ' Snapping happens on a monochrome display when GrigliaTools allows it for this
                ' type, on a colour display when chkInGriglia is unchecked, and on a colour
                ' display for types 14, 15 and 16. The non-short-circuit And and Or evaluate
                ' GrigliaTools(Graph.Tipo) in every case.
                If (Variabili_Costanti.Terminale.DisplayColori = False And Variabili_Costanti.GrigliaTools(Graph.Tipo) = True) _
                    Or (Variabili_Costanti.Terminale.DisplayColori = True And chkInGriglia.Checked = False) _
                        Or (Variabili_Costanti.Terminale.DisplayColori = True And (Graph.Tipo = 16 _
                                                                                    Or Graph.Tipo = 14 _
                                                                                    Or Graph.Tipo = 15)) Then
                    ' Integer division rounds down to a grid multiple. Example: 37 with Griglia_X
                    ' 8 gives 4 * 8 = 32. All minimums for these fields are grid multiples, so the
                    ' snapped value stays within the clamped range.
                    Select Case CntX
                        Case 0
                            ValSpes = (CInt(str) \ Variabili_Costanti.Terminale.Griglia_X) * Variabili_Costanti.Terminale.Griglia_X
                        Case 1
                            ValSpes = (CInt(str) \ Variabili_Costanti.Terminale.Griglia_Y) * Variabili_Costanti.Terminale.Griglia_Y
                        Case 2
                            ValSpes = (CInt(str) \ Variabili_Costanti.Terminale.Griglia_X) * Variabili_Costanti.Terminale.Griglia_X
                        Case 3
                            ValSpes = (CInt(str) \ Variabili_Costanti.Terminale.Griglia_Y) * Variabili_Costanti.Terminale.Griglia_Y
                        ' Thickness is never snapped.
                        Case 4
                            ValSpes = CInt(str)
                    End Select
                Else
                    ValSpes = CInt(str)
                End If

                ' Only the pressed button shows its new value. The other buttons keep their text.
                If TastoPremuto Is TastiCampi(CntX) Then TastoPremuto.Text = ValSpes.ToString

                Select Case CntX
                    Case 0
                        ' With NumColors 65536, a Tipo 2 object stores its position per language
                        ' in the Testo entry for SelLang instead of X and Y.
                        If Variabili_Costanti.NumColors = 65536 AndAlso Graph.Tipo = 2 Then
                            Graph.Testo(Variabili_Costanti.SelLang).X_Lang = ValSpes
                        Else
                            Graph.X = ValSpes
                        End If
                    Case 1
                        If Variabili_Costanti.NumColors = 65536 AndAlso Graph.Tipo = 2 Then
                            Graph.Testo(Variabili_Costanti.SelLang).Y_Lang = ValSpes
                        Else
                            Graph.Y = ValSpes
                        End If
                    Case 2
                        ' For Tipo 17, a width that differs from SavetxtLarghezzaG marks a size
                        ' change for the follow-up below.
                        If Graph.Tipo = 17 AndAlso CInt(Variabili_Costanti.SavetxtLarghezzaG) <> ValSpes Then 'TastoNotifica
                            Progress = True
                        End If
                        Graph.Width = ValSpes
                    Case 3
                        If Graph.Tipo = 17 AndAlso CInt(Variabili_Costanti.SavetxtAltezzaG) <> ValSpes Then 'TastoNotifica
                            Progress = True
                        End If
                        Graph.Height = ValSpes
                    Case 4
                        ' Thickness is written only while its button is visible, so a hidden
                        ' button leaves Spessore untouched.
                        If btnSpessore.Visible = True Then
                            Graph.Spessore = ValSpes
                        End If
                End Select
            Next

            ' The size follow-up is skipped while FlgOnLoad is set.
            If Variabili_Costanti.FlgOnLoad = False Then
                ' Runs only for Tipo 17 when width or height actually changed.
                If Graph.Tipo = 17 AndAlso Progress = True Then
                    ControllaVariazioneDimensioneTasto()
                    If Variabili_Costanti.NumColors = 65536 Then
                        Variabili_Costanti.FlgNotSave = True
                        ' FlgNotSave stays True only while frmMacroPulsante is open.
                        frmMacroPulsante.ShowDialog()
                        Variabili_Costanti.FlgNotSave = False
                    End If
                End If
            End If

            ' Redraws before the closing undo snapshot, then returns focus to the button that was
            ' pressed.
            Call AggiornaGrafica()
            SalvaUndo(2, False)
            TastoPremuto.Focus()
        Catch ex As Exception
            ' Any failure, including a bad number in Risposta, is shown with the title from entry
            ' 112 of the language resources. In that case the closing SalvaUndo call is not made.
            MessageBox.Show(ex.Message, Variabili_Costanti.ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#Region "Bottoni Group Casella Strumenti"
    ''' <summary>
    ''' The six toolbox buttons act as one exclusive group: each checks itself, unchecks the other
    ''' five, brings its own panel to the front, then refreshes the group texts.
    ''' </summary>
    Sub btnSpecVarFB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecVarFB.Click
        btnSpecVarFB.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        btnSpecVarPagina.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecDebugger.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecCaratteriSpeciali.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecTrova.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecStrumenti.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked

        PanelVarFB.BringToFront()
        AggiornaTestiGroupCasellaStrumenti()
    End Sub
    ''' <summary>
    ''' Shows PanelVarPagina.
    ''' </summary>
    Private Sub btnSpecVarPagina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecVarPagina.Click
        btnSpecVarFB.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecVarPagina.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        btnSpecDebugger.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecCaratteriSpeciali.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecTrova.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecStrumenti.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked

        PanelVarPagina.BringToFront()
        AggiornaTestiGroupCasellaStrumenti()
    End Sub
    ''' <summary>
    ''' Shows PanelDebugger.
    ''' </summary>
    Sub btnSpecDebugger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecDebugger.Click
        btnSpecVarFB.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecVarPagina.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecDebugger.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        btnSpecCaratteriSpeciali.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecTrova.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecStrumenti.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked

        PanelDebugger.BringToFront()
        AggiornaTestiGroupCasellaStrumenti()
    End Sub
    ''' <summary>
    ''' Shows the lwCaratteriSpeciali list instead of a panel.
    ''' </summary>
    Private Sub btnSpecCaratteriSpeciali_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecCaratteriSpeciali.Click
        btnSpecVarFB.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecVarPagina.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecDebugger.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecCaratteriSpeciali.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        btnSpecTrova.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecStrumenti.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked

        lwCaratteriSpeciali.BringToFront()
        AggiornaTestiGroupCasellaStrumenti()
    End Sub
    ''' <summary>
    ''' Shows PanelTrova.
    ''' </summary>
    Sub btnSpecTrova_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecTrova.Click
        btnSpecVarFB.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecVarPagina.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecDebugger.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecCaratteriSpeciali.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecTrova.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        btnSpecStrumenti.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked

        PanelTrova.BringToFront()
        AggiornaTestiGroupCasellaStrumenti()
    End Sub
    ''' <summary>
    ''' Shows PanelStrumenti.
    ''' </summary>
    Sub btnSpecStrumenti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecStrumenti.Click
        btnSpecVarFB.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecVarPagina.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecDebugger.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecCaratteriSpeciali.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecTrova.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        btnSpecStrumenti.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked

        PanelStrumenti.BringToFront()
        AggiornaTestiGroupCasellaStrumenti()
    End Sub
#End Region

End Class
