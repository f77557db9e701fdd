' Edits the name, attribute flags, bell position and colours of one page record (ImgBackRichiesta
' = 0) or one alarm record, in either the text or the graphic display variant. On load, the
' captions are set first. CaricaOpzioniPagina then copies the record selected by IdPag or IdAlr
' into the controls and sizes the form, and it ends by calling ViewColor for the colour section.
' OK rejects an empty name, then writes the controls back between two SalvaUndo calls. The colour
' buttons share the ColorSelect and FlgOK globals with the colour pickers, and Option Compare Text
' makes the = string tests case-insensitive.
Option Compare Text

Public Class frmOpzioniPagina

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    ' An empty name shows an error and leaves the dialog open, so nothing is written and no undo
    ' step is recorded.
    If txtNomePagina.Text = String.Empty Then
      MessageBox.Show(ResourcesLang(496), ResourcesLang(378), MessageBoxButtons.OK, MessageBoxIcon.Error)
    Else
      ' SalvaUndo(2, True) runs before the write and SalvaUndo(2, False) after it, so any new
      ' write must stay between the two calls.
      Call SalvaUndo(2, True)
      Call SalvaOpzioniPagina()
      Call SalvaUndo(2, False)
      Me.Close()
      ' The selection tree is refreshed after closing, so it picks up the name just saved.
      MDIMain.AggiornaAlberoSelezione(True)
    End If

  End Sub

  Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
    Me.Close()
  End Sub

  Private Sub frmOpzioniPagina_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.F11 'ATTIVAZIONE HELP IN LINEA
        Try
          ' A failure to open the help file is shown in a message box instead of propagating out
          ' of the key handler.
          Help.ShowHelp(Me, NomeFileHelp, HelpNavigator.Topic, "PageOptions.htm")
        Catch ex As Exception
          MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Select
  End Sub

  Private Sub frmOpzioniPagina_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Captions must be set before CaricaOpzioniPagina, whose layout and ViewColor step then decide
    ' the final control positions and form height.
    Call AggiornaTestiOpzioniPagina()
    Call CaricaOpzioniPagina()
    Me.Icon = SceltaIconaForm()

    picSfondo.Image = ImageListBackground.Images(ImgBackRichiesta)
    ' The name box is disabled whenever MDIMain.ControllaAllarmiFissi(False) returns True.
    txtNomePagina.Enabled = Not MDIMain.ControllaAllarmiFissi(False)

    Me.CenterToScreen()
  End Sub


  Private Sub AggiornaTestiOpzioniPagina()

    Me.Text = ResourcesLang(92)
    ' Each caption chooses between two resource strings: the first when editing a page, the second
    ' when editing an alarm.
    lblNomePagina.Text = If(ImgBackRichiesta = 0, ResourcesLang(378), ResourcesLang(379))
    btnAnnulla.Text = ResourcesLang(10)
    chkPassword.Text = ResourcesLang(371)
    chkForzaLed.Text = ResourcesLang(372)
    chkEditorVar.Text = ResourcesLang(373)
    chkAggiornaVar.Text = ResourcesLang(374)
    GroupBoxAttributi.Text = If(ImgBackRichiesta = 0, ResourcesLang(94), ResourcesLang(95))
    GroupBoxCampanella.Text = ResourcesLang(688)
    rbAltoSX.Text = ResourcesLang(689)
    rbAltoDX.Text = ResourcesLang(690)
    rbBassoSX.Text = ResourcesLang(691)
    rbBassoDX.Text = ResourcesLang(692)
    btnCopiaColori.Text = If(ImgBackRichiesta = 0, ResourcesLang(908), ResourcesLang(909))
  End Sub
  Private Sub SalvaOpzioniPagina()
    ' Nc is a bit mask stored as a decimal string: 1 password, 2 force LED, 4 variable editor, 8
    ' variable update, and bits 16/32 encode the bell corner on graphic pages. For example,
    ' password plus editor with the bell at bottom-left gives 1+4+32 = 37, saved as "37".
    Dim Nc As Integer = 0

    'ATTRIBUTI PER UNA PAGINA DIGITALE
    If ImgBackRichiesta = 0 Then
      If chkPassword.Checked = True Then Nc += 1
      If chkForzaLed.Checked = True Then Nc += 2
      If chkEditorVar.Checked = True Then Nc += 4
      If chkAggiornaVar.Checked = True Then Nc += 8

      ' Text pages keep only a name and the attribute mask, with no bell corner and no colours.
      If Terminale.Display = "TEXT" Then
        PaginaText(IdPag).NomePagina = txtNomePagina.Text
        PaginaText(IdPag).Attributi = Nc.ToString
      Else

        ' Top-left adds nothing, so bits 16 and 32 stay clear. The other corners give 1, 2 or 3
        ' times 16, which CaricaOpzioniPagina decodes with (Nc And 48) \ 16.
        If rbAltoDX.Checked = True Then
          Nc += 16
        ElseIf rbBassoSX.Checked = True Then
          Nc += 32
        ElseIf rbBassoDX.Checked = True Then
          Nc += 48
        End If

        PaginaGraph(IdPag).NomePagina = txtNomePagina.Text
        PaginaGraph(IdPag).Attributi = Nc.ToString

        ' Colours are written only on colour displays; otherwise the record keeps the colours it
        ' already had. The text-colour label feeds ColoreEditorVar for pages.
        If Terminale.DisplayColori = True Then
          PaginaGraph(IdPag).ColoreSfondo = lblColoreSfondo.BackColor
          PaginaGraph(IdPag).ColoreEditorVar = lblColoreScritta.BackColor
          PaginaGraph(IdPag).ColoreGriglia = lblColoreGriglia.BackColor
        End If

      End If
      'ATTRIBUTI PER UN ALLARME DIGITALE
    Else
      ' Alarms carry no attribute mask: only the name, plus five colours on colour graphic
      ' displays.
      If Terminale.Display = "TEXT" Then
        AllarmeText(IdAlr).NomeAllarme = txtNomePagina.Text
      Else
        AllarmeGraph(IdAlr).NomeAllarme = txtNomePagina.Text

        If Terminale.DisplayColori = True Then
          AllarmeGraph(IdAlr).ColoreSfondo = lblColoreSfondo.BackColor
          AllarmeGraph(IdAlr).ColoreGriglia = lblColoreGriglia.BackColor
          AllarmeGraph(IdAlr).ColoreScritta = lblColoreScritta.BackColor
          AllarmeGraph(IdAlr).ColoreCornice = lblColoreCornice.BackColor
          AllarmeGraph(IdAlr).ColoreSfondoScritta = lblSfondoScritta.BackColor
        End If
      End If
    End If
  End Sub

  Private Sub CaricaOpzioniPagina()

    If VERSIONE_PROGRAMMA = 1 Then
      ' The loop variable is typed KryptonCheckBox, so every control in the attribute panel must
      ' be a KryptonCheckBox or the cast fails.
      For Each CkBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox In GroupBoxAttributi.Panel.Controls
        CkBox.Checked = False
        CkBox.Enabled = False
      Next
      ' With VERSIONE_PROGRAMMA = 1 the whole attribute group is hidden, and the name row moves up
      ' to fill the space.
      GroupBoxAttributi.Visible = False
      btnAnnulla.Top = 145
      btnOK.Top = 145
      btnCopiaColori.Top = 145
      Me.Height = 230
      lblNomePagina.Top = 60
      txtNomePagina.Top = lblNomePagina.Top
    Else
      For Each CkBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox In GroupBoxAttributi.Panel.Controls
        CkBox.Checked = False
        ' Attribute check boxes are shown and enabled only for pages; for alarms they stay cleared
        ' and hidden.
        CkBox.Enabled = If(ImgBackRichiesta = 0, True, False)
        CkBox.Visible = If(ImgBackRichiesta = 0, True, False)
      Next
    End If

    Dim Nc As Integer = 0

    If ImgBackRichiesta = 0 Then
      If Terminale.Display = "TEXT" Then
        txtNomePagina.Text = PaginaText(IdPag).NomePagina
        ' Attributi must hold a decimal integer string for Convert.ToInt32 to parse.
        Nc = Convert.ToInt32(PaginaText(IdPag).Attributi)
        picCampanella.Visible = False
        GroupBoxCampanella.Visible = False
        ' Text pages and alarms use the compact layout (buttons at 145, height 230). Graphic pages
        ' use 265/350 to make room for the bell group, and ViewColor may override either with
        ' 423/512.
        btnAnnulla.Top = 145
        btnOK.Top = 145
        btnCopiaColori.Top = 145
        Me.Height = 230
      Else
        txtNomePagina.Text = PaginaGraph(IdPag).NomePagina
        Nc = Convert.ToInt32(PaginaGraph(IdPag).Attributi)
        picCampanella.Visible = True
        GroupBoxCampanella.Visible = True
        btnAnnulla.Top = 265
        btnOK.Top = 265
        btnCopiaColori.Top = 265
        Me.Height = 350

        ' Bits 16 and 32 give a corner index from 0 to 3. For example, with Nc = 37, 37 And 48 =
        ' 32, and 32 \ 16 = 2, so bottom-left is checked.
        Select Case (Nc And 48) \ 16
          Case 0
            rbAltoSX.Checked = True
          Case 1
            rbAltoDX.Checked = True
          Case 2
            rbBassoSX.Checked = True
          Case 3
            rbBassoDX.Checked = True
        End Select

        ' Called explicitly because setting Checked on a radio button that is already checked
        ' raises no CheckedChanged event, so the bell would otherwise keep its designer position.
        Call AggiornaPosizioneCampanella()

      End If

      'ATTRIBUTI PER UNA PAGINA DIGITALE
      chkPassword.Checked = If((Nc And 1) = 1, True, False)
      chkForzaLed.Checked = If((Nc And 2) = 2, True, False)
      ' The force-LED box is hidden and disabled when Terminale.Leds is "NO" in any letter case.
      chkForzaLed.Enabled = If(Terminale.Leds.ToUpper = "NO", False, True)
      chkForzaLed.Visible = If(Terminale.Leds.ToUpper = "NO", False, True)
      chkEditorVar.Checked = If((Nc And 4) = 4, True, False)
      ' The editor box stays visible but is disabled when the terminal defines no keys.
      chkEditorVar.Enabled = If(Terminale.Key.Count = 0, False, True)
      chkAggiornaVar.Checked = If((Nc And 8) = 8, True, False)

      ' The update box is hidden on text displays and whenever the microprocessor string contains
      ' "ARM"; String.Contains is case-sensitive, unlike the = tests.
      chkAggiornaVar.Enabled = If(Terminale.Display = "TEXT" OrElse Terminale.Microprocessore.Contains("ARM"), False, True)
      chkAggiornaVar.Visible = If(Terminale.Display = "TEXT" OrElse Terminale.Microprocessore.Contains("ARM"), False, True)

      'ATTRIBUTI PER UN ALLARME DIGITALE
    Else
      If Terminale.Display = "TEXT" Then
        txtNomePagina.Text = AllarmeText(IdAlr).NomeAllarme
      Else
        txtNomePagina.Text = AllarmeGraph(IdAlr).NomeAllarme
      End If
      picCampanella.Visible = False
      GroupBoxCampanella.Visible = False
      btnAnnulla.Top = 145
      btnOK.Top = 145
      btnCopiaColori.Top = 145
      Me.Height = 230
    End If

    ' ViewColor runs last so its colour-section layout takes precedence over the heights set
    ' above.
    Call ViewColor()
    Me.Refresh()
  End Sub

  Private Sub AggiornaPosizioneCampanella()
    ' The bell picture is pinned inside the lblDisplay preview rectangle. The final Else also
    ' covers the case where no corner is checked.
    If rbAltoSX.Checked = True Then
      picCampanella.Left = lblDisplay.Left
      picCampanella.Top = lblDisplay.Top
    ElseIf rbAltoDX.Checked = True Then
      ' Subtracting the picture width aligns its right edge with the preview's right edge, and the
      ' same is done with the heights for the bottom corners.
      picCampanella.Left = lblDisplay.Right - picCampanella.Width
      picCampanella.Top = lblDisplay.Top
    ElseIf rbBassoSX.Checked = True Then
      picCampanella.Left = lblDisplay.Left
      picCampanella.Top = lblDisplay.Bottom - picCampanella.Height
    Else
      picCampanella.Left = lblDisplay.Right - picCampanella.Width
      picCampanella.Top = lblDisplay.Bottom - picCampanella.Height
    End If
    picCampanella.BringToFront()
    picCampanella.Refresh()
  End Sub
  ''' <summary>
  ''' A corner change raises CheckedChanged on both the old and the new radio button, so this runs
  ''' twice, which is harmless because it reads only the current state.
  ''' </summary>
  Private Sub CambioPosizioneCampanella(ByVal sender As Object, ByVal e As EventArgs) Handles rbAltoSX.CheckedChanged, rbAltoDX.CheckedChanged, rbBassoSX.CheckedChanged, rbBassoDX.CheckedChanged
    Call AggiornaPosizioneCampanella()
  End Sub

  Private Sub btnCopiaColori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiaColori.Click
    ' After confirmation the current label colours are written straight into every graphic record
    ' of the same kind, the edited one included. Cancel does not undo this, and no SalvaUndo call
    ' surrounds it.
    If MessageBox.Show(ResourcesLang(910), If(ImgBackRichiesta = 0, ResourcesLang(908), ResourcesLang(909)), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

      Dim Ig, Ia As Integer
      If ImgBackRichiesta = 0 Then
        For Ig = 0 To PaginaGraph.Count - 1
          PaginaGraph(Ig).ColoreSfondo = lblColoreSfondo.BackColor
          PaginaGraph(Ig).ColoreEditorVar = lblColoreScritta.BackColor
          PaginaGraph(Ig).ColoreGriglia = lblColoreGriglia.BackColor
        Next
      Else
        For Ia = 0 To AllarmeGraph.Count - 1
          AllarmeGraph(Ia).ColoreSfondo = lblColoreSfondo.BackColor
          AllarmeGraph(Ia).ColoreGriglia = lblColoreGriglia.BackColor
          AllarmeGraph(Ia).ColoreScritta = lblColoreScritta.BackColor
          AllarmeGraph(Ia).ColoreCornice = lblColoreCornice.BackColor
          AllarmeGraph(Ia).ColoreSfondoScritta = lblSfondoScritta.BackColor
        Next

      End If

      ' The result notice goes through the shared Msg_Titolo, Msg_Messaggio and Msg_Stile globals,
      ' which frmMessage reads when shown.
      Msg_Titolo = ResourcesLang(353)
      Msg_Messaggio = If(ImgBackRichiesta = 0, ResourcesLang(908), ResourcesLang(909))
      Msg_Stile = 3
      frmMessage.ShowDialog()

    End If
  End Sub

  Private Sub ViewColor()
    ' The colour group is visible only on colour displays, which also switch the form to the tall
    ' layout.
    GroupBoxColore.Visible = Terminale.DisplayColori
    If Terminale.DisplayColori = True Then
      btnAnnulla.Top = 423
      btnOK.Top = 423
      btnCopiaColori.Top = 423
      Me.Height = 512

      GroupBoxColore.Text = ResourcesLang(543)
      btnColoreSfondo.Text = ResourcesLang(542)
      btnColoreGriglia.Text = ResourcesLang(38)
      ' The frame colour and text-background rows apply only to alarms.
      btnColoreCornice.Visible = If(ImgBackRichiesta = 0, False, True)
      lblColoreCornice.Visible = If(ImgBackRichiesta = 0, False, True)
      btnSfondoScritta.Visible = If(ImgBackRichiesta = 0, False, True)
      lblSfondoScritta.Visible = If(ImgBackRichiesta = 0, False, True)

      btnCopiaColori.Visible = False

      If ImgBackRichiesta = 0 Then

        ' Copying to all records is offered only when there is more than one record to copy to.
        If PaginaGraph.Count > 1 Then
          btnCopiaColori.Visible = True
        End If

        ' Labels and the bell preview start from the stored colours of the record being edited.
        lblColoreSfondo.BackColor = PaginaGraph(IdPag).ColoreSfondo
        lblColoreScritta.BackColor = PaginaGraph(IdPag).ColoreEditorVar
        lblColoreGriglia.BackColor = PaginaGraph(IdPag).ColoreGriglia

        btnColoreScritta.Text = ResourcesLang(538)
        picCampanella.BackColor = PaginaGraph(IdPag).ColoreSfondo
        lblDisplay.BackColor = PaginaGraph(IdPag).ColoreSfondo
      Else


        If AllarmeGraph.Count > 1 Then
          btnCopiaColori.Visible = True
        End If


        lblColoreSfondo.BackColor = AllarmeGraph(IdAlr).ColoreSfondo
        lblColoreScritta.BackColor = AllarmeGraph(IdAlr).ColoreScritta
        lblColoreGriglia.BackColor = AllarmeGraph(IdAlr).ColoreGriglia
        lblColoreCornice.BackColor = AllarmeGraph(IdAlr).ColoreCornice
        lblSfondoScritta.BackColor = AllarmeGraph(IdAlr).ColoreSfondoScritta

        btnColoreScritta.Text = ResourcesLang(539)
        btnColoreCornice.Text = ResourcesLang(541)
        btnSfondoScritta.Text = ResourcesLang(540)

      End If


    Else
      btnCopiaColori.Visible = False
      ' Without colour support the preview uses a fixed DodgerBlue.
      picCampanella.BackColor = Color.DodgerBlue
      lblDisplay.BackColor = Color.DodgerBlue
    End If

  End Sub

  Private Sub btnColoreSfondo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColoreSfondo.Click
    ' FlgOK is cleared first, so the label changes only if the picker sets it. With 65536 colours
    ' Scelta65536Colori supplies the choice; otherwise ColorSelect is preloaded with the current
    ' colour before frmSceltaColore opens, and it is read back afterwards.
    FlgOK = False
    If NumColors = 65536 Then
      ColorSelect = Scelta65536Colori(lblColoreSfondo.BackColor)
    Else
      ColorSelect = lblColoreSfondo.BackColor
      frmSceltaColore.ShowDialog()
    End If

    If FlgOK = True Then
      lblColoreSfondo.BackColor = ColorSelect
      ' The background colour also repaints the bell picture and display preview, so the corner
      ' preview matches.
      picCampanella.BackColor = ColorSelect
      lblDisplay.BackColor = ColorSelect
    End If

  End Sub
  Private Sub btnColoreScritta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColoreScritta.Click
    ' Same picker pattern as the background button; the choice stays on the label until OK saves
    ' it.
    FlgOK = False
    If NumColors = 65536 Then
      ColorSelect = Scelta65536Colori(lblColoreScritta.BackColor)
    Else
      ColorSelect = lblColoreScritta.BackColor
      frmSceltaColore.ShowDialog()
    End If

    If FlgOK = True Then
      lblColoreScritta.BackColor = ColorSelect
    End If
  End Sub

  Private Sub btnColoreCornice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColoreCornice.Click
    ' Same picker pattern; the frame colour is saved for alarms only.
    FlgOK = False
    If NumColors = 65536 Then
      ColorSelect = Scelta65536Colori(lblColoreCornice.BackColor)
    Else
      ColorSelect = lblColoreCornice.BackColor
      frmSceltaColore.ShowDialog()
    End If

    If FlgOK = True Then
      lblColoreCornice.BackColor = ColorSelect
    End If

  End Sub

  Private Sub btnSfondoScritta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfondoScritta.Click
    ' Same picker pattern; the text-background colour is saved for alarms only.
    FlgOK = False
    If NumColors = 65536 Then
      ColorSelect = Scelta65536Colori(lblSfondoScritta.BackColor)
    Else
      ColorSelect = lblSfondoScritta.BackColor
      frmSceltaColore.ShowDialog()
    End If

    If FlgOK = True Then
      lblSfondoScritta.BackColor = ColorSelect
    End If
  End Sub

  Private Sub btnColoreGriglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColoreGriglia.Click
    ' Same picker pattern; the grid colour is saved for both pages and alarms on colour displays.
    FlgOK = False
    If NumColors = 65536 Then
      ColorSelect = Scelta65536Colori(lblColoreGriglia.BackColor)
    Else
      ColorSelect = lblColoreGriglia.BackColor
      frmSceltaColore.ShowDialog()
    End If

    If FlgOK = True Then
      lblColoreGriglia.BackColor = ColorSelect
    End If
  End Sub

End Class
