Option Compare Text

Partial Public Class frmMacroPulsante
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private WithEvents lblHelp As System.Windows.Forms.Label
    Private WithEvents lblPanel65536Colori As System.Windows.Forms.Label
    Private WithEvents lblPosition As System.Windows.Forms.Label

#Region "Subs"

    ''' <summary>
    ''' The L, D and E shortcuts match the "[L]", "[D]" and "[E]" captions set in
    ''' AggiornaTestiMacroPulsante. They act only while the image button mode is checked.
    ''' </summary>
    Private Sub frmMacroPulsante_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Letter keys typed into a focused text field belong to that field, not to the shortcuts.
        If (txtPaginaDATAP.Focused = True) OrElse
            (txtPaginaDATAR.Focused = True) OrElse
            (txtValoreBitP.Focused = True) OrElse
            (txtValoreBitR.Focused = True) OrElse
            (cmbMacroP.Focused = True) OrElse
            (cmbMacroR.Focused = True) OrElse
            (cmbPortaCOMP.Focused = True) OrElse
            (cmbPortaCOMR.Focused = True) Then
            Exit Sub
        End If

        Select Case e.KeyCode

            Case Keys.L

                If rbPulsanteImmagine.Checked Then

                    btnCaricaImmagine_Click(sender, e)

                End If

            Case Keys.D

                If rbPulsanteImmagine.Checked Then

                    btnCancellaImmagine_Click(sender, e)

                End If

            Case Keys.E

                If rbPulsanteImmagine.Checked Then

                    btnEstraiImmagine_Click(sender, e)

                End If

            Case Keys.Delete, Keys.Back, Keys.Cancel

                ' A focused macro, DATA page, bit value or COM port field gets the key for normal
                ' text editing, so the selected TEXT sub-object is not deleted while typing.
                If (txtPaginaDATAP.Focused = True) OrElse
                    (txtPaginaDATAR.Focused = True) OrElse
                    (txtValoreBitP.Focused = True) OrElse
                    (txtValoreBitR.Focused = True) OrElse
                    (cmbMacroP.Focused = True) OrElse
                    (cmbMacroR.Focused = True) OrElse
                    (cmbPortaCOMP.Focused = True) OrElse
                    (cmbPortaCOMR.Focused = True) Then

                ElseIf TextSelezionato >= 0 Then

                    ' Elimina sotto-oggetto Text se selezionato 
                    ' posso eliminare un sotto-oggetto TEXT inserendolo fuori dal perimetro della griglia

                    CancellaOggettoGraph(False)

                End If

        End Select

    End Sub

    Private Sub frmMacroPulsante_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = SceltaIconaForm()

        ' The graphic settings are shown only when Terminale.Key is empty.
        gbImpostazioniGrafiche.Visible = If(Terminale.Key.Count = 0, True, False)
        GroupBoxColore.Visible = Terminale.DisplayColori

        ' 65536-colour editing works at zoom 1.0. The previous zoom is kept in Save_nZoom.
        If NumColors = 65536 Then
            Save_nZoom = nZoom
            nZoom = 1.0R
        End If

        ' These positions go with the form width below. The 928 wide layout has room for the
        ' graphic settings, and the 455 wide layout holds only the press/release groups.
        btnOK.Left = If(Terminale.Key.Count = 0, 710, 240)
        btnAnnulla.Left = If(Terminale.Key.Count = 0, 810, 340)

        Me.Width = If(Terminale.Key.Count = 0, 928, 455)

        ' Handlers are attached before CaricaPulsante and before the radio buttons are set further
        ' down.
        SetupEventHandlers()
        AggiornaTestiMacroPulsante()

        gbStrumentiTesto.Visible = rbPulsanteTesto.Checked
        gbStrumentiImmagine.Visible = rbPulsanteImmagine.Checked
        ' Each opening starts with no sub-object selected and nothing copied, so Paste stays
        ' disabled until something is copied.
        TextSelezionato = -1
        CopiaTastoTouchSelezionato = Nothing
        btnIncolla.Enabled = False
        btnAnnulla.Enabled = True

        GroupBoxSpessore.Visible = False
        ' This default thickness is set before CaricaPulsante runs.
        txtSpessore.Text = "3"

        CaricaPulsante()


        gbFormaPulsanteTouch.Visible = If(NumColors = 65536, True, False)

        rbPulsanteImmagine.Visible = If(NumColors = 65536, False, True)
        rbPulsanteTesto.Visible = If(NumColors = 65536, False, True)

        Panel65536Colori.Visible = If(NumColors = 65536, True, False)

        rbTesto.Visible = True
        rbImmagine.Visible = If(NumColors = 65536, True, False)
        btnTaglia.Visible = If(NumColors = 65536, True, False)
        btnShapeKey.Visible = If(NumColors = 65536, True, False)

        ' In 65536-colour mode the text/image choice comes from the loaded sub-objects, so this
        ' must run after CaricaPulsante.
        If NumColors = 65536 Then

            rbPulsanteTesto.Checked = True
            gbStrumentiTesto.Text = ResourcesLang(103)
            rbPulsanteTesto65536Colori.Checked = True

            ' The first IMAGE sub-object is enough to select image mode. An empty TextTouch leaves
            ' text mode selected.
            For K As Integer = 0 To TastoTouchSelezionato.TextTouch.Count - 1
                ' Option Compare Text makes this match case-insensitive, so "image" also counts.
                If TastoTouchSelezionato.TextTouch(K).Modo = "IMAGE" Then
                    rbPulsanteImmagine65536Colori.Checked = True
                    Exit For
                End If
            Next K

            ' These override the visibility set just above, so only the tool for the current mode
            ' is shown.
            rbTesto.Visible = rbPulsanteTesto65536Colori.Checked
            rbImmagine.Visible = rbPulsanteImmagine65536Colori.Checked

            PulisciPulsante()

        End If

        ' Centering runs after the width is chosen, so the final size is the one that gets
        ' centered.
        Me.CenterToScreen()

    End Sub

    Private Sub AggiornaTestiMacroPulsante()

        Me.Text = ResourcesLang(295) ' Pulsante
        GroupBoxPremuto.Text = ResourcesLang(296) ' Premuto
        GroupBoxRilasciato.Text = ResourcesLang(297) ' Rilasciato

        lblMacroP.Text = ResourcesLang(298) & " :" ' Macro 
        lblMacroR.Text = ResourcesLang(298) & " :" ' Macro 

        lblPaginaDATAP.Text = "DATA :" ' Pagina DATA 
        lblPaginaDATAR.Text = "DATA :" ' Pagina DATA 

        lblValoreBitP.Text = ResourcesLang(262) & " :" ' Valore Bit
        lblValoreBitR.Text = ResourcesLang(262) & " :" ' Valore Bit

        lblIndPLCP.Text = ResourcesLang(278) & " :" ' Ind. PLC :
        lblIndPLCR.Text = ResourcesLang(278) & " :" ' Ind. PLC :

        lblPortaCOMP.Text = ResourcesLang(75) & " :" ' Porta COM:
        lblPortaCOMR.Text = ResourcesLang(75) & " :" ' Porta COM:

        btnAnnulla.Text = ResourcesLang(10) ' Annulla 

        btnMacroSegmentP.Text = ResourcesLang(554) ' Seleziona Macro Segment
        btnMacroSegmentR.Text = ResourcesLang(554) ' Seleziona Macro Segment

        rbCursore.Text = ResourcesLang(114) ' "Cursore"
        rbCancella.Text = ResourcesLang(1440) ' "Cancella"
        rbTesto.Text = ResourcesLang(116) ' "Testo"
        rbImmagine.Text = ResourcesLang(129) ' "Immagine"

        lblHelp.Text = ResourcesLang(628) ' "Premi ""Modifica"" per editare il testo o l'immagine da visualizzare"

        gbImpostazioniGrafiche.Text = ResourcesLang(568) ' Impostazioni grafiche

        gbStrumentiTesto.Text = ResourcesLang(629) ' "Strumenti sottooggetto TESTO"
        gbStrumentiImmagine.Text = ResourcesLang(630) ' Strumenti sottooggetto IMMAGINE

        GroupBoxColore.Text = ResourcesLang(543) ' Colore

        gbFormePredefinite.Text = ResourcesLang(1431) ' Forme pulsante "Predefinita" "Sfondo"
        gbFormaPulsanteTouch.Text = ResourcesLang(599) ' Forma del pulsante

        rbNessuna.Text = ResourcesLang(232) ' Nessuno
        rbShapeSfondo.Text = ResourcesLang(1195) ' Sfondo
        rbShapePredef.Text = ResourcesLang(1430) ' Predefinita

        ' In 65536-colour mode the same colour label refers to the whole button instead of the
        ' text.
        If NumColors = 65536 Then
            lblColore.Text = ResourcesLang(1193) ' Colore pulsante
        Else
            lblColore.Text = ResourcesLang(78) ' Colore Testo
        End If
        lblSfondo.Text = ResourcesLang(542) ' Sfondo


        lblColoreBordo.Text = ResourcesLang(577) ' Colore bordo
        lblSpessore.Text = ResourcesLang(1429) ' Spessore 

        ' Keep these bracketed letters in step with the keys handled in frmMacroPulsante_KeyDown.
        btnCaricaImmagine.Text = ResourcesLang(609) & " [L]" ' Carica immagine da file
        btnCancellaImmagine.Text = ResourcesLang(610) & " [D]" ' Cancella immagine di sfondo
        btnEstraiImmagine.Text = ResourcesLang(617) & " " & ResourcesLang(129) & " [E]" ' "Estrai immagine di sfondo al formato BMP selezionato")

        rbPulsanteTesto.Text = ResourcesLang(127) & " : " & ResourcesLang(116) 'Il pulsante TEST0 serve a comandare o a scrivere macro
        rbPulsanteImmagine.Text = ResourcesLang(127) & " : " & ResourcesLang(129) ' Il pulsante IMMAGINE serve a comandare o a scrivere macro

        lblPanel65536Colori.Text = ResourcesLang(1243) ' "Aggiungi sotto oggetto TESTO oppure IMMGINE"
        rbPulsanteTesto65536Colori.Text = ResourcesLang(1244) ' "TESTO"
        rbPulsanteImmagine65536Colori.Text = ResourcesLang(608) ' "IMMAGINE"

        btnTaglia.Text = ResourcesLang(12) ' Taglia
        btnCopia.Text = ResourcesLang(13) ' Copia
        btnIncolla.Text = ResourcesLang(14) ' Incolla

        btnShapeKey.Text = ResourcesLang(1194) ' Crea/modifica pulsante F1
        ToolTipHelp.SetToolTip(rbCursore, ResourcesLang(114)) ' "Cursore"
        ToolTipHelp.SetToolTip(rbCancella, ResourcesLang(23)) ' "Cancella"
        ToolTipHelp.SetToolTip(rbTesto, ResourcesLang(116)) ' "Testo"

        chkPulsanteTrasparente.Text = ResourcesLang(1287) ' "Pulsante Trasparente"

    End Sub

#End Region

End Class
