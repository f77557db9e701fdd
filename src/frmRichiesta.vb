' Shows one prompt dialog whose layout, limits and result depend on the shared mode number
' ImgBackRichiesta, which Load reads to set up the form. Load chooses the input (text box or combo
' box), option buttons, increment list and background picture; KeyDown filters keys; TextChanged
' clamps each typed number to a mode-specific maximum kept in MaxValueRichiesta. OK writes the
' answer and any extra choice into the shared fields Risposta, FlgInFondo and Incremento, while
' Annulla empties Risposta. Mode 4 edits a variable value in decimal or hex, signed or unsigned,
' using 16-bit limits when FlgOK is false and 32-bit limits when it is true. Text compare mode
' makes string equality checks such as the display type case-insensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Public Class frmRichiesta

#Region " *** PROPRIETA' DEL FORM *** "

	Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) _
	Handles btnAnnulla.Click
		' RISPOSTA
		Risposta = String.Empty
		Me.Close()
	End Sub

	Private Sub btnOK_Click(sender As Object, e As EventArgs) _
	Handles btnOK.Click
		' RISPOSTA
		Risposta = If(ImgBackRichiesta = 5, cmbRichiesta.SelectedIndex.ToString, txtRisposta.Text)
		Select Case ImgBackRichiesta
			Case 0, 1, 2, 9, 10
				' INSERISCI INFONDO
				FlgInFondo = rbInFondo.Checked
			Case 14, 19, 30 ' INCREMENTALI
				Incremento = cmbIncremento.SelectedIndex
			Case 4
				' In hex mode the text is converted to decimal, so mode 4 always returns a decimal
				' string.
				Dim byt As String = If(Not rbHEX.Checked, txtRisposta.Text, Convert.ToInt64(txtRisposta.Text, 16).ToString)
				' With signed chosen and the second dudSegno entry selected, the typed magnitude
				' is stored in two's complement: 5 becomes 65536-5 = 65531 at 16 bits, or
				' 4294967291 at 32 bits; zero is left unchanged.
				If rbConSegno.Checked And dudSegno.SelectedIndex = 1 And byt <> "0" Then
					If Not FlgOK Then
						byt = (&H10000L - CType(byt, Long)).ToString
					Else
						byt = (&H100000000L - CType(byt, Long)).ToString
					End If
				End If
				Risposta = byt
		End Select
		Me.Close()
	End Sub

	Private Sub frmRichiesta_Activated(sender As Object, e As EventArgs) _
	Handles Me.Activated
		' Focus is set again on every activation, not only at load.
		If ImgBackRichiesta = 5 Then ' ESPORTA
			cmbRichiesta.Focus()
		Else
			txtRisposta.Focus()
			txtRisposta.SelectAll()
		End If
	End Sub

	Private Sub frmRichiesta_Load(sender As Object, e As EventArgs) _
	Handles Me.Load
		'------------------------------------------------ ICONA FORM
		Me.Icon = SceltaIconaForm()

		'------------------------------------------------ LINGUA
		btnAnnulla.Text = ResourcesLang(10)
		rbPosCorrente.Text = ResourcesLang(742) ' Nella posizione corrente
		lblIncremento.Text = ResourcesLang(968) ' Incrementa di
		rbConSegno.Text = ResourcesLang(974) ' Con segno
		rbSenzaSegno.Text = ResourcesLang(975) ' Senza segno

		'------------------------------------------------ ABBATTI IL SEGNO
		dudSegno.SelectedIndex = 0

		' Signed is preselected when the debug entry's type contains "INT".
		If ImgBackRichiesta = 4 Then ' AGGIUNGI VARIABILE
			rbConSegno.Checked = ElencoDebug(IdWrite).Tipo.Contains("INT")
			rbSenzaSegno.Checked = Not ElencoDebug(IdWrite).Tipo.Contains("INT")
		End If

		Select Case ImgBackRichiesta
			Case 0, 1, 2, 9, 10
				' IN FONDO
				If ImgBackRichiesta = 9 Or ImgBackRichiesta = 10 Then
					rbInFondo.Text = ResourcesLang(743)
				Else
					rbInFondo.Text = ResourcesLang(707)
				End If
				rbPosCorrente.Visible = True
				rbInFondo.Visible = True
				lblIncremento.Visible = False
				cmbIncremento.Visible = False
			Case 14, 19, 30
				' INCREMENTA
				rbPosCorrente.Visible = False
				rbInFondo.Visible = False
				lblIncremento.Visible = True
				cmbIncremento.Visible = True
				cmbIncremento.Items.Clear()
				' The items are 0 to 99, so the selected index in Incremento equals the chosen
				' increment.
				For idx As Integer = 0 To 99
					cmbIncremento.Items.Add(idx)
				Next
				cmbIncremento.SelectedIndex = 0
			Case Else
				rbPosCorrente.Visible = False
				rbInFondo.Visible = False
				lblIncremento.Visible = False
				cmbIncremento.Visible = False
		End Select

		'------------------------------------------------ DEC / HEX E SEGNO
		PanelDecHex.Visible = (ImgBackRichiesta = 4)
		PanelSegno.Visible = (ImgBackRichiesta = 4)
		dudSegno.Visible = (ImgBackRichiesta = 4) And rbConSegno.Checked

		'------------------------------------------------ TEXTBOX & COMBOBOX
		If ImgBackRichiesta = 5 Then ' Export
			txtRisposta.Visible = False
			cmbRichiesta.Visible = True
			cmbRichiesta.Focus()
		Else
			txtRisposta.Visible = True
			cmbRichiesta.Visible = False
			txtRisposta.Focus()
			txtRisposta.SelectAll()
		End If

		Select Case ImgBackRichiesta
			Case 12, 13, 14, 23 ' CONFIG
				picSfondo.Image = ImageListBackground.Images(12)
			Case 15, 16 ' NODO CAN
				picSfondo.Image = ImageListBackground.Images(13)
			Case 17, 18, 19, 22
				picSfondo.Image = ImageListBackground.Images(14)
			Case 20
				picSfondo.Image = ImageListBackground.Images(15)
			Case 24, 25, 26
				picSfondo.Image = ImageListBackground.Images(4)
			Case 27, 28, 29, 30
				picSfondo.Image = ImageListBackground.Images(16)
			Case Else
				' The remaining modes use the picture whose index equals the mode number.
				picSfondo.Image = ImageListBackground.Images(ImgBackRichiesta)
		End Select
		'------------------------------------------------ AGGIORNA INFO
		AggiornaTestoHelp(False)
	End Sub

	''' <summary>
	''' Only in mode 4: builds the label from the address, size and allowed range, converts the text
	''' to the other base if FlgConvert is set, then clamps it again.
	''' </summary>
	Private Sub AggiornaTestoHelp(FlgConvert As Boolean)
		Dim MinValue As Long = 0
		Dim MaxValue As Long = 0

		If ImgBackRichiesta <> 4 Then Exit Sub

		If rbConSegno.Checked Then
			' The range is -32768..32767 or -2147483648..2147483647 when signed, and 0..65535 or
			' 0..4294967295 when unsigned.
			MinValue = If(Not FlgOK, &HFFFF8000, &HFFFFFFFF80000000)
			MaxValue = If(Not FlgOK, &H7FFF, &H7FFFFFFF)
		Else
			MinValue = If(Not FlgOK, &H0L, &H0L)
			MaxValue = If(Not FlgOK, &HFFFFUL, &HFFFFFFFFUL)
		End If
		lblRichiesta.Text = ResourcesLang(400) + " - " + ElencoDebug(IdWrite).Indirizzo + " [" + ElencoDebug(IdWrite).Dimensione + "] DEC : "

		If txtRisposta.Text = String.Empty Then Exit Sub

		If rbDEC.Checked Then
			' FlgConvert is true only when the base is toggled, and rbDEC.Checked gives the new
			' base: "FF" becomes "255" in DEC, and "255" becomes "FF" in HEX.
			If FlgConvert Then txtRisposta.Text = Convert.ToInt64(txtRisposta.Text, 16).ToString
			lblRichiesta.Text += vbCrLf + ResourcesLang(773) + " " + MinValue.ToString + " " + ResourcesLang(468) + " " + MaxValue.ToString + " : "
		Else
			If FlgConvert Then txtRisposta.Text = Hex(txtRisposta.Text)
			' A negative minimum is written with a minus sign, because Hex would print its
			' two's-complement form.
			lblRichiesta.Text += vbCrLf + ResourcesLang(773) + " " + If(MinValue < 0, If(Not FlgOK, "-8000", "-80000000"), Hex(MinValue)).ToString + " " + ResourcesLang(468) + " " + Hex(MaxValue).ToUpper + " : "
		End If
		' Called directly so that a changed limit, such as after a sign toggle, clamps the value
		' even when the text itself did not change.
		txtRisposta_TextChanged(txtRisposta, Nothing)
	End Sub

	Private Sub Segno_CheckedChanged(sender As Object, e As EventArgs) _
	Handles rbConSegno.CheckedChanged
		' MODIFICA PANNELLO SEGNO E TEXT
		dudSegno.Visible = rbConSegno.Checked
		AggiornaTestoHelp(False)
	End Sub

	''' <summary>
	''' Only rbDEC is handled; its event fires on both check and uncheck, so both directions of the
	''' toggle pass through here.
	''' </summary>
	Private Sub rbDEC_CheckedChanged(sender As Object, e As EventArgs) _
	Handles rbDEC.CheckedChanged
		AggiornaTestoHelp(True)
	End Sub

	Private Sub txtRisposta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRisposta.KeyDown
		' Modes 3, 6 and 8 accept free text, so keys are not filtered.
		If ImgBackRichiesta = 3 Or ImgBackRichiesta = 6 Or ImgBackRichiesta = 8 Then Exit Sub

		' Copy and paste are allowed; pasted text is checked by TextChanged, which resets any
		' non-numeric value to "0".
		If e.Control AndAlso (e.KeyCode = Keys.C OrElse e.KeyCode = Keys.V) Then Exit Sub
		If e.Alt OrElse e.Control Then e.SuppressKeyPress = True
		' Key codes 65-70 are A-F, 48-57 are digits and 96-105 are keypad digits; editing and
		' arrow keys are let through.
		If rbHEX.Checked And ImgBackRichiesta = 4 Then
			' IN MODALITA HEX PROIBITI ALFABETO MINUSCOLO E SPECIALI
			If (e.KeyCode < 65 OrElse e.KeyCode > 70) And ' Lettere ABCDEF
			(e.KeyCode < 48 OrElse e.KeyCode > 57) And ' Numeri 0123456789
			(e.KeyCode < 96 OrElse e.KeyCode > 105) And ' Numeri 0123456789 del tastierino numerico.
			e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete And ' Cancella
			e.KeyCode <> Keys.Home And e.KeyCode <> Keys.End And ' Inizio Fine
			e.KeyCode <> Keys.Insert And
			e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Right Then ' Direzionali
				e.SuppressKeyPress = True
			End If
		Else
			If (e.KeyCode < 48 OrElse e.KeyCode > 57) And
			(e.KeyCode < 96 OrElse e.KeyCode > 105) And
			e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete And
			e.KeyCode <> Keys.Home And e.KeyCode <> Keys.End And
				e.KeyCode <> Keys.Insert And
			e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Right Then
				e.SuppressKeyPress = True
			End If
		End If
	End Sub

	Private Sub txtRisposta_TextChanged(sender As Object, e As EventArgs) _
	Handles txtRisposta.TextChanged
		' TEXTBOX RICHIESTA - PER BOOL O INT NON DEVE ESSERE VUOTO 
		Dim StrAppo As String
		Dim ValAppo As Long

		' Free-text modes are not clamped, and an empty box is left as is.
		If ImgBackRichiesta = 3 Or ImgBackRichiesta = 6 Or ImgBackRichiesta = 8 Then Exit Sub
		If txtRisposta.Text = String.Empty Then Exit Sub
		StrAppo = txtRisposta.Text
		Select Case ImgBackRichiesta
			Case 0
				' Limits equal the remaining capacity: with 1990 pages existing, at most 10 can be
				' added.
				MaxValueRichiesta = If(Terminale.Display = "TEXT", 2000 - PaginaText.Count, 2000 - PaginaGraph.Count)
			Case 1
				MaxValueRichiesta = If(Terminale.Display = "TEXT", 256 - AllarmeText.Count, 256 - AllarmeGraph.Count)
			Case 2
				MaxValueRichiesta = 10000 - Network.Count
			Case 10
				MaxValueRichiesta = 100 - If(SelectView = 2,
											 Network(IdNet).Dimensione_X,
											 FunctionBlock(IdFB).Dimensione_X)
			Case 9
				MaxValueRichiesta = 2000 - If(SelectView = 2,
											Network(IdNet).Dimensione_Y,
											FunctionBlock(IdFB).Dimensione_Y)
			Case 4
				If rbConSegno.Checked Then
					MaxValueRichiesta = If(Not FlgOK, &H7FFF, &H7FFFFFFF)
					' A negative entry may reach a magnitude of 32768 or 2147483648, one more than
					' the positive maximum.
					If dudSegno.SelectedIndex = 1 Then MaxValueRichiesta += 1
				Else
					MaxValueRichiesta = If(Not FlgOK, &HFFFFUL, &HFFFFFFFFUL)
				End If
				If rbHEX.Checked Then
					' Hex text is parsed into a decimal string so it can be compared with the
					' limit; invalid hex resets the box to "0".
					If Not Long.TryParse(txtRisposta.Text, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, ValAppo) Then txtRisposta.Text = "0" : Exit Sub
					StrAppo = ValAppo.ToString
				End If
			Case 11 ' DELETE
				Select Case SelectView
					Case 0
						MaxValueRichiesta = (If(Terminale.Display = "TEXT", PaginaText.Count, PaginaGraph.Count)) - IdPag
						' Deleting from the first item leaves one behind: 10 pages with IdPag 0
						' gives a maximum of 9.
						If IdPag = 0 Then MaxValueRichiesta -= 1
					Case 1
						MaxValueRichiesta = (If(Terminale.Display = "TEXT", AllarmeText.Count, AllarmeGraph.Count)) - IdAlr
						If IdAlr = 0 Then MaxValueRichiesta -= 1
					Case 2
						MaxValueRichiesta = If(Terminale.Programmazione, Network.Count - IdNet, 0)
						If IdNet = 0 Then MaxValueRichiesta -= 1
					Case Else
						MaxValueRichiesta = If(Terminale.Programmazione, FunctionBlock.Count - IdFB, 0)
						If IdFB = 0 Then MaxValueRichiesta -= 1
				End Select

			Case 12 ' NUOVA VARIABILE
				MaxValueRichiesta = 512 - VariabiliConfig.Count
			Case 13, 14, 23 ' MODIFICA - INCREMENTA - CLONA VARIABILE
				MaxValueRichiesta = VariabiliConfig.Count - StartIdVar
			Case 17 ' NUOVA VARIABILE
				MaxValueRichiesta = 512 - VariabiliEsterne.Count
			Case 18, 19, 22 ' MODIFICA - INCREMENTA - CLONA VARIABILE
				MaxValueRichiesta = VariabiliEsterne.Count - StartIdVar
			Case 15 ' NUOVO NODO CAN
				MaxValueRichiesta = 128 - NodiCAN.Count
			Case 16 ' MODIFICA NODO CAN
				MaxValueRichiesta = NodiCAN.Count - StartIdVar
			' Mode 20 sets no limit, so MaxValueRichiesta keeps its previous value.
			Case 20 ' CAMBIA DIMENSIONE RETE CAN
			Case 24
				MaxValueRichiesta = NumDATA - 170
			Case 25
				MaxValueRichiesta = &HFFUL
			Case 26
				MaxValueRichiesta = &HFFFFUL
				'////////////////////
				' TCPSTATUS
				'////////////////////
			Case 27 ' NUOVO SLOT
				If Not frmMQTT.Visible Then
					MaxValueRichiesta = 256 - TCP_Client_Slots.Count
				Else
					MaxValueRichiesta = 256 - MQTT_List_JSON.Count
				End If

			Case 28, 29, 30 ' MODIFICA - REMOVE - INCREMENTA SLOT
				If frmMQTT.Visible Then
					MaxValueRichiesta = MQTT_List_JSON.Count - StartIdVar
				Else
					MaxValueRichiesta = TCP_Client_Slots.Count - StartIdVar
				End If

			Case Else
				MaxValueRichiesta = 999
		End Select
		If Not Long.TryParse(StrAppo, ValAppo) Then txtRisposta.Text = "0" : Exit Sub
		' Writing the maximum back raises TextChanged again, which then passes because the value
		' now equals the maximum.
		If ValAppo > MaxValueRichiesta Then
			' FORZA IL MASSIMO DI VALORE ACCETTATO 
			txtRisposta.Text = MaxValueRichiesta.ToString
			If ImgBackRichiesta = 4 Then
				' In hex mode the clamped maximum is written back in hex.
				If rbHEX.Checked Then txtRisposta.Text = Hex(MaxValueRichiesta)
			End If
		End If
	End Sub


#End Region ' PROPRIETA' DEL FORM

End Class
