Option Compare Text

' Loading of the key into the dialog: the inverse of SalvaPulsante (frmMacroPulsante.SalvaPulsante.vb).
Partial Public Class frmMacroPulsante

    ''' <summary>Fills the combos and sets every control that SalvaPulsante reads from the key being
    ''' edited: the touch key of the selected object (or a new one drawn with StartPoint/EndPoint)
    ''' on a graphic display without keys, otherwise the physical key SelectKey of the page.</summary>
    Private Sub CaricaPulsante()
        Dim Macro(1) As String, Pagina(1) As String, Bit(1) As String, Ind(1) As String, Porta(1) As String

        For Each cmb As KryptonComboBox In {cmbMacroP, cmbMacroR, cmbIndPLCP, cmbIndPLCR, cmbPortaCOMP, cmbPortaCOMR, cmbComMacPrintP, cmbComMacPrintR}
            cmb.Items.Clear()
        Next
        For Each M As String In ElencoMacro
            If M.Contains("=") Then cmbMacroP.Items.Add(M.Substring(0, M.IndexOf("="))) : cmbMacroR.Items.Add(M.Substring(0, M.IndexOf("=")))
        Next
        For n As Integer = 0 To 31
            cmbIndPLCP.Items.Add(n.ToString) : cmbIndPLCR.Items.Add(n.ToString)
        Next
        ' A PLC terminal only uses its internal port; otherwise the terminal's serial ports.
        Dim Porte() As String = If(Terminale.Plc, {"INTERNAL"}, RiempiCombo(Terminale.Seriali))
        cmbPortaCOMP.Items.AddRange(Porte) : cmbPortaCOMR.Items.AddRange(Porte)
        ' MAC_PRINT takes the port to print on; its 1-based position is stored in PaginaDATA.
        cmbComMacPrintP.Items.AddRange(RiempiCombo(Terminale.Seriali)) : cmbComMacPrintR.Items.AddRange(RiempiCombo(Terminale.Seriali))
        FlgChangeImg(0) = False : FlgChangeImg(1) = False

        If Terminale.Display = "GRAPHIC" And Terminale.Key.Count = 0 Then
            ' Only touch keys have the pressed/released picture choice (its change redraws the page key).
            cmbImmaginePR.Items.Clear()
            cmbImmaginePR.Items.AddRange({ResourcesLang(296), ResourcesLang(297)})
            cmbImmaginePR.SelectedIndex = 0
            Dim Ogg As StrutturaOggetto = Nothing
            If OggettiSelezionati IsNot Nothing AndAlso OggettiSelezionati.Count > 0 Then Ogg = PaginaGraph(IdPag).Oggetto(OggettiSelezionati(0))
            Dim Tasto As StrutturaPulsanteTouch = If(Ogg IsNot Nothing AndAlso Ogg.KeyTouch.Count > 0, Ogg.KeyTouch(0), New StrutturaPulsanteTouch)
            Dim W, H As Integer
            If Ogg IsNot Nothing Then
                W = Ogg.Width : H = Ogg.Height
                lblForeColor.BackColor = Ogg.ForeColor : lblBackColor.BackColor = Ogg.BackColor : lblBorderColor.BackColor = Ogg.BoxColor
                ScegliFormaPulsante(Ogg.FormaCursore)
            Else
                ' A new key takes the dragged rectangle (drawn at the zoom saved in Save_nZoom while
                ' a 65536-colour dialog works at zoom 1), the default colours and the shape chosen
                ' in the main window.
                Dim ZoomDisegno As Double = If(NumColors = 65536, Save_nZoom, nZoom)
                W = CInt(Math.Abs(EndPoint.X - StartPoint.X) / ZoomDisegno) : H = CInt(Math.Abs(EndPoint.Y - StartPoint.Y) / ZoomDisegno)
                lblForeColor.BackColor = If(Terminale.DisplayColori, My.Settings.ForeColor_COLOR, My.Settings.ForeColor_BW)
                lblBackColor.BackColor = If(Terminale.DisplayColori, My.Settings.BackColor_COLOR, My.Settings.BackColor_BW)
                lblBorderColor.BackColor = lblForeColor.BackColor
                ScegliFormaPulsante(If(MDIMain.rbRecta.Checked, 2, If(MDIMain.rbWinkey.Checked, 4, If(MDIMain.rbRoundRecta.Checked, 5, 6))))
                If NOMI_KEY_TOUCH_FISSI Then Tasto.Nome = CercaPrimoKEY_Disponibile(IdPag, -1)
            End If
            W = Math.Max(W, 1) : H = Math.Max(H, 1)
            PicTesto.Size = New Size(CInt(W * nZoom), CInt(H * nZoom))
            PicImmagineP.Size = New Size(W, H) : PicImmagineR.Size = New Size(W, H)
            For t As Integer = 0 To 1
                Dim Pic As PictureBox = If(t = 0, PicImmagineP, PicImmagineR)
                If IsNumeric(Tasto.Immagini(t)) AndAlso CInt(Tasto.Immagini(t)) < ImgGrafica.Length Then
                    Pic.Image = ProceduraDisegno(ImgGrafica(CInt(Tasto.Immagini(t))))
                Else
                    Pic.Image = GetBlankImage(Pic.Size, My.Settings.BackPagineG)
                End If
            Next

            ' The dialog edits a copy: SalvaPulsante clears the key's texts before copying these back.
            TastoTouchSelezionato = New StrutturaPulsanteTouch With {.IdKey = Tasto.IdKey, .Nome = Tasto.Nome}
            For Each T As StrutturaTestoKeyTouch In Tasto.TextTouch
                Dim C As New StrutturaTestoKeyTouch With {.IdText = T.IdText, .X = T.X, .Y = T.Y, .Height = T.Height, .DimCarattere = T.DimCarattere, .Modo = T.Modo}
                For Each L As Integer In T.Testo.Keys
                    If Not C.Testo.ContainsKey(L) Then C.Testo.Add(L, New StrutturaTestoGraph)
                    With T.Testo(L)
                        C.Testo(L).Testo = .Testo : C.Testo(L).ForeColor = .ForeColor : C.Testo(L).BackColor = .BackColor : C.Testo(L).FontText = .FontText
                        C.Testo(L).Width = .Width : C.Testo(L).X_Lang = .X_Lang : C.Testo(L).Y_Lang = .Y_Lang : C.Testo(L).Dim_Lang = .Dim_Lang
                    End With
                Next
                ' In 65536 colours each language keeps its own position and size (see SalvaPulsante).
                If NumColors = 65536 AndAlso C.Testo.ContainsKey(SelLang) AndAlso C.Testo(SelLang).X_Lang >= 0 Then
                    C.X = C.Testo(SelLang).X_Lang : C.Y = C.Testo(SelLang).Y_Lang : C.DimCarattere = C.Testo(SelLang).Dim_Lang
                End If
                TastoTouchSelezionato.TextTouch.Add(C)
            Next

            FlgOnLoad = True
            If NumColors = 65536 Then
                If Ogg IsNot Nothing Then txtSpessore.Text = Ogg.DataSavePos
                rbNessuna.Checked = (Ogg Is Nothing OrElse Ogg.IdVar = 0)
                rbShapeSfondo.Checked = (Ogg IsNot Nothing AndAlso Ogg.IdVar = 1)
                rbShapePredef.Checked = (Ogg IsNot Nothing AndAlso Ogg.IdVar = 2)
            End If
            FlgOnLoad = False
            FormaPulsante_CheckedChanged(Me, EventArgs.Empty)
            If NumColors <> 65536 AndAlso Ogg IsNot Nothing AndAlso Ogg.IdVar = 1 Then rbPulsanteImmagine.Checked = True Else rbPulsanteTesto.Checked = True
            lblNomePulsante.Text = ResourcesLang(127) & " : " & Tasto.Nome
            DisegnaOggettiKey(lblBackColor.BackColor, PaginaGraph(IdPag).ColoreGriglia, False)
            Macro = Tasto.Macro : Pagina = Tasto.PaginaDATA : Bit = Tasto.ValoreBit : Ind = Tasto.IndPLC : Porta = Tasto.PortaCOM
            chkLed.Checked = Tasto.StatoLed : chkPulsanteTrasparente.Checked = Tasto.Trasparente
        Else
            TastoTouchSelezionato = New StrutturaPulsanteTouch
            Dim Tasti As List(Of StrutturaPulsante) = If(Terminale.Display.ToUpper = "TEXT", PaginaText(IdPag).Pulsanti, PaginaGraph(IdPag).Pulsanti)
            Dim Key As StrutturaPulsante = Tasti(SelectKey)
            lblNomePulsante.Text = ResourcesLang(127) & " : " & Key.Nome
            Macro = Key.Macro : Pagina = Key.PaginaDATA : Bit = Key.ValoreBit : Ind = Key.IndPLC : Porta = Key.PortaCOM
            chkLed.Checked = Tasti(RealLedTag(SelectKey)).StatoLed : chkPulsanteTrasparente.Checked = Tasti(RealLedTag(SelectKey)).Trasparente
        End If

        ' The macro goes first: choosing it (CambioMacroSelezionata) resets its page and bit fields.
        ImpostaCombo(cmbMacroP, Macro(0)) : ImpostaCombo(cmbMacroR, Macro(1))
        For k As Integer = 0 To 1
            Dim cmbMacro As KryptonComboBox = If(k = 0, cmbMacroP, cmbMacroR)
            If cmbMacro.Text.StartsWith("MAC_PRINT") Then
                Dim cmbPrint As KryptonComboBox = If(k = 0, cmbComMacPrintP, cmbComMacPrintR)
                cmbPrint.SelectedIndex = If(IsNumeric(Pagina(k)) AndAlso CInt(Pagina(k)) >= 1 AndAlso CInt(Pagina(k)) <= cmbPrint.Items.Count, CInt(Pagina(k)) - 1, 0)
            Else
                Dim txtPagina As KryptonTextBox = If(k = 0, txtPaginaDATAP, txtPaginaDATAR)
                txtPagina.Text = Pagina(k)
            End If
            Dim txtBit As KryptonTextBox = If(k = 0, txtValoreBitP, txtValoreBitR)
            txtBit.Text = Bit(k)
        Next
        ImpostaCombo(cmbIndPLCP, Ind(0)) : ImpostaCombo(cmbIndPLCR, Ind(1))
        ImpostaCombo(cmbPortaCOMP, Porta(0)) : ImpostaCombo(cmbPortaCOMR, Porta(1))
    End Sub

    ''' <summary>Selects Valore in a drop-down list, adding it first when the list lacks it.</summary>
    Private Sub ImpostaCombo(ByVal cmb As ComboBox, ByVal Valore As String)
        If String.IsNullOrEmpty(Valore) Then Exit Sub
        If cmb.FindStringExact(Valore) < 0 Then cmb.Items.Add(Valore)
        cmb.SelectedIndex = cmb.FindStringExact(Valore)
    End Sub

End Class
