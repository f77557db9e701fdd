' Validates and saves the settings of a touch button or key edited in this dialog. The OK handler
' checks required fields, records an undo step, sets FlgOK and calls SalvaPulsante, which writes
' the form's controls either into a graphic touch object or into an existing key entry on a text
' or graphic page. The OK, cancel and error paths all set FlgOK and close the form, and each
' restores nZoom from Save_nZoom when NumColors is 65536. Option Compare Text makes the VB `=` and
' `<>` string comparisons below case-insensitive. String.Contains and StartsWith are .NET methods
' and stay case-sensitive.
Option Compare Text

Partial Class frmMacroPulsante
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Each failing check overwrites msgText, so only the last failing field is named in the
        ' message, while Errore_Check stays True once any check fails.
        Dim Errore_Check As Boolean = False
        Dim msgText As String = String.Empty

        ' Only visible boxes are required; hidden empty boxes are later filled with "0" by
        ' SalvaPulsante.
        If txtPaginaDATAP.Visible = True Then
            If txtPaginaDATAP.Text = String.Empty Then
                msgText = (ResourcesLang(298) & " " & ResourcesLang(296)) & " '" & lblPaginaDATAP.Text & "'"
                Errore_Check = True
            End If
        End If

        If txtPaginaDATAR.Visible = True Then
            If txtPaginaDATAR.Text = String.Empty Then
                msgText = (ResourcesLang(298) & " " & ResourcesLang(297)) & " '" & lblPaginaDATAR.Text & "'"
                Errore_Check = True
            End If
        End If

        If txtValoreBitP.Visible = True Then
            If txtValoreBitP.Text = String.Empty Then
                msgText = (ResourcesLang(298) & " " & ResourcesLang(296)) & " '" & lblValoreBitP.Text & "'"
                Errore_Check = True
            End If
        End If

        If txtValoreBitR.Visible = True Then
            If txtValoreBitR.Text = String.Empty Then
                msgText = (ResourcesLang(298) & " " & ResourcesLang(297)) & " '" & lblValoreBitR.Text & "'"
                Errore_Check = True
            End If
        End If

        ' The OUT lookups run only when every visible box is filled, so the padded text is never
        ' empty here.
        If Errore_Check = False Then

            ' When the label mentions OUT, the padded page number must exist in IdOperandi; for
            ' example "5" becomes the key "OUT" & Separatore & "05".
            If lblPaginaDATAP.Visible = True AndAlso lblPaginaDATAP.Text.Contains("OUT") = True Then
                If Not (IdOperandi.ContainsKey("OUT" & Separatore & txtPaginaDATAP.Text.PadLeft(2, "0"c))) Then
                    msgText = (ResourcesLang(298) & " " & ResourcesLang(296)) & " 'OUT" & Separatore & txtPaginaDATAP.Text.PadLeft(2, "0"c) & "'"
                    Errore_Check = True
                End If
            End If

            If lblPaginaDATAR.Visible = True AndAlso lblPaginaDATAR.Text.Contains("OUT") = True Then
                If Not (IdOperandi.ContainsKey("OUT" & Separatore & txtPaginaDATAR.Text.PadLeft(2, "0"c))) Then
                    msgText = (ResourcesLang(298) & " " & ResourcesLang(297)) & " 'OUT" & Separatore & txtPaginaDATAR.Text.PadLeft(2, "0"c) & "'"
                    Errore_Check = True
                End If
            End If

        End If

        If Errore_Check = True Then
            MessageBox.Show(ResourcesLang(1103) & vbNewLine & msgText, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' SalvaUndo(2, True) is called before FlgOK is set and before any field is written by
            ' SalvaPulsante.
            SalvaUndo(2, True)
            FlgOK = True
            SalvaPulsante()
            ' The zoom is restored only in 65536-colour mode, matching the cancel and error paths.
            If NumColors = 65536 Then
                nZoom = Save_nZoom
            End If
            Me.Close()
        End If

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        If NumColors = 65536 Then
            nZoom = Save_nZoom
        End If
        ' FlgOK False tells the caller the edit was abandoned; no field has been written on this
        ' path.
        FlgOK = False
        Me.Close()
    End Sub

    Private Sub btnMacroSegment_Click(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles btnMacroSegmentP.Click, btnMacroSegmentR.Click
        Dim btn As ComponentFactory.Krypton.Toolkit.KryptonButton = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
        ' One handler serves both segment buttons; FlgSegment is True only for btnMacroSegmentP,
        ' and with Option Compare Text the name match ignores case.
        FlgSegment = (btn.Name = "btnMacroSegmentP")
        frmSegment.ShowDialog()
    End Sub

    ''' <summary>
    ''' Any exception here is caught below, where FlgOK is reset to False even though btnOK_Click
    ''' had already set it to True.
    ''' </summary>
    Private Sub SalvaPulsante()

        Try

            ' Setting SelectedIndex to 0 on an empty combo throws, which ends in the Catch block.
            If cmbComMacPrintP.SelectedIndex < 0 Then cmbComMacPrintP.SelectedIndex = 0
            If cmbComMacPrintR.SelectedIndex < 0 Then cmbComMacPrintR.SelectedIndex = 0
            ' Empty boxes become "0" so that the page and bit values are never stored as empty
            ' strings.
            If txtPaginaDATAP.Text = String.Empty Then txtPaginaDATAP.Text = "0"
            If txtValoreBitP.Text = String.Empty Then txtValoreBitP.Text = "0"
            If txtPaginaDATAR.Text = String.Empty Then txtPaginaDATAR.Text = "0"
            If txtValoreBitR.Text = String.Empty Then txtValoreBitR.Text = "0"

            ' The touch-object branch runs only for a GRAPHIC display with no entries in
            ' Terminale.Key; all other cases edit the key at SelectKey.
            If Terminale.Display = "GRAPHIC" And Terminale.Key.Count = 0 Then

                StartPoint = SaveStartPoint

                ' When nothing is selected, nZoom is restored before the reference point is read
                ' and divided by nZoom below.
                If OggettiSelezionati Is Nothing OrElse OggettiSelezionati.Count <= 0 Then
                    If NumColors = 65536 Then
                        nZoom = Save_nZoom
                    End If
                End If
                Ref_X = Ricava_XY_Oggetto(True)
                Ref_Y = Ricava_XY_Oggetto(False)

                Dim Ogg As StrutturaOggetto

                If OggettiSelezionati IsNot Nothing AndAlso OggettiSelezionati.Count > 0 Then
                    ' Only the first selected object is edited, even when several are selected.
                    Ogg = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
                Else
                    ' A new object gets type 17, a single StrutturaPulsanteTouch at index 0 (read
                    ' below as KeyTouchPri), and the first free code returned by
                    ' CercaPrimoKEYCODE_Disponibile.
                    Ogg = MDIMain.AggiungiNuovoOggetto()
                    Ogg.Tipo = 17
                    If NumColors = 65536 Then
                        ' With the grid option checked, the reference point is kept unscaled.
                        ' Otherwise it is divided by nZoom; Ref_X 300 at zoom 1.5 gives 200, and
                        ' CInt rounds halves to even, so 5 / 2 = 2.5 gives 2.
                        Ogg.X = If(MDIMain.chkInGriglia.Checked, Ref_X, CInt(Ref_X / nZoom))
                        Ogg.Y = If(MDIMain.chkInGriglia.Checked, Ref_Y, CInt(Ref_Y / nZoom))
                    Else
                        Ogg.X = CInt(Ref_X / nZoom)
                        Ogg.Y = CInt(Ref_Y / nZoom)
                    End If
                    Ogg.KeyTouch.Add(New StrutturaPulsanteTouch)
                    Ogg.Code = CercaPrimoKEYCODE_Disponibile(-1, -1)
                End If
                With Ogg
                    If NumColors = 65536 Then
                        ' In 65536-colour mode the picture size is stored unscaled; otherwise it
                        ' is divided by the zoom.
                        .Width = PicTesto.Width / 1
                        .Height = PicTesto.Height / 1
                    Else
                        .Width = PicTesto.Width / nZoom
                        .Height = PicTesto.Height / nZoom
                    End If
                    ' Colours are taken from the BackColor of the preview labels, and only on
                    ' colour displays.
                    If Terminale.DisplayColori = True Then
                        .ForeColor = lblForeColor.BackColor
                        .BackColor = lblBackColor.BackColor
                        .BoxColor = lblBorderColor.BackColor
                    End If
                    ' If no shape radio is checked, FormaCursore keeps its previous value.
                    If rbWinkey.Checked = True Then .FormaCursore = 4
                    If rbRecta.Checked = True Then .FormaCursore = 2
                    If rbRoundRecta.Checked = True Then .FormaCursore = 5
                    If rbRoundKey.Checked = True Then .FormaCursore = 6
                    If NumColors = 65536 Then
                        ' DataSavePos holds the thickness text as typed; with a round key and a
                        ' button frame, values above 4 are clamped to "4". Non-numeric text makes
                        ' CInt throw, which is handled in the Catch block.
                        .DataSavePos = txtSpessore.Text
                        If rbNessuna.Checked = True Then
                            .IdVar = 0
                        ElseIf rbShapeSfondo.Checked = True Then
                            .IdVar = 1
                        Else
                            .IdVar = 2
                            If rbRoundKey.Checked = True AndAlso CInt(.DataSavePos) > 4 Then
                                .DataSavePos = "4"
                            End If
                        End If
                        ' IdVar 0 (none) and 1 (background shape) force FormaCursore 2 whatever
                        ' radio was chosen.
                        If .IdVar < 2 Then .FormaCursore = 2
                    Else
                        ' Outside 65536-colour mode, IdVar is 0 for a text button and 1 otherwise.
                        .IdVar = If(rbPulsanteTesto.Checked = True, 0, 1)
                    End If
                End With

                Dim KeyTouchPri As StrutturaPulsanteTouch = Ogg.KeyTouch(0)

                ' The name is copied only when NOMI_KEY_TOUCH_FISSI is set, and otherwise keeps
                ' its existing value.
                If NOMI_KEY_TOUCH_FISSI = True Then
                    KeyTouchPri.Nome = TastoTouchSelezionato.Nome
                End If

                If rbPulsanteTesto.Checked = True Then

                    If NumColors = 65536 Then

                        KeyTouchPri.IdKey = TastoTouchSelezionato.IdKey

                        If rbShapeSfondo.Checked = False Then
                            ' Without a background shape, both image slots get the id of a single
                            ' blank image filled with the back colour and sized like PicImmagineP.
                            Dim IdImage As Integer = TrovaIdImmagine(MessaInScalaImmagini(GetBlankImage(New Size(PicImmagineP.Width, PicImmagineP.Height), lblBackColor.BackColor)))
                            KeyTouchPri.Immagini(1) = IdImage.ToString
                            KeyTouchPri.Immagini(0) = IdImage.ToString
                        Else
                            Dim IdImage As Integer
                            ' With a background shape, only the slots whose FlgChangeImg flag is
                            ' set are replaced; the others keep their earlier image ids.
                            If FlgChangeImg(1) = True Then
                                IdImage = TrovaIdImmagine(MessaInScalaImmagini(PicImmagineR.Image))
                                KeyTouchPri.Immagini(1) = IdImage.ToString
                            End If
                            If FlgChangeImg(0) = True Then
                                IdImage = TrovaIdImmagine(MessaInScalaImmagini(PicImmagineP.Image))
                                KeyTouchPri.Immagini(0) = IdImage.ToString
                            End If
                        End If

                        ' The redraw runs with rbShapeSfondo unchecked, TextSelezionato at -1 and
                        ' FlgOnLoad True, and both radio and flag are restored afterwards. The
                        ' PicTesto image read next is captured only after this call.
                        FlgOnLoad = True
                        Dim FlgChek As Boolean = rbShapeSfondo.Checked
                        rbShapeSfondo.Checked = False
                        TextSelezionato = -1
                        DisegnaOggettiKey(lblBackColor.BackColor, lblBackColor.BackColor, True)
                        rbShapeSfondo.Checked = FlgChek
                        FlgOnLoad = False

                        Dim IdImmagine As Integer
                        IdImmagine = TrovaIdImmagine(MessaInScalaImmagini(PicTesto.Image))
                        ' Starting from an empty TextMenu, key 1 is added, the count becomes 1 and
                        ' key 0 is added next. With two or more entries, both keys are overwritten
                        ' with the same image id.
                        If KeyTouchPri.TextMenu.Count = 0 Then
                            KeyTouchPri.TextMenu.Add(1, IdImmagine.ToString)
                        Else
                            KeyTouchPri.TextMenu(1) = IdImmagine.ToString
                        End If
                        If KeyTouchPri.TextMenu.Count = 1 Then
                            KeyTouchPri.TextMenu.Add(0, IdImmagine.ToString)
                        Else
                            KeyTouchPri.TextMenu(0) = IdImmagine.ToString
                        End If

                    Else

                        KeyTouchPri.Immagini(0) = String.Empty
                        KeyTouchPri.Immagini(1) = String.Empty

                    End If

                    ' Because the list was just cleared, the check inside the loop is true for
                    ' every j, and each text gets a fresh StrutturaTestoKeyTouch.
                    KeyTouchPri.TextTouch.Clear()

                    For j As Integer = 0 To TastoTouchSelezionato.TextTouch.Count - 1

                        If j >= KeyTouchPri.TextTouch.Count Then
                            KeyTouchPri.TextTouch.Add(New StrutturaTestoKeyTouch)
                        End If

                        ' Per-language fields are copied for each of the Lingue.Count entries, and
                        ' Testo is indexed by the same language number on both sides.
                        For i = 0 To Lingue.Count - 1

                            KeyTouchPri.TextTouch(j).Testo(i).Testo = TastoTouchSelezionato.TextTouch(j).Testo(i).Testo
                            KeyTouchPri.TextTouch(j).Testo(i).ForeColor = TastoTouchSelezionato.TextTouch(j).Testo(i).ForeColor
                            KeyTouchPri.TextTouch(j).Testo(i).BackColor = TastoTouchSelezionato.TextTouch(j).Testo(i).BackColor
                            KeyTouchPri.TextTouch(j).Testo(i).FontText = TastoTouchSelezionato.TextTouch(j).Testo(i).FontText
                            KeyTouchPri.TextTouch(j).Testo(i).Width = TastoTouchSelezionato.TextTouch(j).Testo(i).Width
                            KeyTouchPri.TextTouch(j).Testo(i).X_Lang = TastoTouchSelezionato.TextTouch(j).Testo(i).X_Lang
                            KeyTouchPri.TextTouch(j).Testo(i).Y_Lang = TastoTouchSelezionato.TextTouch(j).Testo(i).Y_Lang
                            KeyTouchPri.TextTouch(j).Testo(i).Dim_Lang = TastoTouchSelezionato.TextTouch(j).Testo(i).Dim_Lang

                        Next

                        ' This runs after the language loop, so in 65536-colour mode the entry for
                        ' SelLang ends up with the text's X, Y and DimCarattere instead of the
                        ' copied per-language values.
                        If NumColors = 65536 Then
                            KeyTouchPri.TextTouch(j).Testo(SelLang).X_Lang = TastoTouchSelezionato.TextTouch(j).X
                            KeyTouchPri.TextTouch(j).Testo(SelLang).Y_Lang = TastoTouchSelezionato.TextTouch(j).Y
                            KeyTouchPri.TextTouch(j).Testo(SelLang).Dim_Lang = TastoTouchSelezionato.TextTouch(j).DimCarattere
                        End If

                        KeyTouchPri.TextTouch(j).DimCarattere = TastoTouchSelezionato.TextTouch(j).DimCarattere
                        KeyTouchPri.TextTouch(j).IdText = TastoTouchSelezionato.TextTouch(j).IdText
                        KeyTouchPri.TextTouch(j).X = TastoTouchSelezionato.TextTouch(j).X
                        KeyTouchPri.TextTouch(j).Y = TastoTouchSelezionato.TextTouch(j).Y
                        KeyTouchPri.TextTouch(j).Height = TastoTouchSelezionato.TextTouch(j).Height
                        KeyTouchPri.TextTouch(j).Modo = TastoTouchSelezionato.TextTouch(j).Modo

                    Next

                Else

                    ' An image button keeps no texts, and its image slots are replaced only where
                    ' FlgChangeImg is set.
                    KeyTouchPri.TextTouch.Clear()

                    If FlgChangeImg(0) = True Then
                        Dim IdImage As Integer = TrovaIdImmagine(MessaInScalaImmagini(PicImmagineP.Image))
                        KeyTouchPri.Immagini(0) = IdImage.ToString
                    End If
                    If FlgChangeImg(1) = True Then
                        Dim IdImage As Integer = TrovaIdImmagine(MessaInScalaImmagini(PicImmagineR.Image))
                        KeyTouchPri.Immagini(1) = IdImage.ToString
                    End If

                End If

                KeyTouchPri.Macro(0) = cmbMacroP.Text
                KeyTouchPri.Macro(1) = cmbMacroR.Text

                ' Page numbers under a DATA label are padded to two digits ("7" becomes "07",
                ' "123" stays the same) before they are stored below, and the box text is changed
                ' as well.
                If lblPaginaDATAP.Text.Contains("DATA") = True Then
                    txtPaginaDATAP.Text = txtPaginaDATAP.Text.PadLeft(2, "0"c)
                End If

                If lblPaginaDATAR.Text.Contains("DATA") = True Then
                    txtPaginaDATAR.Text = txtPaginaDATAR.Text.PadLeft(2, "0"c)
                End If

                ' For MAC_SEGMENT, PaginaDATA and ValoreBit on that side are left untouched. A
                ' MAC_PRINT macro stores the 1-based combo position instead of the page text
                ' (index 0 gives "1").
                If cmbMacroP.Text <> "MAC_SEGMENT" Then
                    If cmbMacroP.Text.StartsWith("MAC_PRINT") = True Then
                        KeyTouchPri.PaginaDATA(0) = (cmbComMacPrintP.SelectedIndex + 1).ToString
                    Else
                        KeyTouchPri.PaginaDATA(0) = txtPaginaDATAP.Text
                    End If
                    KeyTouchPri.ValoreBit(0) = txtValoreBitP.Text
                End If

                If cmbMacroR.Text <> "MAC_SEGMENT" Then
                    If cmbMacroR.Text.StartsWith("MAC_PRINT") = True Then
                        KeyTouchPri.PaginaDATA(1) = (cmbComMacPrintR.SelectedIndex + 1).ToString
                    Else
                        KeyTouchPri.PaginaDATA(1) = txtPaginaDATAR.Text
                    End If
                    KeyTouchPri.ValoreBit(1) = txtValoreBitR.Text
                End If

                ' The PLC address and COM port are stored as the raw combo text, with no
                ' validation.
                KeyTouchPri.IndPLC(0) = cmbIndPLCP.Text
                KeyTouchPri.IndPLC(1) = cmbIndPLCR.Text

                KeyTouchPri.PortaCOM(0) = cmbPortaCOMP.Text
                KeyTouchPri.PortaCOM(1) = cmbPortaCOMR.Text

                KeyTouchPri.StatoLed = chkLed.Checked
                KeyTouchPri.Trasparente = chkPulsanteTrasparente.Checked

                ' An undo step is recorded here only when an existing object was edited, not when
                ' one was created.
                If OggettiSelezionati IsNot Nothing AndAlso OggettiSelezionati.Count > 0 Then
                    SalvaUndo(2, False)
                End If

            Else

                ' The page collection is chosen from the display type, and SelectKey picks the
                ' entry.
                Dim Key As StrutturaPulsante = If(Terminale.Display.ToUpper = "TEXT",
                                                  PaginaText(IdPag).Pulsanti(SelectKey),
                                                  PaginaGraph(IdPag).Pulsanti(SelectKey))
                With Key

                    .Macro(0) = cmbMacroP.Text
                    .Macro(1) = cmbMacroR.Text

                    If cmbMacroP.Text <> "MAC_SEGMENT" Then
                        If cmbMacroP.Text.StartsWith("MAC_PRINT") = True Then
                            .PaginaDATA(0) = (cmbComMacPrintP.SelectedIndex + 1).ToString
                        Else
                            .PaginaDATA(0) = txtPaginaDATAP.Text
                        End If
                        .ValoreBit(0) = txtValoreBitP.Text
                    End If

                    If cmbMacroR.Text <> "MAC_SEGMENT" Then
                        If cmbMacroR.Text.StartsWith("MAC_PRINT") = True Then
                            .PaginaDATA(1) = (cmbComMacPrintR.SelectedIndex + 1).ToString
                        Else
                            .PaginaDATA(1) = txtPaginaDATAR.Text
                        End If
                        .ValoreBit(1) = txtValoreBitR.Text
                    End If

                    .IndPLC(0) = cmbIndPLCP.Text
                    .IndPLC(1) = cmbIndPLCR.Text

                    .PortaCOM(0) = cmbPortaCOMP.Text
                    .PortaCOM(1) = cmbPortaCOMR.Text

                    ' The LED and transparency flags go to the entry at RealLedTag(SelectKey),
                    ' which may be a different entry from the one edited above.
                    Dim Val_Led As StrutturaPulsante = If(Terminale.Display.ToUpper = "TEXT",
                                  PaginaText(IdPag).Pulsanti(RealLedTag(SelectKey)),
                                  PaginaGraph(IdPag).Pulsanti(RealLedTag(SelectKey)))

                    Val_Led.StatoLed = chkLed.Checked
                    Val_Led.Trasparente = chkPulsanteTrasparente.Checked

                End With

                SalvaUndo(2, False)

            End If

            ' The page's macro view is refreshed only when saving completed without an exception.
            MDIMain.AggiornaMacroPagina()

        Catch ex As Exception
            ' On any error the form closes with FlgOK False, after restoring the zoom in
            ' 65536-colour mode, so the caller treats the edit as not saved.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            If NumColors = 65536 Then
                nZoom = Save_nZoom
            End If
            FlgOK = False
            Me.Close()
        End Try

    End Sub

End Class
