' Shows, hides, enables and places the project-options form's controls to match the selected
' terminal and the program edition, reading settings from two shared objects,
' Variabili_Costanti.Terminale and Variabili_Costanti.TmpTerm. VisualizzazioneOggetti does the
' whole pass: the settings checkboxes, then per-feature groups, then the six per-port rows, then
' the display-related fields, and finally it opens either the external-variables page or the
' general page. For the MELRATIA edition it ends by calling RiposizionaOggettiMelratia, which
' hides more controls and rebuilds a smaller layout. Option Compare Text makes every = and <>
' string comparison here case-insensitive, but it does not affect String.Contains, which stays
' case-sensitive.
Option Compare Text

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub VisualizzazioneOggetti()

        Try
            ' The shared FlgOnLoad flag is raised for the whole pass and lowered in the Finally
            ' block, so it is cleared even when an exception stops the pass early.
            Variabili_Costanti.FlgOnLoad = True
            Dim chk As KryptonCheckBox
            ' Each control in the panel is handled as a KryptonCheckBox. The names skipped below
            ' have their Enabled state set later in this method (the PWM and motor boxes at the
            ' Versione_D step, and the Ethernet and page-change boxes at the ARM,SERIES_700 step),
            ' so this loop must not overwrite them.
            For Each chk In GroupBoxImpostazioni.Panel.Controls
                If Not (chk.Name = "chkEnaPWM" OrElse chk.Name = "chkEnaMotor0" OrElse chk.Name = "chkEnaMotor1" OrElse chk.Name = "lblTimePID" _
                    OrElse chk.Name = "chkCambioPaginaProgressivo" OrElse chk.Name = "chkEnaEthernet") Then
                    ' A checkbox stays enabled only when its caption, upper-cased, is found in
                    ' SettingsView, so captions must match those entries. A disabled box is also
                    ' unchecked, so an unavailable setting never stays on. The MELRATIA edition
                    ' hides it as well.
                    chk.Enabled = IIf(Variabili_Costanti.TmpTerm.SettingsView.Contains(chk.Text.ToUpper), True, False)
                    If chk.Enabled = False Then
                        chk.Checked = False
                        If Variabili_Costanti.VERSIONE_PROGRAMMA = ENUM_VERSIONI.MELRATIA Then
                            chk.Visible = False
                        End If
                    End If
                End If
            Next
            ' This check reads Terminale, while most of the checks below read TmpTerm. The
            ' substring test is case-sensitive, so the processor text must contain
            ' "ARM,SERIES_700" exactly for these two boxes to appear.
            If Variabili_Costanti.Terminale.Microprocessore.Contains("ARM,SERIES_700") Then
                chkCambioPaginaProgressivo.Visible = True
                chkCambioPaginaProgressivo.Enabled = True
                chkCambioPaginaProgressivo.BringToFront()
                chkEnaEthernet.Visible = True
                chkEnaEthernet.Enabled = True
                chkEnaEthernet.BringToFront()
            Else
                chkCambioPaginaProgressivo.Visible = False
                chkCambioPaginaProgressivo.Enabled = False
                chkEnaEthernet.Visible = False
                chkEnaEthernet.Enabled = False
            End If
            ' The panel appears only when the upper-cased terminal name contains "KS_551" and the
            ' terminal is in PLC mode. For example, a name such as "ks_551x" with ModePLCTerm
            ' False keeps it hidden.
            PanelKS_552.Visible = IIf(Variabili_Costanti.Terminale.Nome.ToUpper.Contains("KS_551") AndAlso Variabili_Costanti.Terminale.ModePLCTerm, True, False)
            ' ImpostaModbusWriteMode runs first, so the Enabled state of chkWr06 is settled before
            ' the next line reads it. A disabled chkWr06 does not load the stored WriteModeModbus
            ' value and keeps its current check state.
            ImpostaModbusWriteMode()
            If chkWr06.Enabled Then chkWr06.Checked = Variabili_Costanti.Terminale.WriteModeModbus


            chkEnaPWM.Enabled = (Variabili_Costanti.TmpTerm.Versione_D And Not (chkEnaMotor0.Checked Or chkEnaMotor1.Checked))
            chkEnaMotor0.Enabled = (Variabili_Costanti.TmpTerm.Versione_D And Not chkEnaPWM.Checked)
            chkEnaMotor1.Enabled = (Variabili_Costanti.TmpTerm.Versione_D And Not chkEnaPWM.Checked)
            chkMultiPort.Checked = Variabili_Costanti.Terminale.MultiPort
            ' The five filter controls share one rule: they are shown only when TmpTerm.SetFiltri
            ' holds at least one entry, so an empty set hides the whole filter row.
            lblFiltri.Visible = IIf(Variabili_Costanti.TmpTerm.SetFiltri.Count > 0, True, False)
            lblInp.Visible = IIf(Variabili_Costanti.TmpTerm.SetFiltri.Count > 0, True, False)
            cmbFiltri.Visible = IIf(Variabili_Costanti.TmpTerm.SetFiltri.Count > 0, True, False)
            cmbTipoFiltri.Visible = IIf(Variabili_Costanti.TmpTerm.SetFiltri.Count > 0, True, False)
            lblUgualeINP.Visible = IIf(Variabili_Costanti.TmpTerm.SetFiltri.Count > 0, True, False)


            GroupBoxPipeline.Visible = chkPipeline.Checked
            PanelLocalAlr.Visible = Not Variabili_Costanti.TmpTerm.Plc
            GroupBoxExpa.Visible = Variabili_Costanti.TmpTerm.Plc
            GroupBoxRemote.Visible = Variabili_Costanti.TmpTerm.Opzioni(ENUM_OPZ.Remote_Disp)
            lblTimePWD.Visible = Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM")
            txtTimePWD.Visible = Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM")
            lblUDM_TimePWD.Visible = Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM")
            PanelTimerIntTime.Visible = Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM")
            btnParamFIFO.Visible = Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM")
            ' The COM delay row is hidden only for a terminal that is both ARM and Plc. The
            ' terminal-init delay row is shown only for ARM without Plc. So ARM+Plc hides both
            ' rows, ARM alone shows both, and a non-ARM processor shows only the COM delay.
            lblComDelay.Visible = Not Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM") OrElse Not Variabili_Costanti.TmpTerm.Plc
            txtComDelay.Visible = Not Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM") OrElse Not Variabili_Costanti.TmpTerm.Plc
            lblUDMComDelay.Visible = Not Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM") OrElse Not Variabili_Costanti.TmpTerm.Plc
            txtTermIniDelay.Visible = Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM") AndAlso Not Variabili_Costanti.TmpTerm.Plc
            lblUDMTermIniDelay.Visible = Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM") AndAlso Not Variabili_Costanti.TmpTerm.Plc

            lblInfoTimer.Visible = Not (Variabili_Costanti.TmpTerm.LadderInterpretato)

            PanelRs485.Visible = Variabili_Costanti.TmpTerm.Versione_D
            gbTimerVersioneD.Visible = Variabili_Costanti.TmpTerm.Versione_D Or Variabili_Costanti.TmpTerm.Micro36109
            lblCOMTimeRecovery.Visible = Variabili_Costanti.TmpTerm.Versione_D Or Variabili_Costanti.TmpTerm.Micro36109
            txtCOMTimeRecovery.Visible = Variabili_Costanti.TmpTerm.Versione_D Or Variabili_Costanti.TmpTerm.Micro36109
            lblUDMCOMTimeRecovery.Visible = Variabili_Costanti.TmpTerm.Versione_D Or Variabili_Costanti.TmpTerm.Micro36109
            btnConfigEspansioni.Visible = Variabili_Costanti.TmpTerm.Versione_D Or Variabili_Costanti.TmpTerm.CanOpen
            PanelWrEnable.Visible = Variabili_Costanti.TmpTerm.Versione_D Or Variabili_Costanti.TmpTerm.CanOpen
            If Variabili_Costanti.TmpTerm.Versione_D = False And Variabili_Costanti.TmpTerm.CanOpen = False And Variabili_Costanti.TmpTerm.Micro36109 = False Then CheckButtonVarEsterne.Visible = False
            gbTimerCAN.Visible = Variabili_Costanti.TmpTerm.CanOpen
            GroupBoxPDOSDO.Visible = Variabili_Costanti.TmpTerm.CanOpen
            ' On ARM processors the COM recovery group is always shown. On other processors it
            ' follows CanOpen.
            If Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM") Then
                GroupBoxCOMTimeRecovery.Visible = True
            Else
                GroupBoxCOMTimeRecovery.Visible = Variabili_Costanti.TmpTerm.CanOpen
            End If
            ' The equality test with "M91" ignores case because of Option Compare Text, but it
            ' still requires the whole processor string to match, unlike the Contains tests used
            ' elsewhere.
            CheckButtonNodiCAN.Visible = Variabili_Costanti.TmpTerm.CanOpen AndAlso Variabili_Costanti.TmpTerm.Microprocessore = "M91"
            CheckButtonConfCAN.Visible = Variabili_Costanti.TmpTerm.CanOpen AndAlso Variabili_Costanti.TmpTerm.Microprocessore = "M91"
            CheckButtonSeriali.Visible = Variabili_Costanti.VERSIONE_PROGRAMMA = ENUM_VERSIONI.PELVEMEX

            ' This assignment decides the final visibility of CheckButtonVarEsterne. Only PELVEMEX
            ' shows it, and only for a terminal that is both Plc and LadderInterpretato.
            If Variabili_Costanti.VERSIONE_PROGRAMMA = ENUM_VERSIONI.PELVEMEX Then
                CheckButtonVarEsterne.Visible = (Variabili_Costanti.Terminale.Plc AndAlso Variabili_Costanti.Terminale.LadderInterpretato)
            Else
                CheckButtonVarEsterne.Visible = False
            End If
            'GESTIONE INFOSETPORTE
            Dim lblCOMTimeRecS(5) As KryptonLabel
            ' These six-element arrays (indexes 0 to 5) map each port number to its controls. This
            ' lets the loop below address the rows for COM_0 to COM_5 by index instead of by name.
            lblCOMTimeRecS(0) = lblCOM0TimeRecovery
            lblCOMTimeRecS(1) = lblCOM1TimeRecovery
            lblCOMTimeRecS(2) = lblCOM2TimeRecovery
            lblCOMTimeRecS(3) = lblCOM3TimeRecovery
            lblCOMTimeRecS(4) = lblCOM4TimeRecovery
            lblCOMTimeRecS(5) = lblCOM5TimeRecovery
            Dim txtTim0LabelS(5) As KryptonTextBox
            txtTim0LabelS(0) = txtCOM0TimeRec
            txtTim0LabelS(1) = txtCOM1TimeRec
            txtTim0LabelS(2) = txtCOM2TimeRec
            txtTim0LabelS(3) = txtCOM3TimeRec
            txtTim0LabelS(4) = txtCOM4TimeRec
            txtTim0LabelS(5) = txtCOM5TimeRec
            Dim lblTimVarExtCOMS(5) As KryptonLabel
            lblTimVarExtCOMS(0) = lblTimVarExtCOM0
            lblTimVarExtCOMS(1) = lblTimVarExtCOM1
            lblTimVarExtCOMS(2) = lblTimVarExtCOM2
            lblTimVarExtCOMS(3) = lblTimVarExtCOM3
            lblTimVarExtCOMS(4) = lblTimVarExtCOM4
            lblTimVarExtCOMS(5) = lblTimVarExtCOM5
            Dim txtVarExtCOMs(5) As KryptonTextBox
            txtVarExtCOMs(0) = txtTimVarExtCOM0
            txtVarExtCOMs(1) = txtTimVarExtCOM1
            txtVarExtCOMs(2) = txtTimVarExtCOM2
            txtVarExtCOMs(3) = txtTimVarExtCOM3
            txtVarExtCOMs(4) = txtTimVarExtCOM4
            txtVarExtCOMs(5) = txtTimVarExtCOM5
            Dim TxtMasterSlaveS(5) As KryptonTextBox
            TxtMasterSlaveS(0) = txtCOM0MasterDelay
            TxtMasterSlaveS(1) = txtCOM1MasterDelay
            TxtMasterSlaveS(2) = txtCOM2MasterDelay
            TxtMasterSlaveS(3) = txtCOM3MasterDelay
            TxtMasterSlaveS(4) = txtCOM4MasterDelay
            TxtMasterSlaveS(5) = txtCOM5MasterDelay
            Dim TxtSlaveS(5) As KryptonTextBox
            TxtSlaveS(0) = txtCOM0SlaveDelay
            TxtSlaveS(1) = txtCOM1SlaveDelay
            TxtSlaveS(2) = txtCOM2SlaveDelay
            TxtSlaveS(3) = txtCOM3SlaveDelay
            TxtSlaveS(4) = txtCOM4SlaveDelay
            TxtSlaveS(5) = txtCOM5SlaveDelay
            Dim lblTIMEUDMVarExt(5) As KryptonLabel
            lblTIMEUDMVarExt(0) = lblUDMTimVarExtCOM0
            lblTIMEUDMVarExt(1) = lblUDMTimVarExtCOM1
            lblTIMEUDMVarExt(2) = lblUDMTimVarExtCOM2
            lblTIMEUDMVarExt(3) = lblUDMTimVarExtCOM3
            lblTIMEUDMVarExt(4) = lblUDMTimVarExtCOM4
            lblTIMEUDMVarExt(5) = lblUDMTimVarExtCOM5
            ' For each port I, the lookup key is "COM_" & I. For example, I = 2 checks for "COM_2"
            ' in TmpTerm.Seriali.
            For I As Integer = 0 To 5
                ' On ARM, the recovery, master-delay and slave-delay fields of a port are shown
                ' only when that port is listed in Seriali. On other processors, only the port-0
                ' recovery label and box are shown, and the master and slave fields are hidden for
                ' every port.
                If Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM") Then
                    lblCOMTimeRecS(I).Visible = IIf(Variabili_Costanti.TmpTerm.Seriali.Contains("COM_" & I), True, False)
                    txtTim0LabelS(I).Visible = IIf(Variabili_Costanti.TmpTerm.Seriali.Contains("COM_" & I), True, False)
                    TxtMasterSlaveS(I).Visible = IIf(Variabili_Costanti.TmpTerm.Seriali.Contains("COM_" & I), True, False)
                    TxtSlaveS(I).Visible = IIf(Variabili_Costanti.TmpTerm.Seriali.Contains("COM_" & I), True, False)
                Else
                    lblCOMTimeRecS(I).Visible = IIf(I = 0, True, False)
                    txtTim0LabelS(I).Visible = IIf(I = 0, True, False)
                    TxtMasterSlaveS(I).Visible = False
                    TxtSlaveS(I).Visible = False
                End If
                ' The unit caption is "1/10 sec." only when the terminal has neither CanOpen nor
                ' an ARM processor. Any CanOpen or ARM terminal gets "1/100 s.".
                If Variabili_Costanti.TmpTerm.CanOpen = False AndAlso Variabili_Costanti.TmpTerm.Microprocessore.Contains("ARM") = False Then
                    lblTIMEUDMVarExt(I).Text = "1/10 sec."
                Else
                    lblTIMEUDMVarExt(I).Text = "1/100 s."
                End If
                ' Unlike the fields above, the external-variable timing row depends only on
                ' Seriali, for every processor type.
                lblTimVarExtCOMS(I).Visible = IIf(Variabili_Costanti.TmpTerm.Seriali.Contains("COM_" & I), True, False)
                txtVarExtCOMs(I).Visible = IIf(Variabili_Costanti.TmpTerm.Seriali.Contains("COM_" & I), True, False)
                lblTIMEUDMVarExt(I).Visible = IIf(Variabili_Costanti.TmpTerm.Seriali.Contains("COM_" & I), True, False)

            Next

            ' A terminal whose display is "NONE" has no pages to show. It hides the start page,
            ' start-page time, character set and alarm scroll controls. The ToUpper call is
            ' redundant with Option Compare Text but harmless.
            lblPaginaIniziale.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            cmbPaginaIniziale.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            lblTimePaginaIniziale.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            txtTimePaginaIniziale.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            lblUDMTimePaginaIniziale.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            lblSetCaratteri.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            cmbSetCaratteri.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            lblAlarmScroll.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            cmbAlarmScroll.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)
            lblUDMAlarmScroll.Visible = IIf(Variabili_Costanti.Terminale.Display.ToUpper = "NONE", False, True)


            ' When frmSceltaVarExt is open, the external-variables page is shown. The grid row
            ' whose index equals SelectVarExt is then selected, scrolled into view and loaded, and
            ' the loop stops at that row. If no row has that index, the page is still opened but
            ' nothing is selected or loaded.
            If frmSceltaVarExt.Visible Then
                CheckButtonVarEsterne.Checked = True
                Dim dgv As DataGridViewRow
                For Each dgv In dgvVariabiliEsterne.Rows
                    If Variabili_Costanti.SelectVarExt = dgv.Index Then
                        Variabili_Costanti.FlgOnLoad = True
                        dgvVariabiliEsterne.Item(0, dgv.Index).Selected = True
                        dgvVariabiliEsterne.FirstDisplayedScrollingRowIndex = dgv.Index
                        CaricaDatiVariabileEsterna()
                        Variabili_Costanti.FlgOnLoad = False
                        Exit For
                    End If
                Next
            Else
                CheckButtonGenerale.Checked = True

            End If
            ' This runs last because it overrides visibility set above, such as showing the COM
            ' delay and hiding alarm scroll and PWD time, and then moves controls. Anything placed
            ' after it could undo the MELRATIA layout.
            If Variabili_Costanti.VERSIONE_PROGRAMMA = ENUM_VERSIONI.MELRATIA Then RiposizionaOggettiMelratia()
        Catch ex As Exception
            ' Any exception in the pass shows its message under the caption ResourcesLang(112),
            ' marks FlgOK False and closes the form. The Finally block still runs afterwards, so
            ' the options panel is made visible and FlgOnLoad is cleared even on this path.
            MessageBox.Show(ex.Message, Variabili_Costanti.ResourcesLang(112), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Variabili_Costanti.FlgOK = False
            Me.Close()
        Finally
            PanelOptProgetto.Visible = True
            Variabili_Costanti.FlgOnLoad = False
        End Try

    End Sub
    ''' <summary>
    ''' Builds the MELRATIA layout by hiding the controls this edition does not use and moving the
    ''' rest up into the freed space. Hidden controls keep their Top and Left values, so they serve
    ''' as anchors: lblMainCOM's row receives the start-page fields, and lblAlarmScroll's row
    ''' receives the start-page time.
    ''' </summary>
    Private Sub RiposizionaOggettiMelratia()
        lblMainCOM.Visible = False
        cmbMainCOM.Visible = False
        lblAlarmScroll.Visible = False
        cmbAlarmScroll.Visible = False
        lblUDMAlarmScroll.Visible = False
        GroupBoxModem.Visible = False
        GroupBoxSeriali.Visible = False
        GroupBoxVarEsterne.Visible = False
        GroupBoxNodiCAN.Visible = False
        GroupBoxConfCAN.Visible = False
        CheckButtonGenerale.Visible = False
        PanelTimerIntTime.Visible = False
        btnParamFIFO.Visible = False
        lblTimePWD.Visible = False
        txtTimePWD.Visible = False
        lblUDM_TimePWD.Visible = False
        lblSetCaratteri.Visible = False
        cmbSetCaratteri.Visible = False
        lblTimer.Visible = False
        lblTim.Visible = False
        cmbTimer.Visible = False
        lblUgualeTIM.Visible = False
        cmbTipoTimer.Visible = False
        lblContatori.Visible = False
        lblCnt.Visible = False
        cmbContatori.Visible = False
        lblUgualeCNT.Visible = False
        cmbTipoContatori.Visible = False
        lblPaginaIniziale.Top = lblMainCOM.Top
        cmbPaginaIniziale.Top = lblMainCOM.Top
        lblTimePaginaIniziale.Top = lblAlarmScroll.Top
        txtTimePaginaIniziale.Top = lblAlarmScroll.Top
        lblUDMTimePaginaIniziale.Top = lblAlarmScroll.Top
        ' These lines override the earlier Plc/ARM rule: MELRATIA always shows the COM delay row
        ' and always hides the terminal-init delay row.
        lblComDelay.Visible = True
        txtComDelay.Visible = True
        lblUDMComDelay.Visible = True
        txtTermIniDelay.Visible = False
        lblUDMTermIniDelay.Visible = False
        ' The COM delay row is pinned at a fixed Top of 87, and its text box and unit label are
        ' aligned to the same row.
        lblComDelay.Top = 87
        txtComDelay.Top = lblComDelay.Top
        lblUDMComDelay.Top = lblComDelay.Top
        ' The settings group takes over the hidden modem group's slot, shifted 20 pixels to the
        ' right and shortened to a height of 76.
        GroupBoxImpostazioni.Top = GroupBoxModem.Top
        GroupBoxImpostazioni.Left = GroupBoxModem.Left + 20
        GroupBoxImpostazioni.Height = 76
        chkShowVers.Top = 18
        chkShowVers.Left = 80
        ' The general group moves up to where the hidden CheckButtonGenerale sat, and gets a fixed
        ' size of 584 by 328.
        GroupBoxGenerale.Top = CheckButtonGenerale.Top
        GroupBoxGenerale.Width = 584
        GroupBoxGenerale.Height = 328
        ' PanelWrEnable is hidden but still moved onto PanelRs485's row, so that PanelTimCntInp
        ' below it can be placed using PanelWrEnable's Top plus its Height.
        PanelWrEnable.Visible = False
        PanelWrEnable.Top = PanelRs485.Top
        PanelTimCntInp.Top = PanelWrEnable.Top + PanelWrEnable.Height
        ' The bottom panel sits 10 pixels under the general group. For example, with
        ' GroupBoxGenerale.Top at 10, Panel.Top is 10 + 328 + 10 = 348. OK is placed 20 pixels
        ' right of the panel, and Annulla 6 pixels right of OK.
        Panel.Top = GroupBoxGenerale.Top + GroupBoxGenerale.Height + 10
        Panel.Left = GroupBoxGenerale.Left
        btnOK.Top = Panel.Top
        btnOK.Left = Panel.Left + Panel.Width + 20
        btnAnnulla.Top = Panel.Top
        btnAnnulla.Left = btnOK.Left + btnOK.Width + 6
        ' The form gets a fixed size of 621 by 425 before CenterToScreen, so the centring uses
        ' this final size.
        Me.Width = 621
        Me.Height = 425
        Me.CenterToScreen()

    End Sub

End Class
