' Handles the alarm editor and the zoom and alignment tools of the main window. CaricaAllarme
' renders alarm IdAlr. On text terminals it forces the alarm string to exactly NumCols*NumRows
' characters with a fixed prefix and paints one label per row onto the display panel's background
' bitmap; otherwise it redraws the graphics. Allineamento rewrites one row of that string, or of
' the page text, and then calls CaricaAllarme or CaricaPagina to repaint. AllineamentoGrafico
' moves the selected graphic objects against the first one selected, and both handlers call
' SalvaUndo(2, True) before editing and SalvaUndo(2, False) after. With Option Compare Text,
' string = and Select Case comparisons here ignore case.
Option Compare Text



Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "DICHIARAZIONI VARIABILI"

#End Region


#Region "PROCEDURE PER VISUALIZZAZIONE ED EDITING ALLARME"
    ''' <summary>
    ''' Rebuilds the display of the current alarm IdAlr in language SelLang, then refreshes the
    ''' status label, link grid, macros and cursor. Any exception is shown in a message box instead
    ''' of being propagated.
    ''' </summary>
    Public Sub CaricaAllarme()
        Try
            Dim ListGraphItem As New List(Of GraphItem)

            ListGraphItem.Clear()

            ' The zoom is refreshed before drawing so the labels and bitmap below use the current
            ' scale.
            AggiornaZoom()


            ' Text terminals show the alarm as a character grid held in one flat string of NumRows
            ' rows of NumCols characters each.
            If Terminale.Display.ToUpper = "TEXT" Then

                ' The row 0 prefix is 11 characters on ARM and 7 otherwise. Allineamento relies on
                ' these same lengths to skip the prefix, so the two places must stay in step.
                If Terminale.Microprocessore.Contains("ARM") Then
                    If Not AllarmeText(IdAlr).Testo(SelLang).Substring(0, 11) = "Alr:***/***" Then AllarmeText(IdAlr).Testo(SelLang) = "Alr:***/***" + AllarmeText(IdAlr).Testo(SelLang).Substring(11)
                Else
                    If Not AllarmeText(IdAlr).Testo(SelLang).Substring(0, 7) = "***/***" Then AllarmeText(IdAlr).Testo(SelLang) = "***/***" + AllarmeText(IdAlr).Testo(SelLang).Substring(7)
                End If

                ' Pads short text and truncates long text so the length is exactly
                ' NumCols*NumRows. For example, 20 columns by 4 rows gives 80 characters, so the
                ' Substring calls below never run past the end.
                If AllarmeText(IdAlr).Testo(SelLang).Length < Terminale.NumCols * Terminale.NumRows Then AllarmeText(IdAlr).Testo(SelLang) = AllarmeText(IdAlr).Testo(SelLang).PadRight(Terminale.NumCols * Terminale.NumRows, " "c)

                If AllarmeText(IdAlr).Testo(SelLang).Length > Terminale.NumCols * Terminale.NumRows Then
                    AllarmeText(IdAlr).Testo(SelLang) = AllarmeText(IdAlr).Testo(SelLang).Substring(0, Terminale.NumCols * Terminale.NumRows)
                End If

                ' Row intR is the slice starting at intR*NumCols. With 20 columns, row 2 is
                ' characters 40 to 59.
                For intR As Integer = 0 To Terminale.NumRows - 1
                    Dim CurrentLabel = New ColorLabel(AllarmeText(IdAlr).Testo(SelLang).Substring(intR * Terminale.NumCols, Terminale.NumCols))
                    CurrentLabel.Flg_Text = True
                    ' Rows are stacked using the height of lblCursorePagine, presumably so the
                    ' labels line up with the cursor's row pitch.
                    CurrentLabel.Location = New Point(0, intR * lblCursorePagine.Height + 1)
                    CurrentLabel.ForeColor = My.Settings.ForeAllarmi
                    CurrentLabel.BackColor = My.Settings.BackAllarmi
                    ListGraphItem.Add(CurrentLabel)
                Next

                ' The bitmap stays on as the panel background, so only the Graphics is disposed;
                ' the previous background bitmap is released once replaced.
                Dim bm As New Bitmap(DisplayPagine.Width, DisplayPagine.Height)
                Dim gx As Graphics = Graphics.FromImage(bm)

                ' Antialiasing and smoothing are turned off so the character cells are drawn
                ' pixel-exact.
                gx.SmoothingMode = Drawing2D.SmoothingMode.None
                gx.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor

                For Each GraphElement In ListGraphItem
                    GraphElement.Draw(gx)
                Next

                ' The panel back colour matches the alarm background, so areas the bitmap does not
                ' cover look the same.
                DisplayPagine.BackColor = My.Settings.BackAllarmi
                Dim OldImage As Image = DisplayPagine.BackgroundImage
                DisplayPagine.BackgroundImage = bm
                If OldImage IsNot Nothing Then OldImage.Dispose()

                gx.Dispose()

                ' In text mode the cursor is one character cell.
                CursoreDisplay.DimRow = 1
                CursoreDisplay.DimCol = 1

            Else

                ' In graphic mode the object selection is emptied before redrawing, so no stale
                ' selection refers to another alarm's objects.
                Array.Resize(OggettiSelezionati, 0)
                SelObj = Nothing
                AggiornaGrafica()
            End If

            lblPassword.Visible = True
            lblPassword.Image = My.Resources.Info16
            ' The label shows which data word and bit drive this alarm; see TrovaBitAllarme.
            lblPassword.Text = TrovaBitAllarme()

            ' Alarms have no page links, so the link grid is emptied.
            dgvLinkPagina.Rows.Clear()

            AggiornaMacroPagina()

            AggiornaPosizioneCursore()

            ' The scrollbars and status strip are brought to the front again because the panel has
            ' just been redrawn.
            VScrollPagine.BringToFront()
            HScrollPagine.BringToFront()
            StatusStripPagine.BringToFront()

            FlgFocus = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Builds a text such as "&lt;label&gt; 37 = DATA&lt;sep&gt;08 - Bit 05". The word number is a
    ''' terminal-dependent base offset plus IdAlr \ 16, and the bit is IdAlr Mod 16.
    ''' </summary>
    Public Function TrovaBitAllarme() As String
        Dim aReturn As String

        ' The alarm number is padded on the left to 3 characters so the labels line up.
        aReturn = (ResourcesLang(16) + IdAlr.ToString.PadLeft(3, " "c)) & " = DATA" & Separatore

        Dim OffsetBit As Integer = 6

        ' The checks run in order and the first match wins. A Versione_D or Micro36109 terminal
        ' gets 5 even if it is also ARM or CanOpen.
        If Terminale.Versione_D Or Terminale.Micro36109 Then
            OffsetBit = 5
        ElseIf Terminale.Microprocessore.Contains("ARM") Then
            OffsetBit = 8
        ElseIf Terminale.CanOpen Then
            OffsetBit = 7
        Else
            OffsetBit = 6
        End If

        ' Worked example for IdAlr = 37 with offset 6: word 6 + 37\16 = 8, shown as "08", and bit
        ' 37 Mod 16 = 5, shown as "05".
        aReturn &= (OffsetBit + (IdAlr \ 16)).ToString.PadLeft(2, "0"c) & " - Bit " & (IdAlr Mod 16).ToString.PadLeft(2, "0"c)

        Return aReturn
    End Function

    ''' <summary>
    ''' Returns True when the current alarm is one of the protected ones. This applies in alarm view
    ''' (SelectView = 1), on a PLC terminal whose ladder is not interpreted, and when IdAlr &lt;= 3.
    ''' If FlgMessage is set, the user is also warned.
    ''' </summary>
    Public Function ControllaAllarmiFissi(ByVal FlgMessage As Boolean) As Boolean
        Dim aReturn As Boolean

        If SelectView = 1 AndAlso Terminale.Plc AndAlso Not Terminale.LadderInterpretato Then

            If IdAlr <= 3 Then
                If FlgMessage Then MessageBox.Show(ResourcesLang(894), ResourcesLang(16) & " : " & IdAlr, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                aReturn = True
            End If
        End If

        Return aReturn
    End Function

#End Region

#Region "CONTROLLO ZOOM "

    ''' <summary>
    ''' Restores the window from the tray. The balloon shows the terminal name and file name, or the
    ''' product name and current time when no terminal name or file name is set.
    ''' </summary>
    Private Sub NotifyIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon.Click

        If Terminale Is Nothing OrElse Terminale.Nome = String.Empty Then
            NotifyIcon.BalloonTipTitle = Application.ProductName
            NotifyIcon.BalloonTipText = Now.ToString
        Else
            NotifyIcon.BalloonTipTitle = Terminale.Nome
            NotifyIcon.BalloonTipText = If(FileName = String.Empty, Now.ToString, FileName)
        End If

        ' The balloon timeout is 1000 ms.
        NotifyIcon.ShowBalloonTip(1000)

        Me.Visible = True
        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Moving the combo index raises tscZoom_SelectedIndexChanged, which applies the new zoom. At
    ''' the last entry nothing changes.
    ''' </summary>
    Private Sub tsbZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomIn.Click

        If tscZoom.SelectedIndex < tscZoom.Items.Count - 1 Then tscZoom.SelectedIndex += 1

        FlgFocus = True

    End Sub

    Private Sub tsbZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoomOut.Click

        ' At the first entry the index stays at 0 and no zoom change is raised.
        If tscZoom.SelectedIndex > 0 Then tscZoom.SelectedIndex -= 1

        FlgFocus = True
    End Sub

    ''' <summary>
    ''' Turns the combo text into a scale factor and repaints the active editor.
    ''' </summary>
    Private Sub tscZoom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscZoom.SelectedIndexChanged

        ' The entry text carries a percent sign. For example, "150%" becomes 150 / 100 = 1.5.
        nZoom = CInt(tscZoom.Text.Replace("%", "")) / 100

        ' While the form is loading, only nZoom is set; no redraw and no saved index.
        If Not FlgOnLoad Then

            ' Views 2 and 3 are the ladder editor. Its zoom index is stored in the user settings,
            ' while the page zoom index is only kept in ZoomPagine.
            If SelectView = 2 Or SelectView = 3 Then

                PulisciAggiornaProgettoLadder()

                ZoomPlc = tscZoom.SelectedIndex

                My.Settings.ZoomPlc = ZoomPlc
                My.Settings.Save()

            Else

                AggiornaDisplay()

                ZoomPagine = tscZoom.SelectedIndex

            End If

        End If

    End Sub

#End Region

#Region "ROUTINE DI ALLINEAMMENTO E CENTRATURA TESTI E GRAFICO IN PAGINA"

    ''' <summary>
    ''' Left-aligns, centres or right-aligns the text of the cursor row. This works on the page text
    ''' in view 0 and the alarm text in view 1. The sender's Name chooses the mode.
    ''' </summary>
    Private Sub Allineamento(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAllineaSx.Click, _
                                                                                                  tsbAllineaCentro.Click, _
                                                                                                  tsbAllineaDx.Click
        Dim strUpd As String = String.Empty
        Dim StrRiga As String = String.Empty
        Dim intSpazi As Integer = 0

        ' The edit is refused when editing is not active or the alarm is one of the protected
        ' ones. In both cases no undo step has been opened yet.
        If Not ModificheAttive(True) Then Exit Sub

        If ControllaAllarmiFissi(True) Then Exit Sub

        ' Opens an undo step before the text changes. It is closed with SalvaUndo(2, False) on the
        ' paths that finish the edit.
        SalvaUndo(2, True)

        If SelectView = 0 Then

            ' A page row holding any variable cannot be realigned, because moving its text would
            ' move it away from the variable's position. The undo step is closed before leaving.
            For Each curRiga In PaginaText(IdPag).Variabili
                If curRiga.Riga = CursoreDisplay.Row Then
                    MessageBox.Show(ResourcesLang(338), ResourcesLang(100), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    SalvaUndo(2, False)
                    Exit Sub
                End If
            Next

            ' The row is trimmed on both sides and intSpazi counts the spaces to redistribute.
            ' Spaces inside the text are kept.
            strUpd = PaginaText(IdPag).Testo(SelLang).Substring(CursoreDisplay.Row * Terminale.NumCols, Terminale.NumCols).Trim
            intSpazi = Terminale.NumCols - strUpd.Length

        ElseIf SelectView = 1 Then

            ' On alarm row 0 the fixed prefix is left out, so only the NumCols - prefix characters
            ' after it are realigned.
            If SelectView = 1 And CursoreDisplay.Row = 0 Then
                Dim LenPrefisso As Integer = If(Terminale.Microprocessore.Contains("ARM"), 11, 7)
                strUpd = AllarmeText(IdAlr).Testo(SelLang).Substring(LenPrefisso, Terminale.NumCols - LenPrefisso).Trim
                intSpazi = Terminale.NumCols - LenPrefisso - strUpd.Length
            Else
                strUpd = AllarmeText(IdAlr).Testo(SelLang).Substring(CursoreDisplay.Row * Terminale.NumCols, Terminale.NumCols).Trim
                intSpazi = Terminale.NumCols - strUpd.Length
            End If


        Else
            Exit Sub

        End If

        ' The sender must be one of the three ToolStripButtons this method handles, since the cast
        ' assumes it.
        Dim obj As ToolStripButton = CType(sender, ToolStripButton)
        Select Case obj.Name
            Case "tsbAllineaSx"
                StrRiga = strUpd + StrDup(intSpazi, " ")
            Case "tsbAllineaCentro"
                ' Centring puts the smaller half of the spaces on the left. For example, 3
                ' characters in 20 columns leave 17 spaces: 8 go before and 9 after.
                StrRiga = StrDup(intSpazi \ 2, " ") + strUpd + StrDup((intSpazi - (intSpazi \ 2)), " ")
            Case "tsbAllineaDx"
                StrRiga = StrDup(intSpazi, " ") + strUpd
        End Select

        ' The new row is spliced back between the text before it and the text after it. Row 0 and
        ' the last row have only one neighbour.
        If SelectView = 1 Then

            ' On row 0 the prefix is written again in front of the shorter realigned text, so the
            ' row is NumCols characters long once more.
            If CursoreDisplay.Row = 0 Then
                If Terminale.Microprocessore.Contains("ARM") Then
                    AllarmeText(IdAlr).Testo(SelLang) = "Alr:***/***" + StrRiga + AllarmeText(IdAlr).Testo(SelLang).Substring(Terminale.NumCols)
                Else
                    AllarmeText(IdAlr).Testo(SelLang) = "***/***" + StrRiga + AllarmeText(IdAlr).Testo(SelLang).Substring(Terminale.NumCols)
                End If

            ElseIf CursoreDisplay.Row = Terminale.NumRows - 1 Then
                AllarmeText(IdAlr).Testo(SelLang) = AllarmeText(IdAlr).Testo(SelLang).Substring(0, CursoreDisplay.Row * Terminale.NumCols) + StrRiga
            Else
                AllarmeText(IdAlr).Testo(SelLang) = AllarmeText(IdAlr).Testo(SelLang).Substring(0, CursoreDisplay.Row * Terminale.NumCols) + StrRiga + AllarmeText(IdAlr).Testo(SelLang).Substring((CursoreDisplay.Row + 1) * Terminale.NumCols)
            End If

            ' Repaints the alarm from the updated string. CaricaAllarme also re-normalises its
            ' length and prefix.
            CaricaAllarme()

        Else

            ' Same splice for page text, where row 0 has no prefix.
            If CursoreDisplay.Row = 0 Then
                PaginaText(IdPag).Testo(SelLang) = StrRiga + PaginaText(IdPag).Testo(SelLang).Substring(Terminale.NumCols)
            ElseIf CursoreDisplay.Row = Terminale.NumRows - 1 Then
                PaginaText(IdPag).Testo(SelLang) = PaginaText(IdPag).Testo(SelLang).Substring(0, CursoreDisplay.Row * Terminale.NumCols) + StrRiga
            Else
                PaginaText(IdPag).Testo(SelLang) = PaginaText(IdPag).Testo(SelLang).Substring(0, CursoreDisplay.Row * Terminale.NumCols) + StrRiga + PaginaText(IdPag).Testo(SelLang).Substring((CursoreDisplay.Row + 1) * Terminale.NumCols)
            End If

            CaricaPagina()

        End If

        ' Closes the undo step opened above.
        SalvaUndo(2, False)

    End Sub

    ''' <summary>
    ''' Aligns every selected graphic object after the first one to the first selected object. The
    ''' six buttons give left, horizontal centre, right, top, vertical centre and bottom. Box
    ''' objects (Scatola) store two corners in X/Y and Width/Height; other objects store a position
    ''' and a size.
    ''' </summary>
    Private Sub AllineamentoGrafico(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAllineaGraficoSX.Click, _
                                                                                                         tsbAllineaGraficoVERT.Click, _
                                                                                                         tsbAllineaGraficoDX.Click, _
                                                                                                         tsbAllineaGraficoSU.Click, _
                                                                                                         tsbAllineaGraficoORIZ.Click, _
                                                                                                         tsbAllineaGraficoGIU.Click
        Dim ObjNew As StrutturaOggetto
        Dim obj As ToolStripButton = CType(sender, ToolStripButton)

        ' One undo step covers all the objects moved in this call.
        SalvaUndo(2, True)

        ' The loop starts at 1 because OggettiSelezionati(0) is the reference object and is never
        ' moved.
        For ido = 1 To OggettiSelezionati.Count - 1

			' Button spec 0 (Pagine) checked means the page graphics are edited; unchecked means the
			' graphics of alarm IdAlr.
			Dim objMain As StrutturaOggetto = If(GroupDisplay.ButtonSpecs(0).Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked, _
											  PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0)), _
											  AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(0)))

			ObjNew = If(GroupDisplay.ButtonSpecs(0).Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked, _
						PaginaGraph(IdPag).Oggetto(OggettiSelezionati(ido)), _
						AllarmeGraph(IdAlr).Oggetto(OggettiSelezionati(ido)))


			' The allowed area is the full display on pages, and on alarms the available grid area
			' times the grid step.
			Dim MaxXDisp = If(GroupDisplay.ButtonSpecs(0).Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked, Terminale.XMax, Terminale.AreaDisponibile(2) * Terminale.Griglia_X)
            Dim MaxYDisp = If(GroupDisplay.ButtonSpecs(0).Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked, Terminale.YMax, Terminale.AreaDisponibile(3) * Terminale.Griglia_Y)

            Dim NewX As Integer
            Dim NewY As Integer

            ' For a box, the reference's left and top edges are the smaller corner coordinates and
            ' its size is the corner difference. For other objects the stored values are used
            ' directly.
            Dim PosX = If(objMain.Tipo = Tools.Scatola, Math.Min(objMain.X, objMain.Width), objMain.X)
            Dim PosY = If(objMain.Tipo = Tools.Scatola, Math.Min(objMain.Y, objMain.Height), objMain.Y)

            Dim W = If(objMain.Tipo = Tools.Scatola, Math.Abs(objMain.X - objMain.Width), objMain.Width)
            Dim H = If(objMain.Tipo = Tools.Scatola, Math.Abs(objMain.Y - objMain.Height), objMain.Height)

            ' A trial far edge (right or bottom) is computed first for the bounds check. Only that
            ' coordinate changes; the other keeps the object's current value.
            Select Case obj.Name
                Case "tsbAllineaGraficoSX"
                    NewX = If(ObjNew.Tipo = Tools.Scatola, PosX + Math.Abs(ObjNew.Width - ObjNew.X), PosX + ObjNew.Width)
                    NewY = ObjNew.Y
                Case "tsbAllineaGraficoVERT"
                    ' The trial right edge after centring is the reference centre plus half the
                    ' object's width. For example, PosX 10, W 100 and width 40 give 10 + 50 + 20 =
                    ' 80.
                    NewX = If(ObjNew.Tipo = Tools.Scatola, PosX + (W \ 2) + Math.Abs(ObjNew.Width - ObjNew.X) \ 2, PosX + (W \ 2) + (ObjNew.Width \ 2))
                    NewY = ObjNew.Y
                Case "tsbAllineaGraficoDX"
                    NewX = PosX + W
                    NewY = ObjNew.Y
                Case "tsbAllineaGraficoSU"
                    NewX = ObjNew.X
                    NewY = If(ObjNew.Tipo = Tools.Scatola, PosY + Math.Abs(ObjNew.Height - ObjNew.Y), PosY + ObjNew.Height)
                Case "tsbAllineaGraficoORIZ"
                    NewX = ObjNew.X
                    NewY = If(ObjNew.Tipo = Tools.Scatola, PosY + (H \ 2) + Math.Abs(ObjNew.Height - ObjNew.Y) \ 2, PosY + (H \ 2) + (ObjNew.Height \ 2))
                Case "tsbAllineaGraficoGIU"
                    NewX = ObjNew.X
                    NewY = PosY + H
            End Select

            ' An object whose new far edge would pass the display limit is reported and left where
            ' it is. The other objects are still processed.
            If NewX > MaxXDisp Or NewY > MaxYDisp Then
                MessageBox.Show(ResourcesLang(572) + " [ " & ObjNew.IdObj & " : " + NomiTools(ObjNew.Tipo) + " ] " + ControlChars.CrLf + ControlChars.CrLf + _
                                "Obj X : " + NewX.ToString + " >> Max X : " + MaxXDisp.ToString + ControlChars.CrLf + _
                                "Obj Y : " + NewY.ToString + " >> Max Y : " + MaxYDisp.ToString, _
                                ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else

                Select Case obj.Name
                    Case "tsbAllineaGraficoSX"
                        ' A box keeps its corner order and its size. Only the smaller X corner
                        ' moves onto PosX.
                        If ObjNew.Tipo = Tools.Scatola Then
                            ' Worked example: X=30, Width=70, PosX=10 gives X=10 and Width=50, so
                            ' the box is still 40 wide.
                            If ObjNew.X < ObjNew.Width Then
                                ObjNew.Width = PosX + (ObjNew.Width - ObjNew.X)
                                ObjNew.X = PosX
                            Else
                                ' When the corners are stored the other way round, Width holds the
                                ' left edge. It is the value set to PosX, and X keeps the same
                                ' distance from it.
                                ObjNew.X = PosX + (ObjNew.X - ObjNew.Width)
                                ObjNew.Width = PosX
                            End If
                        Else
                            ' At 65536 colours a text object's position is stored per language in
                            ' X_Lang and Y_Lang, so only the current language's position is
                            ' changed.
                            If ObjNew.Tipo = Tools.Testo AndAlso NumColors = 65536 Then
                                ObjNew.Testo(SelLang).X_Lang = PosX
                            Else
                                ObjNew.X = PosX
                            End If
                        End If

                    Case "tsbAllineaGraficoVERT", "tsbAllineaGraficoDX"

                        Dim CenterX As Integer
                        ' For centring, the new left edge is the reference centre minus half the
                        ' object's width. For right alignment, it is the reference right edge
                        ' minus the object's width. With PosX 10, W 100 and width 40 this gives
                        ' 40, or 70 for right alignment.
                        If obj.Name = "tsbAllineaGraficoVERT" Then
                            If ObjNew.Tipo = Tools.Scatola Then
                                CenterX = PosX + (W \ 2) - (Math.Abs(ObjNew.X - ObjNew.Width) \ 2)
                            Else
                                CenterX = PosX + (W \ 2) - (ObjNew.Width \ 2)
                            End If

                        Else
                            If ObjNew.Tipo = Tools.Scatola Then
                                CenterX = PosX + W - Math.Abs(ObjNew.X - ObjNew.Width)
                            Else
                                CenterX = PosX + W - ObjNew.Width
                            End If

                        End If

                        ' A negative left edge means the object is wider than the space to the
                        ' reference's left. It is reported and not moved.
                        If CenterX < 0 Then
                            MessageBox.Show(ResourcesLang(572) + " [ " & ObjNew.IdObj & " : " + NomiTools(ObjNew.Tipo) + " ] " + ControlChars.CrLf + ControlChars.CrLf + _
                                            "Obj X : " + CenterX.ToString + " !", _
                                            ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        Else

                            If ObjNew.Tipo = Tools.Scatola Then
                                If ObjNew.X < ObjNew.Width Then
                                    ObjNew.Width = CenterX + (ObjNew.Width - ObjNew.X)
                                    ObjNew.X = CenterX
                                Else
                                    ObjNew.X = CenterX + (ObjNew.X - ObjNew.Width)
                                    ObjNew.Width = CenterX
                                End If
                            Else
                                If ObjNew.Tipo = Tools.Testo AndAlso NumColors = 65536 Then
                                    ObjNew.Testo(SelLang).X_Lang = CenterX
                                Else
                                    ObjNew.X = CenterX
                                End If
                            End If

                        End If

                    ' Top alignment mirrors the left case, working on Y and Height.
                    Case "tsbAllineaGraficoSU"
                        If ObjNew.Tipo = Tools.Scatola Then
                            If ObjNew.Y < ObjNew.Height Then
                                ObjNew.Height = PosY + (ObjNew.Height - ObjNew.Y)
                                ObjNew.Y = PosY
                            Else
                                ObjNew.Y = PosY + (ObjNew.Y - ObjNew.Height)
                                ObjNew.Height = PosY
                            End If
                        Else
                            If ObjNew.Tipo = Tools.Testo AndAlso NumColors = 65536 Then
                                ObjNew.Testo(SelLang).Y_Lang = PosY
                            Else
                                ObjNew.Y = PosY
                            End If
                        End If

                    ' ORIZ centres on the vertical axis and GIU aligns bottom edges, mirroring the
                    ' X cases above.
                    Case "tsbAllineaGraficoORIZ", "tsbAllineaGraficoGIU"

                        Dim CenterY As Integer
                        If obj.Name = "tsbAllineaGraficoORIZ" Then
                            If ObjNew.Tipo = Tools.Scatola Then
                                CenterY = PosY + (H \ 2) - (Math.Abs(ObjNew.Y - ObjNew.Height) \ 2)
                            Else
                                CenterY = PosY + (H \ 2) - (ObjNew.Height \ 2)
                            End If

                        Else
                            If ObjNew.Tipo = Tools.Scatola Then
                                CenterY = PosY + H - Math.Abs(ObjNew.Y - ObjNew.Height)
                            Else
                                CenterY = PosY + H - ObjNew.Height
                            End If

                        End If

                        ' A negative top edge is reported and the object is not moved.
                        If CenterY < 0 Then
                            MessageBox.Show(ResourcesLang(572) + " [ " & ObjNew.IdObj & " : " + NomiTools(ObjNew.Tipo) + " ] " + ControlChars.CrLf + ControlChars.CrLf + _
                                            "Obj Y : " + CenterY.ToString + " !", _
                                            ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        Else

                            If ObjNew.Tipo = Tools.Scatola Then
                                If ObjNew.Y < ObjNew.Height Then
                                    ObjNew.Height = CenterY + (ObjNew.Height - ObjNew.Y)
                                    ObjNew.Y = CenterY
                                Else
                                    ObjNew.Y = CenterY + (ObjNew.Y - ObjNew.Height)
                                    ObjNew.Height = CenterY
                                End If
                            Else
                                If ObjNew.Tipo = Tools.Testo AndAlso NumColors = 65536 Then
                                    ObjNew.Testo(SelLang).Y_Lang = CenterY
                                Else
                                    ObjNew.Y = CenterY
                                End If
                            End If

                        End If

                End Select

            End If

        Next

        ' A single redraw after the loop shows all the moved objects.
        AggiornaGrafica()

        ' Closes the undo step opened at the start of this handler.
        SalvaUndo(2, False)

    End Sub

#End Region

End Class
