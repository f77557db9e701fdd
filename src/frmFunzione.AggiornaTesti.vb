' Fills the form's captions from the indexed ResourcesLang string table, works out the allowed
' range for each of the four constant operands, and rebuilds the list of ladder functions.
' AggiornaTesti only writes text and tooltips. AggiornaTestoHelpConst(i) reads the operand type of
' FunzioniLadder(IdFun).Operandi(i) and the sign radio buttons, then writes the range into the
' help label and its Tag before re-running Controls_TextChanged on the matching constant box.
' AggiornaElencoFunzioni lists the entries of FunzioniLadder whose group equals the current
' selection in lstElenco.
Partial Public Class frmFunzione
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' The four operand slots each have the same set of controls, so they are gathered into
    ''' four-element arrays indexed 0 to 3 and one loop can caption every slot.
    ''' </summary>
    Private Sub AggiornaTesti()
        '###############################################################################
        '###############################################################################
        Me.Text = ResourcesLang(738)
        lblTitolo.Text = ResourcesLang(786)
        lblAvviso.Text = ResourcesLang(1247)
        btnAnnulla.Text = ResourcesLang(10)
        '######
        '###### SCHEDA DATI
        '######
        Dim GbDato(3) As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        GbDato(0) = GroupBoxDato_0
        GbDato(1) = GroupBoxDato_1
        GbDato(2) = GroupBoxDato_2
        GbDato(3) = GroupBoxDato_3
        Dim btnSfogliaD(3) As ComponentFactory.Krypton.Toolkit.KryptonButton
        btnSfogliaD(0) = btnSfogliaDati_0
        btnSfogliaD(1) = btnSfogliaDati_1
        btnSfogliaD(2) = btnSfogliaDati_2
        btnSfogliaD(3) = btnSfogliaDati_3
        Dim btnSimb(3) As ComponentFactory.Krypton.Toolkit.KryptonButton
        btnSimb(0) = btnScriviSimb_0
        btnSimb(1) = btnScriviSimb_1
        btnSimb(2) = btnScriviSimb_2
        btnSimb(3) = btnScriviSimb_3
        Dim btnSave(3) As ComponentFactory.Krypton.Toolkit.KryptonButton
        btnSave(0) = btnSalvaComm_0
        btnSave(1) = btnSalvaComm_1
        btnSave(2) = btnSalvaComm_2
        btnSave(3) = btnSalvaComm_3
        Dim Index(3) As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Index(0) = lblIndirizzo_0
        Index(1) = lblIndirizzo_1
        Index(2) = lblIndirizzo_2
        Index(3) = lblIndirizzo_3
        Dim Sim(3) As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Sim(0) = lblSimbolico_0
        Sim(1) = lblSimbolico_1
        Sim(2) = lblSimbolico_2
        Sim(3) = lblSimbolico_3
        Dim Comm(3) As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Comm(0) = lblCommento_0
        Comm(1) = lblCommento_1
        Comm(2) = lblCommento_2
        Comm(3) = lblCommento_3
        Dim Cost(3) As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Cost(0) = lblCostante_0
        Cost(1) = lblCostante_1
        Cost(2) = lblCostante_2
        Cost(3) = lblCostante_3

        Dim chkPunt(3) As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        chkPunt(0) = chkPuntatore_0
        chkPunt(1) = chkPuntatore_1
        chkPunt(2) = chkPuntatore_2
        chkPunt(3) = chkPuntatore_3
        Dim NomeOp(3) As ComponentFactory.Krypton.Toolkit.KryptonLabel
        ' The name labels sit one place off from the other arrays: slot 0 uses lblNome, and slot i
        ' uses lblNome_ with suffix i-1.
        NomeOp(0) = lblNome
        NomeOp(1) = lblNome_0
        NomeOp(2) = lblNome_1
        NomeOp(3) = lblNome_2
        Dim lblDECHEX(3) As Label
        lblDECHEX(0) = lblDECHEX_0
        lblDECHEX(1) = lblDECHEX_1
        lblDECHEX(2) = lblDECHEX_2
        lblDECHEX(3) = lblDECHEX_3
        Dim TabC(3) As TabPage
        TabC(0) = TabConst_0
        TabC(1) = TabConst_1
        TabC(2) = TabConst_2
        TabC(3) = TabConst_3
        Dim rbSI(3) As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        rbSI(0) = rbConSegno_0
        rbSI(1) = rbConSegno_1
        rbSI(2) = rbConSegno_2
        rbSI(3) = rbConSegno_3
        Dim rbNO(3) As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        rbNO(0) = rbSenzaSegno_0
        rbNO(1) = rbSenzaSegno_1
        rbNO(2) = rbSenzaSegno_2
        rbNO(3) = rbSenzaSegno_3

        For i As Integer = 0 To 3
            ' Group captions count from one, so slot 0 shows 1 and slot 3 shows 4.
            GbDato(i).Text = ResourcesLang(739) & " " & (i + 1).ToString
            ' Shortcut hints run two keys ahead of the slot: slot 0 shows F2 and slot 3 shows F5.
            ' The single operand buttons below then take F6, and the bit buttons take F7 to F9.
            btnSfogliaD(i).Text = ResourcesLang(442) & " [F" & (i + 2).ToString & "]"
            btnSimb(i).Text = ResourcesLang(669) & " [CTRL+F" & (i + 2).ToString & "]"
            btnSave(i).Text = ResourcesLang(670) & " [SHIFT+F" & (i + 2).ToString & "]"
            Index(i).Text = ResourcesLang(272) & " : "
            Sim(i).Text = ResourcesLang(273) & " : "
            Comm(i).Text = ResourcesLang(387) & " : "
            chkPunt(i).Text = ResourcesLang(858)
            ToolTipHelp.SetToolTip(chkPunt(i), ResourcesLang(1405))
            NomeOp(i).Text = ResourcesLang(446) & " : "
            lblDECHEX(i).Text = ResourcesLang(906) & " : "
            rbSI(i).Text = ResourcesLang(974)
            rbNO(i).Text = ResourcesLang(975)
            TabC(i).Text = ResourcesLang(774)
            Cost(i).Text = ResourcesLang(262) & " : "
        Next
        TabOperand_0.Text = ResourcesLang(759)
        btnSfoglia.Text = ResourcesLang(442) & " [F6]"
        btnScriviSimb.Text = ResourcesLang(669) & " [CTRL+F6]"
        btnSalvaComm.Text = ResourcesLang(670) & " [SHIFT+F6]"
        lblIndirizzo.Text = ResourcesLang(272) & " : "
        lblSimbolico.Text = ResourcesLang(273) & " : "
        lblCommOp.Text = ResourcesLang(387) & " : "
        TabLabel_0.Text = ResourcesLang(425)
        TabLabel_1.Text = ResourcesLang(1035)
        TabLabel_2.Text = ResourcesLang(138)
        lblHelpBit_0.Text = ResourcesLang(773) & " 0 " & ResourcesLang(468) & " 15"
        chkMascherato.Text = ResourcesLang(667)
        chkIncondizionato.Text = ResourcesLang(750)
        lblCodice.Text = ResourcesLang(785) & " : "
        '######
        '###### SCHEDA SYS
        '######
        TabSYS_2.Text = ResourcesLang(1120)
        lblTitleSys.Text = ResourcesLang(1121)
        lblHelpF12.Text = ResourcesLang(1325)
        lblInfoSys.Text = ResourcesLang(1122)
        lblSimbolicoBIT.Text = ResourcesLang(273) & " BIT : "
        lblCommentoBIT.Text = ResourcesLang(387) & " BIT : "
        btnSfogliaBit.Text = ResourcesLang(442) & " [F7]"
        btnScriviSimbBIT.Text = ResourcesLang(669) & " [F8]"
        btnSalvaCommBIT.Text = ResourcesLang(670) & " [F9]"
    End Sub


    ''' <summary>
    ''' i picks one of the four constant slots and must be 0 to 3, or the array lookups fail. The
    ''' range depends on which operand type appears in the operand string; W, L, F and T are tested
    ''' in that order and the first match wins.
    ''' </summary>
    Private Sub AggiornaTestoHelpConst(ByVal i As Integer)
        Dim lbl(3) As Label : lbl(0) = lblHelp_0 : lbl(1) = lblHelp_1 : lbl(2) = lblHelp_2 : lbl(3) = lblHelp_3
        Dim rbHEX(3) As ComponentFactory.Krypton.Toolkit.KryptonRadioButton : rbHEX(0) = rbDEC_0 : rbHEX(1) = rbDEC_1 : rbHEX(2) = rbDEC_2 : rbHEX(3) = rbDEC_3
        Dim rbSI(3) As ComponentFactory.Krypton.Toolkit.KryptonRadioButton : rbSI(0) = rbConSegno_0 : rbSI(1) = rbConSegno_1 : rbSI(2) = rbConSegno_2 : rbSI(3) = rbConSegno_3
        Dim rbNO(3) As ComponentFactory.Krypton.Toolkit.KryptonRadioButton : rbNO(0) = rbSenzaSegno_0 : rbNO(1) = rbSenzaSegno_1 : rbNO(2) = rbSenzaSegno_2 : rbNO(3) = rbSenzaSegno_3
        Dim pan(3) As ComponentFactory.Krypton.Toolkit.KryptonPanel : pan(0) = PanelSegno_0 : pan(1) = PanelSegno_1 : pan(2) = PanelSegno_2 : pan(3) = PanelSegno_3
        Dim dud(3) As DomainUpDown : dud(0) = dudSegno_0 : dud(1) = dudSegno_1 : dud(2) = dudSegno_2 : dud(3) = dudSegno_3
        Dim txt(3) As ComponentFactory.Krypton.Toolkit.KryptonTextBox : txt(0) = txtCostante_0 : txt(1) = txtCostante_1 : txt(2) = txtCostante_2 : txt(3) = txtCostante_3
        Dim Min As Int64 = 0 : Dim Max As Int64 = 0
        ' The up-down control shows only when signed is chosen. The sign panel is shown here and
        ' hidden again below for every type except W and L.
        dud(i).Visible = rbSI(i).Checked
        pan(i).Visible = True
        'CONST_W = &7FFF   Or &FFFF
        'CONST_L = &7FFFFFFF Or &FFFFFFFF
        'CONST_T = TIMER1 to TIMER900: 0-899 e CONST_T+1: valore puntatore Timer O-999
        'CONST_P = Parametro Macro	
        If FunzioniLadder(IdFun).Operandi(i).Contains("CONST_W") Then
            ' For a word constant, signed gives -32768 to 32767 and unsigned gives 0 to 65535.
            Min = If(rbSI(i).Checked, Short.MinValue, UShort.MinValue)
            Max = If(rbSI(i).Checked, Short.MaxValue, UShort.MaxValue)
        ElseIf FunzioniLadder(IdFun).Operandi(i).Contains("CONST_L") Then
            ' For a long constant, unsigned goes up to 4294967295. Min and Max are Int64 so that
            ' this value fits.
            Min = If(rbSI(i).Checked, Int32.MinValue, UInt32.MinValue)
            Max = If(rbSI(i).Checked, Int32.MaxValue, UInt32.MaxValue)
        ElseIf FunzioniLadder(IdFun).Operandi(i).Contains("CONST_F") Then
            'CONST_F : 0=Variabile OFF
            '          1=Variabile ON
            pan(i).Visible = False
            ' Flag and timer constants are forced to unsigned, and their sign panel stays hidden.
            rbSI(i).Checked = False
            rbNO(i).Checked = True
            Min = 0
            Max = 1
        ElseIf FunzioniLadder(IdFun).Operandi(i).Contains("CONST_T") Then
            'CONST_T = TIMER1 to TIMER900: 0-899 e CONST_T+1: valore puntatore Timer O-999
            pan(i).Visible = False
            rbSI(i).Checked = False
            rbNO(i).Checked = True
            Min = 0
            ' The upper bound follows the number of timers: with 900 timers the range is 0 to 899.
            Max = Terminale.SetTimer.Count - 1
        Else
            'CONST_? - CONST_D - CONST_U - CONST_P 
            pan(i).Visible = False
            rbSI(i).Checked = False
            rbNO(i).Checked = True
            Min = 0
            ' Any other constant type gets a fixed range of 0 to 65535.
            Max = 65535
        End If
        ' rbHEX holds the rbDEC buttons. When that button is checked, the range is shown in
        ' decimal; otherwise it is shown in hexadecimal.
        If rbHEX(i).Checked = True Then
            lbl(i).Text = ResourcesLang(773) & " " & Min.ToString & " " & ResourcesLang(468) & " " & Max.ToString
        Else
            ' In hexadecimal, a negative minimum is not converted. It becomes fixed text,
            ' -7FFFFFFF for long constants and -7FFF for the others. The maximum goes through Hex,
            ' so 65535 becomes FFFF and 4294967295 becomes FFFFFFFF.
            lbl(i).Text = ResourcesLang(773) & " " & (If(Min < 0, If(FunzioniLadder(IdFun).Operandi(i).Contains("CONST_L"), "-7FFFFFFF", "-7FFF"), Hex(Min))).ToString & " " & ResourcesLang(468) & " " & Hex(Max).ToUpper
        End If
        ' The Tag always keeps the upper bound as decimal text, whichever base the label shows.
        lbl(i).Tag = Max.ToString
        ' Calls the text-changed handler directly with no event arguments, so the current constant
        ' text is processed again under the new settings without waiting for the user to edit it.
        Controls_TextChanged(txt(i), Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds lstFunzioni from scratch, keeping only the functions whose group number matches the
    ''' selected index of lstElenco.
    ''' </summary>
    Private Sub AggiornaElencoFunzioni()
        lstFunzioni.Items.Clear()
        For i As Integer = 0 To FunzioniLadder.Count - 1
            ' If nothing is selected in lstElenco, SelectedIndex is -1 and only functions with
            ' group -1 would match.
            If FunzioniLadder(i).GruppoIstruzioni = lstElenco.SelectedIndex Then
                ' Pads the name to ten characters so the codes line up: a name like ADD gets seven
                ' spaces. A name longer than ten characters gives StrDup a negative count, which
                ' it rejects with an exception.
                lstFunzioni.Items.Add(FunzioniLadder(i).Nome & StrDup(10 - FunzioniLadder(i).Nome.Length, " "c) & " - " & FunzioniLadder(i).Codice)
            End If
        Next
        ' Selects the first entry. If no function matched, the list is empty and index 0 does not
        ' exist.
        lstFunzioni.SelectedIndex = 0
    End Sub
End Class
