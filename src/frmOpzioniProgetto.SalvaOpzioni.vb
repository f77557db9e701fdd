' Fills in and applies the project-options dialog of a partial form. One routine sets every
' caption, group title, grid header and tooltip from the ResourcesLang table. The Cancel handler
' rebuilds the project from a temporary save file. The OK handler may first check a main COM
' change through AggiornaMainCom, then runs SalvaOpzioniProgetto, which places its changes between
' two SalvaUndo(12, …) calls. Both handlers report the outcome through FlgOK before closing the
' form. Option Compare Text makes this module's = and <> string comparisons case-insensitive,
' while String.Contains calls stay ordinal and case-sensitive.
Option Compare Text

Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmOpzioniProgetto
    Inherits KryptonForm

    ''' <summary>
    ''' Changes display text only, taking ResourcesLang entries by index. It reads the Terminale
    ''' flags Microprocessore, Plc, CanOpen and Versione_D only to choose between caption variants,
    ''' and changes no project data. Most labels get a trailing " :" and each section toggle gets a
    ''' key hint such as " [F1]".
    ''' </summary>
    Private Sub AggiornaTestiOpzioniProgetto()
        ' Traduco i testi delle opzioni

        Me.Text = ResourcesLang(93)
        btnAnnulla.Text = ResourcesLang(10)
        btnOK.Text = ResourcesLang(238)

        ' Generale
        CheckButtonGenerale.Text = ResourcesLang(145) + " [F1]"
        GroupBoxGenerale.Text = ResourcesLang(145)
        Me.lblDescrizioneProgetto.Text = ResourcesLang(154) + " :"
        Me.lblPaginaIniziale.Text = ResourcesLang(166) + " :"
        lblMainCOM.Text = ResourcesLang(155) + " :"
        Me.lblAlarmScroll.Text = ResourcesLang(156) + " :"
        Me.lblTCiclo.Text = ResourcesLang(152) + " :"
        lblSetCaratteri.Text = ResourcesLang(151) + " :"
        GroupBoxModem.Text = ResourcesLang(1183)
        lblModem.Text = ResourcesLang(56) + " :"
        lblTipoModem.Text = ResourcesLang(204) + " :"
        Me.lblTimePaginaIniziale.Text = ResourcesLang(157) + " :"

        ' Contains ignores Option Compare Text, so only a Microprocessore string holding "ARM" in
        ' upper case, on a non-PLC terminal, gets the "Init./" prefix.
        If Terminale.Microprocessore.Contains("ARM") AndAlso Not Terminale.Plc Then
            lblComDelay.Text = "Init./" + ResourcesLang(158) + ":"
        Else
            lblComDelay.Text = ResourcesLang(158) + " :"
        End If
        Me.lblRxDelay485.Text = ResourcesLang(159) + " :"
        lblUserIntInibit.Text = ResourcesLang(1339) + " :"
        lblEnco0Inibit.Text = ResourcesLang(1444) + " :"
        lblTimerIntTime.Text = ResourcesLang(1328) + " :"
        rbUserIntIni_Fisso.Text = ResourcesLang(1347)
        rbUserIntIni_Variabile.Text = ResourcesLang(1348)
        btnParamFIFO.Text = ResourcesLang(1338) + " [F6]"
        Me.lblLocalAlarmAddr.Text = ResourcesLang(160) + " :"
        Me.lblIniWrEnable.Text = ResourcesLang(161) + " :"
        Me.lblFinWrEnable.Text = ResourcesLang(162) + " :"
        Me.lblTimer.Text = ResourcesLang(163)
        Me.lblContatori.Text = ResourcesLang(164)
        Me.lblFiltri.Text = ResourcesLang(165)

        GroupBoxImpostazioni.Text = ResourcesLang(167)
        chkMultiPort.Text = ResourcesLang(168)
        chkMultiPLC.Text = ResourcesLang(169)
        chkPipeline.Text = ResourcesLang(170)
        chkLocal.Text = ResourcesLang(171)
        chkEnaPWM.Text = ResourcesLang(172)
        chkPipeHex.Text = ResourcesLang(173)
        chkShowVers.Text = ResourcesLang(174)
        chkStoricoAlr.Text = ResourcesLang(175)
        chkPolarAD.Text = ResourcesLang(176)
        chkClock.Text = ResourcesLang(177)
        chkBeeper.Text = ResourcesLang(178)
        chkBeepAlarm.Text = ResourcesLang(179)
        chkDAC.Text = ResourcesLang(180)
        chkLedAlarm.Text = ResourcesLang(181)
        chkNumkey.Text = ResourcesLang(182)
        chkWr06.Text = ResourcesLang(183)
        chkBackAlr.Text = ResourcesLang(184)
        ' Both stepper-motor checkboxes share one translated caption, told apart by " 0" and " 1".
        ' On save they map to EnaMotorePasso(0) and EnaMotorePasso(1).
        chkEnaMotor0.Text = ResourcesLang(185) + " 0"
        chkEnaMotor1.Text = ResourcesLang(185) + " 1"
        chkModemGPRS.Text = ResourcesLang(1157)
        chkUseFilter.Text = ResourcesLang(1156)

        ' Seriali
        CheckButtonSeriali.Text = ResourcesLang(153) + " [F2]"
        GroupBoxSeriali.Text = ResourcesLang(153)
        GroupBoxImpSeriali.Text = ResourcesLang(186)
        lblProtocollo.Text = ResourcesLang(187)
        lblBaudRate.Text = ResourcesLang(188)
        lblParita.Text = ResourcesLang(189)
        lblBit.Text = ResourcesLang(190)
        lblStop.Text = ResourcesLang(191)
        lblPlcAddr.Text = ResourcesLang(192)
        ' On CANopen or Versione_D terminals the PLC area label is the literal "Offset" instead of
        ' the translated text.
        lblPlcArea.Text = If(Terminale.CanOpen Or Terminale.Versione_D, "Offset", ResourcesLang(193))
        lblNrPlc.Text = ResourcesLang(194)
        GroupBoxPipeline.Text = ResourcesLang(170)
        lblPlc0Start.Text = "Plc 0 " + ResourcesLang(195)
        lblPlc1Start.Text = "Plc 1 " + ResourcesLang(195)
        lblNumPipeline.Text = ResourcesLang(196)
        lblInfoTimer.Text = ResourcesLang(236)
        lblInfoCAN.Text = ResourcesLang(1102)
        Me.lblTimerPipeline.Text = ResourcesLang(139)
        lblTerminaleSelezionato.Text = ResourcesLang(197) + " :"
        lblTipoProgrammazione.Text = ResourcesLang(198) + " :"
        btnConfigEspansioni.Text = ResourcesLang(205) + " [F7]"
        GroupBoxExpa.Text = ResourcesLang(206)
        lblNumEspansioni.Text = ResourcesLang(207) + " :"

        ' Variabili esterne
        CheckButtonVarEsterne.Text = ResourcesLang(208) + " [F3]"
        GroupBoxVarEsterne.Text = ResourcesLang(208)

        ' Nodi CAN
        CheckButtonNodiCAN.Text = ResourcesLang(210) + " [F4]"
        GroupBoxNodiCAN.Text = ResourcesLang(210)

        ' Variabili configurazione CAN
        CheckButtonConfCAN.Text = ResourcesLang(209) + " [F5]"
        GroupBoxConfCAN.Text = ResourcesLang(209)

        gbImpVarExt.Text = ResourcesLang(208)

        ' Bottoni variabili esterne
        btnAggiungiVar.Text = ResourcesLang(220)
        btnAggiungiXVar.Text = ResourcesLang(22) + " " + ResourcesLang(470)
        btnInserisciVar.Text = ResourcesLang(20) + " " + ResourcesLang(470)
        btnCancellaVar.Text = ResourcesLang(221)
        btnCancellaXVar.Text = ResourcesLang(23) + " X " + ResourcesLang(470)
        ' The consecutive-value buttons share just two tooltip entries, 1110 and 969. The same
        ' pattern repeats below for the CAN configuration buttons.
        ToolTipHelp.SetToolTip(btnSerVarExtConsecutivi, ResourcesLang(1110))
        ToolTipHelp.SetToolTip(btnAddrVarExtConsecutivi, ResourcesLang(969))
        ToolTipHelp.SetToolTip(btnOrigVarExtConsecutivi, ResourcesLang(969))
        ToolTipHelp.SetToolTip(btnDestVarExtConsecutivi, ResourcesLang(969))
        ToolTipHelp.SetToolTip(btnDimVarExtConsecutivi, ResourcesLang(1110))
        ToolTipHelp.SetToolTip(btnPosVarExtConsecutivi, ResourcesLang(1110))
        ToolTipHelp.SetToolTip(btnPDOVarExtConsecutivi, ResourcesLang(1110))
        ToolTipHelp.SetToolTip(btnSubIVarExtConsecutivi, ResourcesLang(969))
        ToolTipHelp.SetToolTip(btnAttrVarExtConsecutivi, ResourcesLang(1110))
        ToolTipHelp.SetToolTip(btnParVarExtConsecutivi, ResourcesLang(1110))

        ' Bottoni variabili di configurazione CAN
        btnAggiungiVarConfCan.Text = ResourcesLang(220)
        btnAggiungiXVarConfCan.Text = ResourcesLang(22) + " " + ResourcesLang(470)
        btnCancellaVarConfCan.Text = ResourcesLang(221)
        btnCancellaXVarConfCan.Text = ResourcesLang(23) + " X " + ResourcesLang(470)
        ToolTipHelp.SetToolTip(btnSerVarConfConsecutivi, ResourcesLang(1110))
        ToolTipHelp.SetToolTip(btnValVarConfConsecutivi, ResourcesLang(969))
        ToolTipHelp.SetToolTip(btnAddrVarConfConsecutivi, ResourcesLang(969))
        ToolTipHelp.SetToolTip(btnIndVarConfConsecutivi, ResourcesLang(969))
        ToolTipHelp.SetToolTip(btnSubVarConfConsecutivi, ResourcesLang(969))
        ToolTipHelp.SetToolTip(btnDimVarConfConsecutivi, ResourcesLang(1110))

        ' VAR. ESTERNE
        lblSeriale.Text = ResourcesLang(223) + " :"
        lblIndirizzo.Text = ResourcesLang(224) + " :"
        lblIndOrigine.Text = ResourcesLang(227) + " [DEC] :"
        lblDataDestinazione.Text = ResourcesLang(225) + " :"
        lblDimensione.Text = ResourcesLang(228) + " :"
        GroupBoxPDOSDO.Text = ResourcesLang(962)
        lblSubIndiceVarExt.Text = ResourcesLang(231) + " [DEC] :"
        rbNessuna.Text = ResourcesLang(232)
        rbLetturaContinua.Text = ResourcesLang(233)
        rbScritturaContinua.Text = ResourcesLang(234)
        rbLetturaINDEX.Text = ResourcesLang(963)
        rbScritturaINDEX.Text = ResourcesLang(980)
        rbInizializzazione.Text = ResourcesLang(1395)

        gbTimerVersioneD.Text = ResourcesLang(139)
        gbTimerCAN.Text = ResourcesLang(139)
        lblTimerVarExt.Text = ResourcesLang(237) + " :"
        lblTimVarExtCOM0.Text = ResourcesLang(237) + " COM 0 :"
        lblTimVarExtCOM1.Text = ResourcesLang(237) + " COM 1 :"
        lblTimVarExtCOM2.Text = ResourcesLang(237) + " COM 2 :"
        lblTimVarExtCOM3.Text = ResourcesLang(237) + " COM 3 :"
        lblTimVarExtCOM4.Text = ResourcesLang(237) + " COM 4 :"
        lblTimVarExtCOM5.Text = ResourcesLang(237) + " COM 5 :"
        lblTimVarExtCAN.Text = ResourcesLang(237) + " CAN 0 :"
        ' Column 0 of the external-variable grid keeps its designer header, and only columns 1 to
        ' 4 are relabelled. Column 1 gets a fixed, untranslated title.
        dgvVariabiliEsterne.Columns(1).HeaderText = "Id COM"
        dgvVariabiliEsterne.Columns(2).HeaderText = ResourcesLang(242)
        dgvVariabiliEsterne.Columns(3).HeaderText = ResourcesLang(223)
        dgvVariabiliEsterne.Columns(4).HeaderText = ResourcesLang(272)

        ' VAR. CONFIG. CAN
        dgvVarConfCAN.Columns(1).HeaderText = ResourcesLang(242)
        dgvVarConfCAN.Columns(2).HeaderText = ResourcesLang(223)
        dgvVarConfCAN.Columns(3).HeaderText = ResourcesLang(272)

        ' NODI
        dgvNodi.Columns(0).HeaderText = ResourcesLang(243)
        dgvNodi.Columns(1).HeaderText = ResourcesLang(245)
        dgvNodi.Columns(2).HeaderText = ResourcesLang(246)
        dgvNodi.Columns(3).HeaderText = ResourcesLang(244)

        ' Bottoni Nodi CAN
        btnAggiungiNodo.Text = ResourcesLang(247)
        btnAggiungiXNodi.Text = ResourcesLang(22) + " " + ResourcesLang(210)
        btnCancellaNodo.Text = ResourcesLang(248)
        btnCancellaXNodi.Text = ResourcesLang(23) + " X " + ResourcesLang(210)

        lblUDMCanTimeRec.Text = ResourcesLang(250)
        lblUDMTimeMonitor.Text = ResourcesLang(250) + " >= 2"
        lblCANGuardTime.Text = "CAN " + ResourcesLang(251) + " :"
        lblCANLifeTime.Text = "CAN " + ResourcesLang(252) + " :"
        lblUDMLifeTime.Text = ResourcesLang(253)
        lblUDMSyncNum.Text = ResourcesLang(253)
        lblCANSyncNum.Text = "CAN " + ResourcesLang(257) + " :"
        lblCANTimeUpdateOut.Text = "CAN " + ResourcesLang(254) + " :"
        lblCANTimeMonitor.Text = "CAN " + ResourcesLang(255) + " :"
        lblCANTimeRecovery.Text = "CAN " + ResourcesLang(256) + " :"

        ' On ARM the group title lists three values per port, and the COM 0 label shrinks to "COM
        ' 0 :", so the COM 0 recovery box moves to x = 64. Otherwise the longer translated label
        ' leaves the box at x = 200.
        If Terminale.Microprocessore.Contains("ARM") Then
            GroupBoxCOMTimeRecovery.Text = "COM : Time Recovery (1/10 sec.) - Master Delay (msec) - Slave Delay (msec)"
            lblCOM0TimeRecovery.Text = "COM 0 :"
            txtCOM0TimeRec.Left = 64
        Else
            GroupBoxCOMTimeRecovery.Text = "COM " + ResourcesLang(256) + " [" + ResourcesLang(250) + "]"
            lblCOM0TimeRecovery.Text = "COM " + ResourcesLang(256) + " :"
            txtCOM0TimeRec.Left = 200
        End If

        GroupBoxImpGenerali.Text = ResourcesLang(258) + " CAN"
        GroupBoxParamNodo.Text = ResourcesLang(260)
        lblNodeAddr.Text = ResourcesLang(224)

        ' The array maps the loop counter to the four parameter labels, so lblParametro2 gets the
        ' translated word followed by " 2 :".
        Dim lblParamNodo() As KryptonLabel
        For NumLbl As Byte = 0 To 3
            lblParamNodo = New KryptonLabel() {lblParametro0, lblParametro1, lblParametro2, lblParametro3}
            lblParamNodo(NumLbl).Text = ResourcesLang(261) + " " + NumLbl.ToString + " :"
        Next NumLbl

        gbImpVarConfCan.Text = ResourcesLang(167)
        Me.lblSerialeConfCan.Text = ResourcesLang(223) + " :"
        Me.lblValore.Text = ResourcesLang(262) + " :"
        Me.lblIndirizzoCAN.Text = ResourcesLang(224) + " :"
        Me.lblIndice.Text = ResourcesLang(263) + " :"
        Me.lblSubIndice.Text = ResourcesLang(231) + " :"
        Me.lblDimensioneCAN.Text = ResourcesLang(228) + " :"

        GroupBoxRemote.Text = ResourcesLang(990)
        lblIPAddr.Text = ResourcesLang(991) + " :"
        lblPorta.Text = ResourcesLang(992) + " :"
        lblTimePWD.Text = ResourcesLang(995) + " :"

        chkRemoteControl.Text = ResourcesLang(1406)
        chkCambioPaginaProgressivo.Text = ResourcesLang(1427)
        chkEnaEthernet.Text = "Ena ETHERNET"
        chkFiltraBitVar.Text = ResourcesLang(1433)
    End Sub

    ''' <summary>
    ''' Cancel handler. It discards edits by replaying TmpSave.ker from the Resources folder under
    ''' WorkDirectory, passing each line in order to ApriFileLogicPaint, then refreshing the
    ''' variable list in MDIMain. Whatever happens, FlgOK ends False and the form closes, so the
    ''' caller treats the dialog as cancelled even when the restore failed.
    ''' </summary>
    Private Sub Annulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Apro nuovamente il file per ripristinare eventuali modifiche fatte
        Dim TmpBuffer As String
        Dim Sr As StreamReader = Nothing

        TmpBuffer = String.Empty
        Try
            ' Encoding.Default is the system ANSI code page, so non-ASCII characters in the file
            ' are decoded with that code page.
            Sr = New StreamReader(WorkDirectory + "\Resources\TmpSave.ker", System.Text.Encoding.Default)

            Do While Not Sr.EndOfStream
                TmpBuffer = Sr.ReadLine()
                ' Lines are parsed one at a time in file order. An exception on any line skips the
                ' rest of the file and the variable-list refresh, and goes to the message box.
                ApriFileLogicPaint(TmpBuffer)
            Loop
            MDIMain.AggiornaElencoVariabili()
            Sr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' A missing file leaves Sr as Nothing, hence the check. When the Try has already
            ' closed the reader, it is closed here a second time.
            If Sr IsNot Nothing Then Sr.Close()
            FlgOK = False
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' OK handler. FlgOK is set True before anything else, so an early exit after a refused COM
    ''' change leaves it True while the form stays open. Only an exception inside
    ''' SalvaOpzioniProgetto clears it, and the form is then closed anyway.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Salvo i valori immessi nell' apposito form

        FlgOK = True

        ' Only non-PLC terminals whose main COM differs from the combo text, compared
        ' case-insensitively, go through AggiornaMainCom. It receives the current COM value, not
        ' the new one. A False result stops the save before any option is written.
        If (Not Terminale.Plc) AndAlso (Terminale.MainCom <> cmbMainCOM.Text) Then
            If Not AggiornaMainCom(Terminale.MainCom) Then
                Exit Sub
            End If
        End If

        ' UpdateSubKS_551 and AggiornaNomeVersioneDescrizione run after the save, so anything they
        ' read from Terminale already holds the new options.
        SalvaOpzioniProgetto()

        UpdateSubKS_551()

        AggiornaNomeVersioneDescrizione()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the dialog's controls into the terminal settings. It first makes the working copies
    ''' TmpTerm and TmpExpa live as Terminale and Espansioni, then writes the fields through
    ''' TmpTerm2 in two With blocks, flushes the selected grid rows and refreshes the dependent
    ''' views. A failed conversion goes to the Catch, which shows the message and clears FlgOK.
    ''' Assignments made before the failure stay, and the closing undo snapshot and display refresh
    ''' are skipped.
    ''' </summary>
    Private Sub SalvaOpzioniProgetto()

        Dim TmpTerm2 As StrutturaTerminale

        ' For an existing project the undo state is captured before Terminale is replaced. New
        ' projects get no undo entries from this method.
        Try
            ' Copio i valori del terminale immessi nella prima fase
            If Not FlgNewPrj Then SalvaUndo(12, True)

            ' The working copies edited on the dialog's other pages become the live terminal and
            ' expansion data here, before the control values are applied.
            Terminale = TmpTerm
            Espansioni = TmpExpa

            ' Salvo una copia per la conversione della versione
            TmpTerm2 = Terminale
            ' Salvo i valori generali
            With TmpTerm2
                .Descrizione = Me.txtDescrizioneProgetto.Text
                ' Convert.ToInt16 throws on empty, non-numeric or out-of-range text (outside
                ' -32768 to 32767), which jumps straight to the Catch.
                .ComDelay = Convert.ToInt16(Me.txtComDelay.Text)
                .ModeTermIniDelay = Convert.ToInt16(Me.txtTermIniDelay.Text)
                .RxDelay485 = Convert.ToInt16(Me.txtRxDelay485.Text)
                ' Variable mode is stored by adding 32768 (bit 15) to the entered value. For
                ' example, 100 becomes 32868 when rbUserIntIni_Variabile is checked and stays 100
                ' in fixed mode.
                If Me.rbUserIntIni_Variabile.Checked Then
                    .UserIntInibit = 32768 + Convert.ToInt32(Me.txtUserIntInibit.Text)
                Else
                    .UserIntInibit = Convert.ToInt32(Me.txtUserIntInibit.Text)
                End If
                .Enco_0_Inibit = Convert.ToInt32(Me.txtEnco0Inibit.Text)
                .TimerIntTime = Convert.ToInt32(Me.txtTimerIntTime.Text)
                ' From here on, text fields are assigned as entered, with no conversion or range
                ' check in this method.
                .TimePWD = txtTimePWD.Text
                .LocalAlarmAddr = Me.txtLocalAlarmAddr.Text
                .IniWrDataEnable = Me.txtIniWrEnable.Text
                .FinWrDataEnable = Me.txtFinWrEnable.Text
                .MultiPort = Me.chkMultiPort.Checked
                .MultiPlc = Me.chkMultiPLC.Checked
                .Pipeline = Me.chkPipeline.Checked
                .Local = Me.chkLocal.Checked
                .EnaPWM = Me.chkEnaPWM.Checked
                .PipeHex = Me.chkPipeHex.Checked
                .ShowVersion = Me.chkShowVers.Checked
                .StoricoAllarmi = Me.chkStoricoAlr.Checked
                .AD7730_Polar = Me.chkPolarAD.Checked
                .TimePID = Me.chkTimePID.Checked
                .DisplayRemoto = Me.chkDisplayRemoto.Checked
                .RemoteControl = Me.chkRemoteControl.Checked
                .CambioPaginaProgressivo = Me.chkCambioPaginaProgressivo.Checked
                .EnaEthernet = Me.chkEnaEthernet.Checked
                .AlarmKeys = Me.chkAlarmKeys.Checked
                .Ena_Modem_Telit = Me.chkModemGPRS.Checked
                .Ena_Inp_Filters = Me.chkUseFilter.Checked
                .Clock = Me.chkClock.Checked
                .Beeper = Me.chkBeeper.Checked
                .BeepAlarm = Me.chkBeepAlarm.Checked
                .BeepEEprom = Me.chkBeepEEprom.Checked
                .Dac_Ena = Me.chkDAC.Checked
                .LedAlarm = Me.chkLedAlarm.Checked
                .NumKey = Me.chkNumkey.Checked
                .WriteModeModbus = Me.chkWr06.Checked
                .BackgroundAlarm = Me.chkBackAlr.Checked
                .EnaMotorePasso(0) = Me.chkEnaMotor0.Checked
                .EnaMotorePasso(1) = Me.chkEnaMotor1.Checked
                ' The combo text is stored only after OK_Click has let any change of main COM
                ' through AggiornaMainCom.
                .MainCom = Me.cmbMainCOM.Text
                ' SelectedIndex is stored, so these settings depend on the order of the combo
                ' items. A combo with nothing selected stores -1.
                .TCiclo = Me.cmbTCiclo.SelectedIndex
                .SetCaratteri = Me.cmbSetCaratteri.SelectedIndex
                ' The modem string joins the model and its line type. For example, model "M" with
                ' type index 1 becomes "M-GSM", and any other index, including -1, gives
                ' "M-ANALOG".
                .Modem = Me.cmbModem.Text + "-" + If(Me.cmbTipoModem.SelectedIndex = 1, "GSM", "ANALOG")
                ' Devono essere resettati alla tastiera
                If .Display <> "NONE" Then
                    ' Page and alarm-scroll settings are kept only when a display is set. A
                    ' Display of "NONE", in any letter case, resets all three to 0.
                    .All_Scroll = Me.cmbAlarmScroll.SelectedIndex
                    .Ini_Page = Me.cmbPaginaIniziale.SelectedIndex
                    .TimePaginaIniz = Convert.ToInt16(Me.txtTimePaginaIniziale.Text)
                Else
                    .All_Scroll = 0
                    .Ini_Page = 0
                    .TimePaginaIniz = 0
                End If
                ' Non-CANopen terminals keep their previous CAN protocol and baud rate unchanged.
                If .CanOpen Then
                    .ProtoCan = Me.cmbProtoCan.Text
                    .BaudCan = Me.cmbBaudRateCan.Text
                End If
                ' The Ethernet protocol is written only for ARM terminals with Opzioni(18) set.
                ' Otherwise ProtoETH keeps its previous value.
                If .Microprocessore.Contains("ARM") Then
                    If .Opzioni(18) Then
                        .ProtoETH = Me.cmbProtoETH.Text
                    End If
                End If

                ' Verifico che non sia stato cambiato il terminale
                AggiornaOperandiEspansioni(.Espansioni, Me.cmbNumEspansioni.SelectedIndex)
                ' Assigned only after AggiornaOperandiEspansioni has received both the previous
                ' count in .Espansioni and the newly selected index. Swapping the two lines would
                ' pass it the new count twice.
                .Espansioni = Me.cmbNumEspansioni.SelectedIndex

                ' Each pipeline array holds four texts at indices 0 to 3: two start values, the
                ' count and the timer.
                .Pipe_0(0) = Me.txtPlc0Start0.Text
                .Pipe_0(1) = Me.txtPlc0Start1.Text
                .Pipe_0(2) = Me.txtNumber0.Text
                .Pipe_0(3) = Me.txtTimer0.Text
                .Pipe_1(0) = Me.txtPlc1Start0.Text
                .Pipe_1(1) = Me.txtPlc1Start1.Text
                .Pipe_1(2) = Me.txtNumber1.Text
                .Pipe_1(3) = Me.txtTimer1.Text
                ' Parametri generali
                .Guard_Time = Me.txtCANGuardTime.Text
                .Life_Time = Me.txtCANLifeTime.Text
                .Sync_Num = Me.txtCANSyncNum.Text
                .Time_Monitor = Me.txtCANTimeMonitor.Text
                .Time_Update = Me.txtCANTimeUpdateOut.Text
                ' Versione_D and Micro36109 terminals store a single COM 0 recovery time from one
                ' box. Other terminals store one time for each of COM 0 to 5, plus the CAN
                ' recovery time.
                If .Versione_D Or .Micro36109 Then
                    ' Tempo di recovery per la COM0
                    .Com_T_Recover(0) = Me.txtCOMTimeRecovery.Text
                Else
                    ' Tempi di recovery per le COM
                    .Com_T_Recover(0) = Me.txtCOM0TimeRec.Text
                    .Com_T_Recover(1) = Me.txtCOM1TimeRec.Text
                    .Com_T_Recover(2) = Me.txtCOM2TimeRec.Text
                    .Com_T_Recover(3) = Me.txtCOM3TimeRec.Text
                    .Com_T_Recover(4) = Me.txtCOM4TimeRec.Text
                    .Com_T_Recover(5) = Me.txtCOM5TimeRec.Text
                    .Can_T_Recover = Me.txtCANTimeRecovery.Text
                End If
                ' Choosing between one shared timer and seven per-port timers reads the flags of
                ' TmpTerm. In the per-port case, index 6 holds the CAN 0 timer.
                If TmpTerm.Versione_D Or TmpTerm.Micro36109 Then
                    .TimerVarExtCOM(0) = Me.txtTimerVarExt.Text
                Else
                    .TimerVarExtCOM(0) = Me.txtTimVarExtCOM0.Text
                    .TimerVarExtCOM(1) = Me.txtTimVarExtCOM1.Text
                    .TimerVarExtCOM(2) = Me.txtTimVarExtCOM2.Text
                    .TimerVarExtCOM(3) = Me.txtTimVarExtCOM3.Text
                    .TimerVarExtCOM(4) = Me.txtTimVarExtCOM4.Text
                    .TimerVarExtCOM(5) = Me.txtTimVarExtCOM5.Text
                    .TimerVarExtCOM(6) = Me.txtTimVarExtCAN.Text
                End If
                ' Master and slave delays are written for all six COM ports on every terminal
                ' type, whichever layout the recovery group shows.
                .Master_Delay(0) = Me.txtCOM0MasterDelay.Text
                .Master_Delay(1) = Me.txtCOM1MasterDelay.Text
                .Master_Delay(2) = Me.txtCOM2MasterDelay.Text
                .Master_Delay(3) = Me.txtCOM3MasterDelay.Text
                .Master_Delay(4) = Me.txtCOM4MasterDelay.Text
                .Master_Delay(5) = Me.txtCOM5MasterDelay.Text
                .Slave_Delay(0) = Me.txtCOM0SlaveDelay.Text
                .Slave_Delay(1) = Me.txtCOM1SlaveDelay.Text
                .Slave_Delay(2) = Me.txtCOM2SlaveDelay.Text
                .Slave_Delay(3) = Me.txtCOM3SlaveDelay.Text
                .Slave_Delay(4) = Me.txtCOM4SlaveDelay.Text
                .Slave_Delay(5) = Me.txtCOM5SlaveDelay.Text
            End With
            With TmpTerm2
                ' Parametri generali remoti
                .IP_Addr(0) = txtIPAddr0.Text
                ' The IP address is kept as four separate octet texts, with index 0 taken from the
                ' first box.
                .IP_Addr(1) = txtIPAddr1.Text
                .IP_Addr(2) = txtIPAddr2.Text
                .IP_Addr(3) = txtIPAddr3.Text
                .IP_Port = txtPorta.Text
                .TimeResetEth = txtTimeResetEth.Text
                .KS_552 = rbKS_552.Checked
                ' Salvo eventuali modifiche ai dati delle vari Griglie nel buffer temporaneo
                EseguiSalvataggioVarEsterna(IdSelItem(0))
                ' Indices 0, 1 and 2 of IdSelItem pair with the external-variable, node and
                ' CAN-configuration grids. These flushes come before the views below are
                ' refreshed.
                EseguiSalvataggioNodo(IdSelItem(1))
                EseguiSalvataggioVarConfig(IdSelItem(2))

                AggiornaStatusTastiera()
            End With
            ' TmpTerm2 is dropped once all fields are written. Later steps, such as the Plc test
            ' below, read Terminale directly.
            TmpTerm2 = Nothing

            ' Aggiorna eventuali caratteri speciali nell' apposita maschera
            MDIMain.AggiornaCaratteriSpeciali()
            AggiornaVarAreaProtocollo()
            ' Aggiorno tutte le maschere delle sim GPRS
            If Terminale.Plc Then MDIMain.AggiornatsmDebugGPRS()

            ' New projects skip the display refresh and the closing undo snapshot, matching the
            ' skipped opening snapshot. For existing projects the display is redrawn before the
            ' after-change state is saved under the same code 12.
            If Not FlgNewPrj Then
                ' Aggiorno la visualizzazione
                AggiornaDisplay()
                ' Salvo le modifiche fatte per l'undo
                SalvaUndo(12, False)
            End If

        Catch ex As Exception
            ' Catches conversion failures above as well as errors from the routines called.
            ' Clearing FlgOK overrides the True set by OK_Click, but OK_Click still closes the
            ' form.
            MessageBox.Show(ex.Message, ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
        End Try

    End Sub

End Class
