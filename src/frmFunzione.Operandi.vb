' Validates and clamps the operand fields of the function dialog, and lets the user browse
' operands, rename their symbols and save their comments. Each of the four operand rows is reached
' through parallel control arrays indexed by the control's Tag (0-3). The row's area combo and
' address box combine with Variabili_Costanti.Separatore into the lookup key for IdOperandi and
' ElencoOperandi. Dialogs exchange data through shared fields: Sel_Elenco and IdElenco are set
' before ShowDialog, and FlgOK, Sel_Elenco and Risposta are read afterwards. Every edit to the
' operand table sits between SalvaUndo(3, True) and SalvaUndo(3, False). Option Compare Text makes
' string comparisons such as "TIMER" case-insensitive.
Option Compare Text

Partial Public Class frmFunzione
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

	''' <summary>
	''' Shared TextChanged handler for the numeric boxes; it picks a maximum from the box name and
	''' rewrites out-of-range text. Assigning Txt.Text inside the handler raises TextChanged again,
	''' so the handler re-runs with the corrected value, which then passes.
	''' </summary>
	Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
		Dim ValMax As Int64 = 0
		Dim Val As String
		Dim Txt As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
		' Constant boxes may hold hex digits such as "FF", so they skip the IsNumeric test; every
		' other box is emptied on non-numeric input, and the re-entered call stops at the empty
		' check.
		If Not (Txt.Name = "txtCostante_0" Or Txt.Name = "txtCostante_1" Or Txt.Name = "txtCostante_2" Or Txt.Name = "txtCostante_3") Then
			If Not IsNumeric(Txt.Text) Then Txt.Text = String.Empty
		End If
		Try
			Val = Txt.Text
			If Val = String.Empty Then Exit Sub
			Select Case Txt.Name
				Case "txtCodice"
					' &H63 is 99, the largest two-digit function code.
					ValMax = &H63
				Case "txtCostante_0", "txtCostante_1", "txtCostante_2", "txtCostante_3"
					Dim lblLim() As Label = {lblHelp_0, lblHelp_1, lblHelp_2, lblHelp_3}
					Dim rbDec() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton = {rbDEC_0, rbDEC_1, rbDEC_2, rbDEC_3}
					' Txt.Tag holds the row index and the matching help label's Tag holds that
					' constant's limit. In hex mode Val becomes the decimal string (for example
					' "FF" gives "255"), so the range check below always compares decimal values;
					' non-hex text throws and is handled by the Catch.
					ValMax = CLng(lblLim(CInt(Txt.Tag)).Tag)
					'Gestione Selezione HEX/DEC
					If Not rbDec(CInt(Txt.Tag)).Checked Then Val = Convert.ToInt64(Txt.Text, 16).ToString
				Case "txtBit_0"
					' &HF is 15, so a bit index runs from 0 to 15.
					ValMax = &HF
				Case "txtIndirizzo_0", "txtIndirizzo_1", "txtIndirizzo_2", "txtIndirizzo_3"
					Dim lstData() As ComponentFactory.Krypton.Toolkit.KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}
					' Timer, counter and non-volatile areas cap the address at their count minus
					' one, the last valid index.
					If lstData(CInt(Txt.Tag)).Text = "TIMER" Then
						ValMax = Variabili_Costanti.NumTIM - 1
					ElseIf lstData(CInt(Txt.Tag)).Text = "COUNTER" Then
						ValMax = Variabili_Costanti.NumCNT - 1
					ElseIf lstData(CInt(Txt.Tag)).Text = "NVDATA" Then
						ValMax = Variabili_Costanti.NumNVDATA - 1
					Else
						' When the ladder is not interpreted, numeric DATA addresses up to 24000
						' are accepted whatever NumDATA is. Above 24000 the cap drops to NumDATA -
						' 1; with NumDATA = 1000, an entry of 5000 stays, while 30000 becomes 999.
						If Not Variabili_Costanti.Terminale.LadderInterpretato AndAlso IsNumeric(Val) Then
							If Convert.ToInt64(Val) > 24000 Then
								ValMax = Variabili_Costanti.NumDATA - 1
							Else
								ValMax = 24000
							End If
						Else
							ValMax = Variabili_Costanti.NumDATA - 1
						End If

					End If
				Case Else
					' Any other box is capped at NumDATA - 1, or at &H1869F (99999) when NumDATA
					' is zero or negative.
					If Variabili_Costanti.NumDATA <= 0 Then ValMax = &H1869F Else ValMax = Variabili_Costanti.NumDATA - 1
			End Select
			' A negative entry is replaced by "0"; the change re-enters the handler with the new
			' text.
			If Convert.ToInt64(Val) < 0 Then Txt.Text = "0"
			' Values over the cap are replaced by the cap itself. A constant row in hex mode shows
			' it in hex, so a cap of 255 is written as "FF".
			If Convert.ToInt64(Val) > ValMax Then
				Txt.Text = ValMax.ToString
				Select Case Txt.Name
					Case "txtCostante_0", "txtCostante_1", "txtCostante_2", "txtCostante_3"
						Dim rbDec() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton = {rbDEC_0, rbDEC_1, rbDEC_2, rbDEC_3}
						'Gestione Selezione HEX/DEC
						If Not rbDec(CInt(Txt.Tag)).Checked Then Txt.Text = Hex(ValMax)
				End Select
			End If
			Txt.Focus()
			' A complete two-character code refreshes the selected function, passing an empty
			' first argument.
			If Txt.Name = "txtCodice" Then
				If txtCodice.Text.Length = 2 Then AggiornaFunzioneSelezionata(String.Empty, txtCodice.Text)
			End If
		Catch ex As Exception
			' Conversion failures, such as invalid hex or a value beyond Int64, are reported and
			' the box is emptied.
			MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
			Txt.Text = String.Empty
		End Try
	End Sub

	''' <summary>
	''' Changing a row's area type resets its address to "00" and shows the symbol and comment
	''' stored for the new key.
	''' </summary>
	Private Sub cmbData_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbData_0.SelectedIndexChanged, cmbData_3.SelectedIndexChanged, cmbData_2.SelectedIndexChanged, cmbData_1.SelectedIndexChanged
		Dim Indirizzo As String
		Dim Cmb As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
		Dim lstIndirizzo() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2, txtIndirizzo_3}
		Dim lstSimb() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2, txtNomeSimb_3}
		Dim lstCommento() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2, txtCommento_3}

		' The flags block re-entry while address or symbol boxes are being filled
		' programmatically, since those writes raise their own change events.
		If FlgChangeInd Or FlgChangeSim Then Exit Sub
		FlgChangeInd = True

		lstIndirizzo(CInt(Cmb.Tag)).Text = "00"
		' The key is uppercased for lookup. If it is not in the table, the symbol and comment
		' boxes keep their previous text.
		Indirizzo = Cmb.Text & Variabili_Costanti.Separatore & lstIndirizzo(CInt(Cmb.Tag)).Text
		If Variabili_Costanti.IdOperandi.ContainsKey(Indirizzo.ToUpper) Then
			lstSimb(CInt(Cmb.Tag)).Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)).Simbolico
			lstCommento(CInt(Cmb.Tag)).Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)).Commento
		End If

		FlgChangeInd = False
	End Sub

	''' <summary>
	''' Opens the operand list for one row and copies the chosen area, address, symbol and comment
	''' back into that row.
	''' </summary>
	Private Sub btnSfogliaDati_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSfogliaDati_1.Click, btnSfogliaDati_0.Click, btnSfogliaDati_2.Click, btnSfogliaDati_3.Click

		Dim lstData() As ComponentFactory.Krypton.Toolkit.KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}
		Dim lstIndirizzo() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2, txtIndirizzo_3}
		Dim lstSimb() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2, txtNomeSimb_3}
		Dim lstCommento() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2, txtCommento_3}
		Dim Btn As ComponentFactory.Krypton.Toolkit.KryptonButton = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
		' A zero OggettoLadder falls back to CompToCheck.Strumento.
		Variabili_Costanti.ObjElenco = If(Variabili_Costanti.OggettoLadder = 0, CompToCheck.Strumento, Variabili_Costanti.OggettoLadder)
		' IdElenco is "0" for a row whose area combo is disabled and "1" otherwise. On
		' "ARM,SERIES" microprocessors, an operand spec with both TIMCNT and NVDATA turns it into
		' "2", and one with NVDATA only turns it into "3".
		Variabili_Costanti.IdElenco = If(lstData(CInt(Btn.Tag)).Enabled = False, "0", "1")
		If Variabili_Costanti.IdElenco = "1" And Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES") AndAlso Variabili_Costanti.FunzioniLadder(IdFun).Operandi(CInt(Btn.Tag)).Contains("TIMCNT") AndAlso Variabili_Costanti.FunzioniLadder(IdFun).Operandi(CInt(Btn.Tag)).Contains("NVDATA") Then
			Variabili_Costanti.IdElenco = "2"
		ElseIf Variabili_Costanti.IdElenco = "1" And Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES") AndAlso Variabili_Costanti.FunzioniLadder(IdFun).Operandi(CInt(Btn.Tag)).Contains("NVDATA") Then
			Variabili_Costanti.IdElenco = "3"
		End If
		frmElenco.SelezionaTipoDati(False)
		' The current selection is passed in the same area-separator-address form the list
		' returns.
		Variabili_Costanti.Sel_Elenco = lstData(CInt(Btn.Tag)).Text & Variabili_Costanti.Separatore & lstIndirizzo(CInt(Btn.Tag)).Text
		frmElenco.Text = ResourcesLang(674)
		frmElenco.ShowDialog()
		If Variabili_Costanti.FlgOK Then
			' The returned key is split at the first separator: the area goes before it and the
			' address after it.
			lstData(CInt(Btn.Tag)).Text = Variabili_Costanti.Sel_Elenco.Substring(0, Variabili_Costanti.Sel_Elenco.IndexOf(Variabili_Costanti.Separatore))
			lstIndirizzo(CInt(Btn.Tag)).Text = Variabili_Costanti.Sel_Elenco.Substring(Variabili_Costanti.Sel_Elenco.IndexOf(Variabili_Costanti.Separatore) + 1)
			' The returned key is read from IdOperandi directly, so it must exist there.
			lstSimb(CInt(Btn.Tag)).Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Variabili_Costanti.Sel_Elenco)).Simbolico
			lstCommento(CInt(Btn.Tag)).Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Variabili_Costanti.Sel_Elenco)).Commento

			' Row 1 also drives the bit fields. The bit defaults to "0", and the bit symbol and
			' comment come from ElencoBIT_DATA under the selected address, indexed by the bit
			' number; they are cleared when the address has no entry.
			If CInt(Btn.Tag) = 1 Then
				If txtBit_0.Text = String.Empty Then
					txtBit_0.Text = "0"
				End If
				If txtBit_0.Text <> String.Empty AndAlso Variabili_Costanti.ElencoBIT_DATA.ContainsKey(Variabili_Costanti.Sel_Elenco) Then
					txtNomeSimbBIT.Text = Variabili_Costanti.ElencoBIT_DATA(Variabili_Costanti.Sel_Elenco)(CInt(txtBit_0.Text)).Simbolico
					txtCommentoBIT.Text = Variabili_Costanti.ElencoBIT_DATA(Variabili_Costanti.Sel_Elenco)(CInt(txtBit_0.Text)).Commento
				Else
					txtNomeSimbBIT.Text = String.Empty
					txtCommentoBIT.Text = String.Empty
				End If
			End If

		End If
		' FlgOK is reset so that the next dialog starts from a not-confirmed state.
		Variabili_Costanti.FlgOK = False
	End Sub

	''' <summary>
	''' Renames the symbol of one row's operand after a presence check, the block flag and a
	''' CheckSimbolico test.
	''' </summary>
	Private Sub btnScriviSimb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScriviSimb_1.Click, btnScriviSimb_0.Click, btnScriviSimb_2.Click, btnScriviSimb_3.Click
		Dim Risposta As String
		Dim FlgNoLimitMatch As Boolean
		Dim Btn As ComponentFactory.Krypton.Toolkit.KryptonButton = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
		Dim lstData() As ComponentFactory.Krypton.Toolkit.KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}
		Dim lstIndirizzo() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2, txtIndirizzo_3}
		Dim lstSimb() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtNomeSimb_0, txtNomeSimb_1, txtNomeSimb_2, txtNomeSimb_3}
		' A hidden area combo means the row always addresses the DATA area.
		Dim Indirizzo As String = If(lstData(CInt(Btn.Tag)).Visible, lstData(CInt(Btn.Tag)).Text, "DATA") & Variabili_Costanti.Separatore & lstIndirizzo(CInt(Btn.Tag)).Text

		If Not Variabili_Costanti.IdOperandi.ContainsKey(Indirizzo.ToUpper) Or lstIndirizzo(CInt(Btn.Tag)).Text = String.Empty Then ' Controllo la Presenza sulla tabella
			MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		If Variabili_Costanti.Terminale.Flg_Block_Simb = True Then
			MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		FlgNoLimitMatch = False
		' The value 8 selects the background image of the request dialog.
		Variabili_Costanti.ImgBackRichiesta = 8 'Richiesta Sostituzione
		frmRichiesta.Text = ResourcesLang(669) 'Funzione
		frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & Indirizzo & " ] "
		frmRichiesta.txtRisposta.Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)).Simbolico
		' MaxLength limits typing, and the cut below keeps the stored symbol at 12 characters
		' whatever Risposta holds.
		frmRichiesta.txtRisposta.MaxLength = 12
		frmRichiesta.ShowDialog()
		Risposta = Variabili_Costanti.Risposta
		' An empty reply leaves the table and the row untouched.
		If Risposta <> String.Empty Then
			If Risposta.Length > 12 Then Risposta = Risposta.Substring(0, 12)
			If Not CheckSimbolico(Risposta, Indirizzo.ToUpper) Then
				MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Risposta = String.Empty
				Exit Sub
			End If
			SalvaUndo(3, True)
			Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)).Simbolico = Risposta
			' IdSimbolico holds an uppercase copy of the symbol at the same index as
			' ElencoOperandi, so both must be updated together.
			Variabili_Costanti.IdSimbolico(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)) = Risposta.ToUpper
			SalvaUndo(3, False)
			lstSimb(CInt(Btn.Tag)).Text = Risposta
			' FlgChangeSimb records that symbols changed.
			Variabili_Costanti.FlgChangeSimb = True
		End If
	End Sub

	''' <summary>
	''' Saves the row's comment text into the operand table after a Yes/No confirmation showing the
	''' key and the text.
	''' </summary>
	Private Sub btnSalvaComm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvaComm_1.Click, btnSalvaComm_0.Click, btnSalvaComm_2.Click, btnSalvaComm_3.Click
		Dim Indirizzo As String
		Dim Btn As ComponentFactory.Krypton.Toolkit.KryptonButton = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
		Dim lstData() As ComponentFactory.Krypton.Toolkit.KryptonComboBox = {cmbData_0, cmbData_1, cmbData_2, cmbData_3}
		Dim lstIndirizzo() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtIndirizzo_0, txtIndirizzo_1, txtIndirizzo_2, txtIndirizzo_3}
		Dim lstCommento() As ComponentFactory.Krypton.Toolkit.KryptonTextBox = {txtCommento_0, txtCommento_1, txtCommento_2, txtCommento_3}
		Indirizzo = If(lstData(CInt(Btn.Tag)).Visible, lstData(CInt(Btn.Tag)).Text, "DATA") & Variabili_Costanti.Separatore & lstIndirizzo(CInt(Btn.Tag)).Text

		If Not Variabili_Costanti.IdOperandi.ContainsKey(Indirizzo.ToUpper) Or lstIndirizzo(CInt(Btn.Tag)).Text = String.Empty Then ' Controllo la Presenza sulla tabella
			MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		If MessageBox.Show(ResourcesLang(757) & " " & Indirizzo.ToUpper & " ?" & vbCrLf & "[" & lstCommento(CInt(Btn.Tag)).Text & "]", ResourcesLang(670), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
			SalvaUndo(3, True)
			Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)).Commento = lstCommento(CInt(Btn.Tag)).Text
			SalvaUndo(3, False)
		End If
	End Sub

	''' <summary>
	''' Browses for the single-address field; the list is filled from the first operand spec with
	''' its first eight characters dropped, and the list type is "2".
	''' </summary>
	Private Sub Sfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
		Variabili_Costanti.ObjElenco = If(Variabili_Costanti.OggettoLadder = 0, CompToCheck.Strumento, Variabili_Costanti.OggettoLadder)
		Variabili_Costanti.IdElenco = IdFun.ToString
		frmElenco.Aggiorna_Elenco(Variabili_Costanti.FunzioniLadder(IdFun).Operandi(0).Substring(8), "2", False)
		Variabili_Costanti.Sel_Elenco = txtIndirizzo.Text.ToUpper
		frmElenco.Text = ResourcesLang(674)
		frmElenco.ShowDialog()
		' The chosen key is checked before it is read, so a cancelled or unknown selection changes
		' nothing; the symbol comes from Simb_Elenco, set by the list form.
		If Variabili_Costanti.FlgOK And Variabili_Costanti.IdOperandi.ContainsKey(Variabili_Costanti.Sel_Elenco) Then
			txtIndirizzo.Text = Variabili_Costanti.Sel_Elenco
			txtNomeSimb.Text = Variabili_Costanti.Simb_Elenco
			txtCommento.Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(txtIndirizzo.Text)).Commento
		End If
	End Sub

	''' <summary>
	''' Same rename flow as the per-row version, for the single-address field.
	''' </summary>
	Private Sub ScriviSimbolico_Click(sender As Object, e As EventArgs) Handles btnScriviSimb.Click
		Dim Risposta As String 'Stringa Risposta
		Dim FlgNoLimitMatch As Boolean
		Dim Indirizzo As String = txtIndirizzo.Text
		If Not Variabili_Costanti.IdOperandi.ContainsKey(Indirizzo.ToUpper) Or Indirizzo = String.Empty Then ' Controllo la Presenza sulla tabella
			MessageBox.Show(ResourcesLang(753), ResourcesLang(755), MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		If Variabili_Costanti.Terminale.Flg_Block_Simb = True Then
			MessageBox.Show(ResourcesLang(1292), ResourcesLang(1290), MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		FlgNoLimitMatch = False
		Variabili_Costanti.ImgBackRichiesta = 8 'Richiesta Sostituzione
		frmRichiesta.Text = ResourcesLang(669) 'Funzione
		frmRichiesta.lblRichiesta.Text = ResourcesLang(754) & " [ " & Indirizzo & " ] "
		frmRichiesta.txtRisposta.Text = Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)).Simbolico
		frmRichiesta.txtRisposta.MaxLength = 12
		frmRichiesta.ShowDialog()
		Risposta = Variabili_Costanti.Risposta
		' Unlike the per-row version, the reply goes to CheckSimbolico as returned, with no empty
		' check or 12-character cut.
		If Not CheckSimbolico(Risposta, Indirizzo.ToUpper) Then
			MessageBox.Show(ResourcesLang(756), ResourcesLang(669), MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Risposta = String.Empty
			Exit Sub
		End If
		SalvaUndo(3, True)
		Variabili_Costanti.ElencoOperandi(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)).Simbolico = Risposta
		Variabili_Costanti.IdSimbolico(Variabili_Costanti.IdOperandi(Indirizzo.ToUpper)) = Risposta.ToUpper
		SalvaUndo(3, False)
		txtNomeSimb.Text = Risposta
		Variabili_Costanti.FlgChangeSimb = True

	End Sub

End Class
