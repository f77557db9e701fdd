' Gives the variable properties form its localized captions and attaches shared text box handlers
' that select all text on focus, filter keystrokes to digits (or hex digits) and clamp each typed
' value to a range that depends on the field and on the current form settings. SetupEventHandlers
' wires those handlers at run time, while the short-text padding and update time refresh use
' declared Handles clauses. With Option Compare Text, every name and combo text comparison below
' ignores case. Writing a clamped or default value back into Text raises TextChanged again, so
' each correction is validated once more.
Option Compare Text
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Pulls every caption and tooltip from ResourcesLang by index and appends the shortcut key
    ''' shown to the user, such as [F3], or a trailing colon for labels.
    ''' </summary>
    Private Sub AggiornaTestiVariabile()
        Me.Text = ResourcesLang(264) 'Proprietà Variabile
        lblNomeVar.Text = ResourcesLang(242) & " :"
        tsbEsci.Text = ResourcesLang(10) & " [ESC]"
        tsbSalva.Text = ResourcesLang(2) & " [ENTER]"
        tsbEditorStringhe.Text = ResourcesLang(265) & " [F7]"
        tsbEditorImmagini.Text = ResourcesLang(266) & " [F8]"
        tsbVarEsterne.Text = ResourcesLang(208) & " [F9]"
        lblDescrizione.Text = ResourcesLang(576) & " :"
        lblTipoVar.Text = ResourcesLang(270) & " :"
        lblAreaVar.Text = ResourcesLang(271) & " :"
        lblIndirizzoVar.Text = ResourcesLang(272) & " :"
        lblSimbolico.Text = ResourcesLang(273) & " :"
        lblCommento.Text = ResourcesLang(387) & " :"
        btnMassimo.Text = ResourcesLang(400) & " [F3]" 'Usa valore massimo
        btnScriviSimb.Text = ResourcesLang(669) & " [F4]" 'Imposta
        btnSalvaComm.Text = ResourcesLang(670) & " [F5]" 'Salva
        btnSfogliaData.Text = ResourcesLang(442) & " [F6]" 'Sfoglia data
        lblMinimo.Text = ResourcesLang(274) & " :"
        lblDECHEX.Text = ResourcesLang(907) & " : "
        lblComPort.Text = "COM :"
        lblIndStrumento.Text = ResourcesLang(276) & " :"
        lblIndPLC.Text = ResourcesLang(278) & " :"
        lblDimensione.Text = ResourcesLang(228) & " :"
        lblCifreDecimali.Text = ResourcesLang(280) & " :"
        lblBitIndex.Text = "Bit Index :"
        lblUpdateTime.Text = "Update Time :"
        lblNumCurve.Text = ResourcesLang(283) & " :"
        lblNumRef.Text = "Num Ref :"
        lblDivAsseX.Text = ResourcesLang(281) & " :"
        lblRef0.Text = "Ref 0 :"
        lblRef1.Text = "Ref 1 :"
        chkENA.Text = ResourcesLang(284)
        chkRFS.Text = ResourcesLang(285)
        chkINIBIT.Text = ResourcesLang(287)
        chkPWD.Text = ResourcesLang(861)
        chkREM.Text = ResourcesLang(288)
        chkRIC.Text = ResourcesLang(289)
        chkSWAP.Text = ResourcesLang(1397)
        chkIMM.Text = ResourcesLang(290)
        chkOMR_HEX.Text = ResourcesLang(291)
        chkHIDDEN.Text = ResourcesLang(1407)
        chkINDEX.Text = ResourcesLang(292)
        chkENG.Text = ResourcesLang(293)
        chkSCALE.Text = ResourcesLang(294)
        lblValoreA.Text = ResourcesLang(585)
        lblValoreB.Text = ResourcesLang(586)
        lblIndIndice.Text = ResourcesLang(588) & " :"
        lblNumElementi.Text = ResourcesLang(587)
        lblCopiaVar.Text = ResourcesLang(905)

        GroupBoxImpostazioni.Text = ResourcesLang(167) 'Opzioni
        btnCopiaVar.Text = ResourcesLang(13) 'Copia
        btnScriviNomeInSimbolico.Text = ResourcesLang(983) 'Nome in simbolico
        GroupBoxScaleVal.Text = ResourcesLang(1093) 'Scala val
        GroupBoxScaleBit.Text = ResourcesLang(1094) 'Scala Bit
        ToolTipHelp.SetToolTip(btnCopiaVar, ResourcesLang(987))
        ToolTipHelp.SetToolTip(btnScriviNomeInSimbolico, ResourcesLang(986))
        ToolTipHelp.SetToolTip(lblHelpDataRead, ResourcesLang(1424))

    End Sub

    Private Sub CheckDataWrEnable(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtMaxREM.LostFocus, txtMinREM.LostFocus, txtIndIndice.LostFocus, txtBitZero.LostFocus, txtBitRef.LostFocus,
            txtValRef.LostFocus, txtValZero.LostFocus
        ' A single character gets a leading zero when the box loses focus, so "5" becomes "05";
        ' longer or empty text is left as it is.
        Dim txt As KryptonTextBox = sender
        If txt.Text.Length = 1 Then txt.Text = "0" & txt.Text

    End Sub

    ''' <summary>
    ''' Scans only the first child of the form, one level into panels, and into the first child of
    ''' each group box, so text boxes nested deeper get no handlers. Each call attaches another full
    ''' set of handlers.
    ''' </summary>
    Private Sub SetupEventHandlers()

        For Each Ctrl As Control In Me.Controls.Item(0).Controls
            If TypeOf Ctrl Is KryptonTextBox Then
                AggiungiEventiTextBox(Ctrl)
            ElseIf TypeOf Ctrl Is KryptonPanel Then
                For Each subCtrl As Control In Ctrl.Controls
                    If TypeOf subCtrl Is KryptonTextBox Then AggiungiEventiTextBox(subCtrl)
                Next
            ElseIf TypeOf Ctrl Is KryptonGroupBox Then
                For Each subCtrl As Control In Ctrl.Controls(0).Controls
                    If TypeOf subCtrl Is KryptonTextBox Then AggiungiEventiTextBox(subCtrl)
                Next
            End If
        Next
    End Sub
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        Dim txt As KryptonTextBox = Ctrl
        ' These four boxes hold free text, so they get no selection, digit filter or range clamp.
        If txt.Name = "txtSimbolico" Or txt.Name = "txtCommento" Or txt.Name = "txtNomeVar" Or txt.Name = "txtDescrizione" Then
            Exit Sub
        End If
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown
    End Sub
    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim txt As KryptonTextBox = CType(sender, KryptonTextBox)
        ' Selecting everything lets a new number replace the old one instead of being appended to
        ' it.
        If txt IsNot Nothing Then txt.SelectAll()
    End Sub
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim txtFiltrato As KryptonTextBox = CType(sender, KryptonTextBox)
        ' Any Alt or Ctrl combination is dropped before the digit checks run.
        If e.Alt Or e.Control Then e.SuppressKeyPress = True
        ' Hex input applies only to the minimum and maximum boxes while the HEX option is checked,
        ' and there letters A to F are allowed too; Shift with a top row digit is refused, so
        ' symbols and the minus sign cannot be typed.
        If rbHEX.Checked And (txtFiltrato.Name = "txtMinimo" Or txtFiltrato.Name = "txtMassimo") Then
            If (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.F) OrElse
                    ((e.KeyCode >= Keys.D0) AndAlso (e.KeyCode <= Keys.D9) AndAlso Not e.Shift) OrElse
                    ((e.KeyCode >= Keys.NumPad0) AndAlso (e.KeyCode <= Keys.NumPad9)) OrElse
                    e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse
                    e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse
                    e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right Then
            Else
                e.SuppressKeyPress = True
            End If
        Else
            ' Every other box accepts only plain digits, numpad digits and editing or cursor keys;
            ' anything else is suppressed by the empty Then branch falling through to Else.
            If ((e.KeyCode >= Keys.D0) AndAlso (e.KeyCode <= Keys.D9) AndAlso Not e.Shift) OrElse
                    ((e.KeyCode >= Keys.NumPad0) AndAlso (e.KeyCode <= Keys.NumPad9)) OrElse
                    e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete OrElse
                    e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End OrElse
                    e.KeyCode = Keys.Insert OrElse e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right Then
            Else
                e.SuppressKeyPress = True
            End If
        End If
    End Sub
    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim maxvalue As Long
        Dim minvalue As Long, Valore As Long
        Dim txt As KryptonTextBox = CType(sender, KryptonTextBox)
        Dim testo As String = txt.Text
        ' While the form is loading its values, no validation takes place.
        If FlgLoad Then Exit Sub

        Try
            If (txt.Name <> "txtIndirizzoVar" And txt.Text = String.Empty) Then
                ' Emptied boxes become "0", which re-enters this handler; testo still holds the
                ' empty string, so this pass clamps nothing.
                txt.Text = "0"
            End If
            ' Only txtENGy has a lower limit of 1; all other fields start at 0.
            minvalue = If(txt.Name = "txtENGy", 1, 0)
            Select Case txt.Name
                Case "txtValZero", "txtValRef", "txtBitZero", "txtBitRef", "txtIndIndice", "txtMinREM", "txtMaxREM"
                    If Terminale.Plc = False Then
                        maxvalue = 65535
                    Else
                        ' The limit is the number that starts five characters after the last
                        ' "DATA" in Terminale.Data, so text ending in "DATA 4096" gives 4096.
                        maxvalue = Convert.ToInt32(Terminale.Data.Substring(Terminale.Data.LastIndexOf("DATA") + 5))
                    End If
                Case "txtMinimo", "txtMassimo"
                    If chkREM.Checked Then
                        maxvalue = If(Terminale.Plc = False, 999999, NumDATA - 1)
                    Else
                        If cmbTipoVar.Text = "INT" Or cmbTipoVar.Text = "INT_0" Then
                            ' For signed types the minimum box allows one more than the maximum
                            ' box, so a WORD_WIDE minimum may reach 32768 while the maximum stops
                            ' at 32767.
                            maxvalue = If(cmbDimensione.Text = "WORD_WIDE", 32767L, 2147483647L)
                            If txt.Name = "txtMinimo" Then
                                maxvalue = maxvalue + 1
                            End If
                        Else
                            maxvalue = If(cmbDimensione.Text = "WORD_WIDE", 65535L, 2147483647L)
                        End If
                        If rbHEX.Checked Then
                            'rbHEX.Checked=true visualizza in esadecimale altrimenti i valori composti da lettere davano errore numerico
                            'questa routine è stata inserita per risolvere il problema
                            Dim OutPut As Long = Convert.ToInt64(txt.Text, 16)
                            ' Hex text is converted to decimal only for the range check, so "FF"
                            ' is tested as 255; text that is not valid hex throws and ends in the
                            ' Catch.
                            testo = OutPut.ToString()
                        End If
                    End If
                Case "txtIndirizzoVar"
                    If (Terminale.Plc = True And cmbComPort.Text = "INTERNAL") Then
                        Select Case cmbIndirizzoVar.Text
                            Case "DATA"
                                ' With option 11 set, DATA addresses 10000 to 10006 may go up to
                                ' 99999; other DATA addresses are limited by NumDATA.
                                If Terminale.Opzioni(11) AndAlso IsNumeric(testo) AndAlso Convert.ToInt64(testo) >= 10000 AndAlso Convert.ToInt64(testo) <= 10006 Then
                                    maxvalue = 99999
                                Else
                                    maxvalue = NumDATA - 1
                                End If
                            Case "TIMER"
                                maxvalue = NumTIM - 1
                            Case "COUNTER"
                                maxvalue = NumCNT - 1
                            Case Else
                                maxvalue = 256
                        End Select
                    Else
                        maxvalue = 65535
                    End If
                Case "txtMovingMinX", "txtMovingMaxX"
                    If ElencoVariabili(SelectVar).Ref_0 <> String.Empty AndAlso IsNumeric(ElencoVariabili(SelectVar).Ref_0) Then
                        ' The limit leaves room for the reference offset, so XMax 800 with Ref_0
                        ' "100" allows at most 700; a missing or non-numeric offset uses the full
                        ' width.
                        maxvalue = Terminale.XMax - CInt(ElencoVariabili(SelectVar).Ref_0)
                    Else
                        maxvalue = Terminale.XMax
                    End If
                Case "txtMovingMinY", "txtMovingMaxY"
                    If ElencoVariabili(SelectVar).Ref_1 <> String.Empty AndAlso IsNumeric(ElencoVariabili(SelectVar).Ref_1) Then
                        maxvalue = Terminale.YMax - CInt(ElencoVariabili(SelectVar).Ref_1)
                    Else
                        maxvalue = Terminale.YMax
                    End If
                Case "txtVTime", "txtVDelta"
                    maxvalue = 255
                Case Else
                    maxvalue = 65535
            End Select
        Catch ex As Exception
            ' After any error the limit becomes 0, so the Finally block clamps any positive value
            ' it can still parse down to 0.
            maxvalue = 0
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Text that does not parse as a Long, such as hex letters whose conversion failed, is
            ' left untouched here.
            If Long.TryParse(testo, Valore) Then
                If Valore < minvalue Then
                    txt.Text = minvalue.ToString()
                End If
                If Valore > maxvalue Then
                    txt.Text = maxvalue.ToString
                    If txt.Name = "txtMinimo" Or txt.Name = "txtMassimo" Then
                        If rbHEX.Checked Then
                            ' In hex mode the clamped value is written back in hex, so an unsigned
                            ' WORD_WIDE maximum shows "FFFF" rather than 65535.
                            txt.Text = Hex(maxvalue)
                        End If
                    End If
                End If
            End If
        End Try
    End Sub

    Private Sub cmbUpdateTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUpdateTime.SelectedIndexChanged
        ' A new update time can change which options apply, so the controls for the selected
        ' variable are shown again.
        VisualizzaOggetti(SelectVar)
    End Sub
End Class
