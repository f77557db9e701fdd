Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        '
        'Panel
        '
        Me.Panel.Size = New System.Drawing.Size(288, 44)
        Me.Panel.TabIndex = 117
        '
        'lblProgrammazione
        '
        Me.lblProgrammazione.AutoSize = False
        Me.lblProgrammazione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblProgrammazione.Location = New System.Drawing.Point(161, 22)
        Me.lblProgrammazione.Name = "lblProgrammazione"
        Me.lblProgrammazione.Size = New System.Drawing.Size(122, 21)
        Me.lblProgrammazione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblProgrammazione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblProgrammazione.TabIndex = 35
        Me.lblProgrammazione.Values.Text = "Lista Istruzioni"
        '
        'lblNomeTerminale
        '
        Me.lblNomeTerminale.AutoSize = False
        Me.lblNomeTerminale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNomeTerminale.Location = New System.Drawing.Point(161, 2)
        Me.lblNomeTerminale.Name = "lblNomeTerminale"
        Me.lblNomeTerminale.Size = New System.Drawing.Size(122, 21)
        Me.lblNomeTerminale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNomeTerminale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNomeTerminale.TabIndex = 34
        Me.lblNomeTerminale.Values.Text = "DMX_16"
        '
        'lblTipoProgrammazione
        '
        Me.lblTipoProgrammazione.AutoSize = False
        Me.lblTipoProgrammazione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTipoProgrammazione.Location = New System.Drawing.Point(3, 22)
        Me.lblTipoProgrammazione.Name = "lblTipoProgrammazione"
        Me.lblTipoProgrammazione.Size = New System.Drawing.Size(158, 21)
        Me.lblTipoProgrammazione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTipoProgrammazione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTipoProgrammazione.TabIndex = 31
        Me.lblTipoProgrammazione.Values.Text = "Tipo di Programmazione :"
        '
        'lblTerminaleSelezionato
        '
        Me.lblTerminaleSelezionato.AutoSize = False
        Me.lblTerminaleSelezionato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTerminaleSelezionato.Location = New System.Drawing.Point(3, 2)
        Me.lblTerminaleSelezionato.Name = "lblTerminaleSelezionato"
        Me.lblTerminaleSelezionato.Size = New System.Drawing.Size(158, 21)
        Me.lblTerminaleSelezionato.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTerminaleSelezionato.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTerminaleSelezionato.TabIndex = 30
        Me.lblTerminaleSelezionato.Values.Text = "Terminale Selezionato :"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(702, 438)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(138, 44)
        Me.btnAnnulla.TabIndex = 116
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(558, 438)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(138, 44)
        Me.btnOK.TabIndex = 115
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "Salva ed Esci"
        '
        'CheckButtonConfCAN
        '
        Me.CheckButtonConfCAN.Location = New System.Drawing.Point(615, 3)
        Me.CheckButtonConfCAN.Name = "CheckButtonConfCAN"
        Me.CheckButtonConfCAN.Size = New System.Drawing.Size(225, 45)
        Me.CheckButtonConfCAN.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonConfCAN.TabIndex = 114
        Me.CheckButtonConfCAN.Values.Image = CType(resources.GetObject("CheckButtonConfCAN.Values.Image"), System.Drawing.Image)
        Me.CheckButtonConfCAN.Values.Text = "Configurazione CAN [F5]"
        '
        'CheckButtonNodiCAN
        '
        Me.CheckButtonNodiCAN.Location = New System.Drawing.Point(477, 3)
        Me.CheckButtonNodiCAN.Name = "CheckButtonNodiCAN"
        Me.CheckButtonNodiCAN.Size = New System.Drawing.Size(132, 45)
        Me.CheckButtonNodiCAN.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonNodiCAN.TabIndex = 113
        Me.CheckButtonNodiCAN.Values.Image = CType(resources.GetObject("CheckButtonNodiCAN.Values.Image"), System.Drawing.Image)
        Me.CheckButtonNodiCAN.Values.Text = "Nodi CAN [F4]"
        '
        'CheckButtonVarEsterne
        '
        Me.CheckButtonVarEsterne.Location = New System.Drawing.Point(292, 3)
        Me.CheckButtonVarEsterne.Name = "CheckButtonVarEsterne"
        Me.CheckButtonVarEsterne.Size = New System.Drawing.Size(179, 45)
        Me.CheckButtonVarEsterne.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonVarEsterne.TabIndex = 112
        Me.CheckButtonVarEsterne.Values.Image = CType(resources.GetObject("CheckButtonVarEsterne.Values.Image"), System.Drawing.Image)
        Me.CheckButtonVarEsterne.Values.Text = "Variabili Esterne [F3]"
        '
        'CheckButtonSeriali
        '
        Me.CheckButtonSeriali.Location = New System.Drawing.Point(154, 3)
        Me.CheckButtonSeriali.Name = "CheckButtonSeriali"
        Me.CheckButtonSeriali.Size = New System.Drawing.Size(132, 45)
        Me.CheckButtonSeriali.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonSeriali.TabIndex = 111
        Me.CheckButtonSeriali.Values.Image = CType(resources.GetObject("CheckButtonSeriali.Values.Image"), System.Drawing.Image)
        Me.CheckButtonSeriali.Values.Text = "Seriali [F2]"
        '
        'CheckButtonGenerale
        '
        Me.CheckButtonGenerale.Checked = True
        Me.CheckButtonGenerale.Location = New System.Drawing.Point(16, 3)
        Me.CheckButtonGenerale.Name = "CheckButtonGenerale"
        Me.CheckButtonGenerale.Size = New System.Drawing.Size(132, 45)
        Me.CheckButtonGenerale.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.CheckButtonGenerale.TabIndex = 110
        Me.CheckButtonGenerale.Values.Image = CType(resources.GetObject("CheckButtonGenerale.Values.Image"), System.Drawing.Image)
        Me.CheckButtonGenerale.Values.Text = "Generale [F1]"
        '
        'GroupBoxGenerale
        '
        Me.GroupBoxGenerale.Location = New System.Drawing.Point(16, 54)
        Me.GroupBoxGenerale.Name = "GroupBoxGenerale"
        '
        'GroupBoxGenerale.Panel
        '
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblUDMTermIniDelay)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.txtTermIniDelay)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.PanelTimerIntTime)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.GroupBoxModem)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.GroupBoxRemote)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.PanelWrEnable)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.PanelLocalAlr)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.txtComDelay)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblComDelay)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblTimePaginaIniziale)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblUDMComDelay)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblUDMTimePaginaIniziale)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblSetCaratteri)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.cmbSetCaratteri)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblUDMAlarmScroll)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.cmbMainCOM)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.cmbPaginaIniziale)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.cmbAlarmScroll)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.txtTimePaginaIniziale)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.txtDescrizioneProgetto)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblPaginaIniziale)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblAlarmScroll)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblMainCOM)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.lblDescrizioneProgetto)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.PanelTimCntInp)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.GroupBoxImpostazioni)
        Me.GroupBoxGenerale.Panel.Controls.Add(Me.PanelRs485)
        Me.GroupBoxGenerale.Size = New System.Drawing.Size(824, 378)
        Me.GroupBoxGenerale.TabIndex = 109
        Me.GroupBoxGenerale.Text = "Generale"
        Me.GroupBoxGenerale.Values.Heading = "Generale"
        Me.GroupBoxGenerale.Values.Image = CType(resources.GetObject("GroupBoxGenerale.Values.Image"), System.Drawing.Image)
        '
        'lblUDMTermIniDelay
        '
        Me.lblUDMTermIniDelay.AutoSize = False
        Me.lblUDMTermIniDelay.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTermIniDelay.Location = New System.Drawing.Point(163, 165)
        Me.lblUDMTermIniDelay.Name = "lblUDMTermIniDelay"
        Me.lblUDMTermIniDelay.Size = New System.Drawing.Size(28, 21)
        Me.lblUDMTermIniDelay.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTermIniDelay.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTermIniDelay.TabIndex = 74
        Me.lblUDMTermIniDelay.Values.Text = "sec"
        '
        'txtTermIniDelay
        '
        Me.txtTermIniDelay.Location = New System.Drawing.Point(128, 165)
        Me.txtTermIniDelay.MaxLength = 5
        Me.txtTermIniDelay.Name = "txtTermIniDelay"
        Me.txtTermIniDelay.Size = New System.Drawing.Size(35, 20)
        Me.txtTermIniDelay.TabIndex = 73
        Me.txtTermIniDelay.Text = "255"
        Me.txtTermIniDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelTimerIntTime
        '
        Me.PanelTimerIntTime.Controls.Add(Me.lblUDMEnco0Inibit)
        Me.PanelTimerIntTime.Controls.Add(Me.lblEnco0Inibit)
        Me.PanelTimerIntTime.Controls.Add(Me.txtEnco0Inibit)
        Me.PanelTimerIntTime.Controls.Add(Me.rbUserIntIni_Variabile)
        Me.PanelTimerIntTime.Controls.Add(Me.rbUserIntIni_Fisso)
        Me.PanelTimerIntTime.Controls.Add(Me.lblUDMUserIntInibit)
        Me.PanelTimerIntTime.Controls.Add(Me.lblUserIntInibit)
        Me.PanelTimerIntTime.Controls.Add(Me.lblUDMTimerIntTime)
        Me.PanelTimerIntTime.Controls.Add(Me.txtTimerIntTime)
        Me.PanelTimerIntTime.Controls.Add(Me.lblTimerIntTime)
        Me.PanelTimerIntTime.Controls.Add(Me.txtUserIntInibit)
        Me.PanelTimerIntTime.Controls.Add(Me.lblUserIntIni_Data)
        Me.PanelTimerIntTime.Location = New System.Drawing.Point(276, 111)
        Me.PanelTimerIntTime.Name = "PanelTimerIntTime"
        Me.PanelTimerIntTime.Size = New System.Drawing.Size(298, 78)
        Me.PanelTimerIntTime.TabIndex = 72
        '
        'lblUDMEnco0Inibit
        '
        Me.lblUDMEnco0Inibit.AutoSize = False
        Me.lblUDMEnco0Inibit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMEnco0Inibit.Location = New System.Drawing.Point(241, 54)
        Me.lblUDMEnco0Inibit.Name = "lblUDMEnco0Inibit"
        Me.lblUDMEnco0Inibit.Size = New System.Drawing.Size(45, 21)
        Me.lblUDMEnco0Inibit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMEnco0Inibit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMEnco0Inibit.TabIndex = 74
        Me.lblUDMEnco0Inibit.Values.Text = "msec"
        '
        'lblEnco0Inibit
        '
        Me.lblEnco0Inibit.AutoSize = False
        Me.lblEnco0Inibit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblEnco0Inibit.Location = New System.Drawing.Point(12, 54)
        Me.lblEnco0Inibit.Name = "lblEnco0Inibit"
        Me.lblEnco0Inibit.Size = New System.Drawing.Size(171, 21)
        Me.lblEnco0Inibit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblEnco0Inibit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblEnco0Inibit.TabIndex = 72
        Me.lblEnco0Inibit.Values.Text = "Inibizione ""ENCO 0"" :"
        '
        'txtEnco0Inibit
        '
        Me.txtEnco0Inibit.Location = New System.Drawing.Point(189, 54)
        Me.txtEnco0Inibit.MaxLength = 5
        Me.txtEnco0Inibit.Name = "txtEnco0Inibit"
        Me.txtEnco0Inibit.Size = New System.Drawing.Size(46, 20)
        Me.txtEnco0Inibit.TabIndex = 73
        Me.txtEnco0Inibit.Text = "0"
        Me.txtEnco0Inibit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbUserIntIni_Variabile
        '
        Me.rbUserIntIni_Variabile.AutoSize = False
        Me.rbUserIntIni_Variabile.Enabled = False
        Me.rbUserIntIni_Variabile.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbUserIntIni_Variabile.Location = New System.Drawing.Point(63, 51)
        Me.rbUserIntIni_Variabile.Name = "rbUserIntIni_Variabile"
        Me.rbUserIntIni_Variabile.Size = New System.Drawing.Size(97, 25)
        Me.rbUserIntIni_Variabile.TabIndex = 70
        Me.rbUserIntIni_Variabile.Values.Text = "Variabile"
        Me.rbUserIntIni_Variabile.Visible = False
        '
        'rbUserIntIni_Fisso
        '
        Me.rbUserIntIni_Fisso.AutoSize = False
        Me.rbUserIntIni_Fisso.Checked = True
        Me.rbUserIntIni_Fisso.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbUserIntIni_Fisso.Location = New System.Drawing.Point(189, 51)
        Me.rbUserIntIni_Fisso.Name = "rbUserIntIni_Fisso"
        Me.rbUserIntIni_Fisso.Size = New System.Drawing.Size(97, 25)
        Me.rbUserIntIni_Fisso.TabIndex = 69
        Me.rbUserIntIni_Fisso.Values.Text = "Fisso"
        Me.rbUserIntIni_Fisso.Visible = False
        '
        'lblUDMUserIntInibit
        '
        Me.lblUDMUserIntInibit.AutoSize = False
        Me.lblUDMUserIntInibit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMUserIntInibit.Location = New System.Drawing.Point(241, 29)
        Me.lblUDMUserIntInibit.Name = "lblUDMUserIntInibit"
        Me.lblUDMUserIntInibit.Size = New System.Drawing.Size(45, 21)
        Me.lblUDMUserIntInibit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMUserIntInibit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMUserIntInibit.TabIndex = 68
        Me.lblUDMUserIntInibit.Values.Text = "msec"
        '
        'lblUserIntInibit
        '
        Me.lblUserIntInibit.AutoSize = False
        Me.lblUserIntInibit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUserIntInibit.Location = New System.Drawing.Point(12, 29)
        Me.lblUserIntInibit.Name = "lblUserIntInibit"
        Me.lblUserIntInibit.Size = New System.Drawing.Size(171, 21)
        Me.lblUserIntInibit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUserIntInibit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUserIntInibit.TabIndex = 66
        Me.lblUserIntInibit.Values.Text = "Inibizione ""User Interrupt"" :"
        '
        'lblUDMTimerIntTime
        '
        Me.lblUDMTimerIntTime.AutoSize = False
        Me.lblUDMTimerIntTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimerIntTime.Location = New System.Drawing.Point(241, 4)
        Me.lblUDMTimerIntTime.Name = "lblUDMTimerIntTime"
        Me.lblUDMTimerIntTime.Size = New System.Drawing.Size(45, 21)
        Me.lblUDMTimerIntTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimerIntTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimerIntTime.TabIndex = 60
        Me.lblUDMTimerIntTime.Values.Text = "msec"
        '
        'txtTimerIntTime
        '
        Me.txtTimerIntTime.Location = New System.Drawing.Point(189, 4)
        Me.txtTimerIntTime.MaxLength = 5
        Me.txtTimerIntTime.Name = "txtTimerIntTime"
        Me.txtTimerIntTime.Size = New System.Drawing.Size(46, 20)
        Me.txtTimerIntTime.TabIndex = 65
        Me.txtTimerIntTime.Text = "0"
        Me.txtTimerIntTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTimerIntTime
        '
        Me.lblTimerIntTime.AutoSize = False
        Me.lblTimerIntTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimerIntTime.Location = New System.Drawing.Point(12, 4)
        Me.lblTimerIntTime.Name = "lblTimerIntTime"
        Me.lblTimerIntTime.Size = New System.Drawing.Size(171, 21)
        Me.lblTimerIntTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimerIntTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimerIntTime.TabIndex = 63
        Me.lblTimerIntTime.Values.Text = "Tempo ""Timer Interrupt"" :"
        '
        'txtUserIntInibit
        '
        Me.txtUserIntInibit.Location = New System.Drawing.Point(189, 29)
        Me.txtUserIntInibit.MaxLength = 5
        Me.txtUserIntInibit.Name = "txtUserIntInibit"
        Me.txtUserIntInibit.Size = New System.Drawing.Size(46, 20)
        Me.txtUserIntInibit.TabIndex = 67
        Me.txtUserIntInibit.Text = "0"
        Me.txtUserIntInibit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUserIntIni_Data
        '
        Me.lblUserIntIni_Data.AutoSize = False
        Me.lblUserIntIni_Data.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUserIntIni_Data.Location = New System.Drawing.Point(189, 28)
        Me.lblUserIntIni_Data.Name = "lblUserIntIni_Data"
        Me.lblUserIntIni_Data.Size = New System.Drawing.Size(46, 20)
        Me.lblUserIntIni_Data.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUserIntIni_Data.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUserIntIni_Data.TabIndex = 71
        Me.lblUserIntIni_Data.Values.Text = "DATA."
        Me.lblUserIntIni_Data.Visible = False
        '
        'GroupBoxModem
        '
        Me.GroupBoxModem.Location = New System.Drawing.Point(274, 28)
        Me.GroupBoxModem.Name = "GroupBoxModem"
        '
        'GroupBoxModem.Panel
        '
        Me.GroupBoxModem.Panel.Controls.Add(Me.lblModem)
        Me.GroupBoxModem.Panel.Controls.Add(Me.cmbModem)
        Me.GroupBoxModem.Panel.Controls.Add(Me.cmbTipoModem)
        Me.GroupBoxModem.Panel.Controls.Add(Me.lblTipoModem)
        Me.GroupBoxModem.Panel.Controls.Add(Me.chkModemGPRS)
        Me.GroupBoxModem.Size = New System.Drawing.Size(300, 79)
        Me.GroupBoxModem.TabIndex = 71
        Me.GroupBoxModem.Text = "Gestione Modem"
        Me.GroupBoxModem.Values.Heading = "Gestione Modem"
        Me.GroupBoxModem.Values.Image = CType(resources.GetObject("GroupBoxModem.Values.Image"), System.Drawing.Image)
        '
        'lblModem
        '
        Me.lblModem.AutoSize = False
        Me.lblModem.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblModem.Location = New System.Drawing.Point(3, 3)
        Me.lblModem.Name = "lblModem"
        Me.lblModem.Size = New System.Drawing.Size(95, 21)
        Me.lblModem.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblModem.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblModem.TabIndex = 28
        Me.lblModem.Values.Text = "Modem :"
        '
        'cmbModem
        '
        Me.cmbModem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModem.DropDownWidth = 194
        Me.cmbModem.Location = New System.Drawing.Point(98, 3)
        Me.cmbModem.Name = "cmbModem"
        Me.cmbModem.Size = New System.Drawing.Size(106, 21)
        Me.cmbModem.TabIndex = 25
        '
        'cmbTipoModem
        '
        Me.cmbTipoModem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoModem.DropDownWidth = 194
        Me.cmbTipoModem.Location = New System.Drawing.Point(98, 30)
        Me.cmbTipoModem.Name = "cmbTipoModem"
        Me.cmbTipoModem.Size = New System.Drawing.Size(106, 21)
        Me.cmbTipoModem.TabIndex = 26
        '
        'lblTipoModem
        '
        Me.lblTipoModem.AutoSize = False
        Me.lblTipoModem.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTipoModem.Location = New System.Drawing.Point(3, 30)
        Me.lblTipoModem.Name = "lblTipoModem"
        Me.lblTipoModem.Size = New System.Drawing.Size(95, 21)
        Me.lblTipoModem.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTipoModem.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTipoModem.TabIndex = 29
        Me.lblTipoModem.Values.Text = "Tipo Modem :"
        '
        'chkModemGPRS
        '
        Me.chkModemGPRS.AutoSize = False
        Me.chkModemGPRS.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.chkModemGPRS.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkModemGPRS.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.chkModemGPRS.Location = New System.Drawing.Point(210, 0)
        Me.chkModemGPRS.Name = "chkModemGPRS"
        Me.chkModemGPRS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkModemGPRS.Size = New System.Drawing.Size(86, 55)
        Me.chkModemGPRS.TabIndex = 50
        Me.chkModemGPRS.Text = "Modem GPRS"
        Me.chkModemGPRS.Values.Text = "Modem GPRS"
        '
        'GroupBoxRemote
        '
        Me.GroupBoxRemote.Location = New System.Drawing.Point(528, 248)
        Me.GroupBoxRemote.Name = "GroupBoxRemote"
        '
        'GroupBoxRemote.Panel
        '
        Me.GroupBoxRemote.Panel.Controls.Add(Me.chkRemoteControl)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtPorta)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.lblPorta)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.lblIPAddr)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtIPAddr3)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtIPAddr2)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtIPAddr1)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtIPAddr0)
        Me.GroupBoxRemote.Size = New System.Drawing.Size(289, 84)
        Me.GroupBoxRemote.TabIndex = 70
        Me.GroupBoxRemote.Text = "Debug da REMOTO"
        Me.GroupBoxRemote.Values.Heading = "Debug da REMOTO"
        Me.GroupBoxRemote.Values.Image = CType(resources.GetObject("GroupBoxRemote.Values.Image"), System.Drawing.Image)
        '
        'chkRemoteControl
        '
        Me.chkRemoteControl.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkRemoteControl.Location = New System.Drawing.Point(149, 27)
        Me.chkRemoteControl.Name = "chkRemoteControl"
        Me.chkRemoteControl.Size = New System.Drawing.Size(117, 20)
        Me.chkRemoteControl.TabIndex = 22
        Me.chkRemoteControl.Text = "Contollo Remoto"
        Me.chkRemoteControl.Values.Text = "Contollo Remoto"
        '
        'txtPorta
        '
        Me.txtPorta.Location = New System.Drawing.Point(96, 27)
        Me.txtPorta.MaxLength = 5
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(46, 20)
        Me.txtPorta.TabIndex = 21
        Me.txtPorta.Text = "2101"
        Me.txtPorta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPorta
        '
        Me.lblPorta.AutoSize = False
        Me.lblPorta.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPorta.Location = New System.Drawing.Point(6, 28)
        Me.lblPorta.Name = "lblPorta"
        Me.lblPorta.Size = New System.Drawing.Size(90, 21)
        Me.lblPorta.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPorta.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPorta.TabIndex = 20
        Me.lblPorta.Values.Text = "Porta :"
        '
        'lblIPAddr
        '
        Me.lblIPAddr.AutoSize = False
        Me.lblIPAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIPAddr.Location = New System.Drawing.Point(6, 5)
        Me.lblIPAddr.Name = "lblIPAddr"
        Me.lblIPAddr.Size = New System.Drawing.Size(90, 21)
        Me.lblIPAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIPAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIPAddr.TabIndex = 19
        Me.lblIPAddr.Values.Text = "Indirizzo IP :"
        '
        'txtIPAddr3
        '
        Me.txtIPAddr3.Location = New System.Drawing.Point(234, 5)
        Me.txtIPAddr3.MaxLength = 3
        Me.txtIPAddr3.Name = "txtIPAddr3"
        Me.txtIPAddr3.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr3.TabIndex = 18
        Me.txtIPAddr3.Text = "120"
        Me.txtIPAddr3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr2
        '
        Me.txtIPAddr2.Location = New System.Drawing.Point(188, 5)
        Me.txtIPAddr2.MaxLength = 3
        Me.txtIPAddr2.Name = "txtIPAddr2"
        Me.txtIPAddr2.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr2.TabIndex = 17
        Me.txtIPAddr2.Text = "1"
        Me.txtIPAddr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr1
        '
        Me.txtIPAddr1.Location = New System.Drawing.Point(142, 5)
        Me.txtIPAddr1.MaxLength = 3
        Me.txtIPAddr1.Name = "txtIPAddr1"
        Me.txtIPAddr1.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr1.TabIndex = 16
        Me.txtIPAddr1.Text = "168"
        Me.txtIPAddr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr0
        '
        Me.txtIPAddr0.Location = New System.Drawing.Point(96, 5)
        Me.txtIPAddr0.MaxLength = 3
        Me.txtIPAddr0.Name = "txtIPAddr0"
        Me.txtIPAddr0.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr0.TabIndex = 15
        Me.txtIPAddr0.Text = "192"
        Me.txtIPAddr0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelWrEnable
        '
        Me.PanelWrEnable.Controls.Add(Me.txtFinWrEnable)
        Me.PanelWrEnable.Controls.Add(Me.lblDataFin)
        Me.PanelWrEnable.Controls.Add(Me.lblFinWrEnable)
        Me.PanelWrEnable.Controls.Add(Me.lblDataIni)
        Me.PanelWrEnable.Controls.Add(Me.txtIniWrEnable)
        Me.PanelWrEnable.Controls.Add(Me.lblIniWrEnable)
        Me.PanelWrEnable.Location = New System.Drawing.Point(276, 188)
        Me.PanelWrEnable.Name = "PanelWrEnable"
        Me.PanelWrEnable.Size = New System.Drawing.Size(298, 53)
        Me.PanelWrEnable.TabIndex = 68
        '
        'txtFinWrEnable
        '
        Me.txtFinWrEnable.Location = New System.Drawing.Point(240, 31)
        Me.txtFinWrEnable.MaxLength = 5
        Me.txtFinWrEnable.Name = "txtFinWrEnable"
        Me.txtFinWrEnable.Size = New System.Drawing.Size(46, 20)
        Me.txtFinWrEnable.TabIndex = 68
        Me.txtFinWrEnable.Text = "00"
        Me.txtFinWrEnable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDataFin
        '
        Me.lblDataFin.AutoSize = False
        Me.lblDataFin.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataFin.Location = New System.Drawing.Point(189, 31)
        Me.lblDataFin.Name = "lblDataFin"
        Me.lblDataFin.Size = New System.Drawing.Size(45, 21)
        Me.lblDataFin.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataFin.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataFin.TabIndex = 67
        Me.lblDataFin.Values.Text = "DATA"
        '
        'lblFinWrEnable
        '
        Me.lblFinWrEnable.AutoSize = False
        Me.lblFinWrEnable.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblFinWrEnable.Location = New System.Drawing.Point(12, 31)
        Me.lblFinWrEnable.Name = "lblFinWrEnable"
        Me.lblFinWrEnable.Size = New System.Drawing.Size(171, 21)
        Me.lblFinWrEnable.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFinWrEnable.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFinWrEnable.TabIndex = 66
        Me.lblFinWrEnable.Values.Text = "DATA Finale Abil. Scrittura :"
        '
        'lblDataIni
        '
        Me.lblDataIni.AutoSize = False
        Me.lblDataIni.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataIni.Location = New System.Drawing.Point(189, 4)
        Me.lblDataIni.Name = "lblDataIni"
        Me.lblDataIni.Size = New System.Drawing.Size(45, 21)
        Me.lblDataIni.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataIni.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataIni.TabIndex = 60
        Me.lblDataIni.Values.Text = "DATA"
        '
        'txtIniWrEnable
        '
        Me.txtIniWrEnable.Location = New System.Drawing.Point(240, 4)
        Me.txtIniWrEnable.MaxLength = 5
        Me.txtIniWrEnable.Name = "txtIniWrEnable"
        Me.txtIniWrEnable.Size = New System.Drawing.Size(46, 20)
        Me.txtIniWrEnable.TabIndex = 65
        Me.txtIniWrEnable.Text = "00"
        Me.txtIniWrEnable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblIniWrEnable
        '
        Me.lblIniWrEnable.AutoSize = False
        Me.lblIniWrEnable.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIniWrEnable.Location = New System.Drawing.Point(12, 4)
        Me.lblIniWrEnable.Name = "lblIniWrEnable"
        Me.lblIniWrEnable.Size = New System.Drawing.Size(171, 21)
        Me.lblIniWrEnable.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIniWrEnable.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIniWrEnable.TabIndex = 63
        Me.lblIniWrEnable.Values.Text = "DATA Iniziale Abil. Scrittura:"
        '
        'PanelLocalAlr
        '
        Me.PanelLocalAlr.Controls.Add(Me.lblDataLocal)
        Me.PanelLocalAlr.Controls.Add(Me.txtLocalAlarmAddr)
        Me.PanelLocalAlr.Controls.Add(Me.lblLocalAlarmAddr)
        Me.PanelLocalAlr.Location = New System.Drawing.Point(276, 144)
        Me.PanelLocalAlr.Name = "PanelLocalAlr"
        Me.PanelLocalAlr.Size = New System.Drawing.Size(298, 38)
        Me.PanelLocalAlr.TabIndex = 67
        '
        'lblDataLocal
        '
        Me.lblDataLocal.AutoSize = False
        Me.lblDataLocal.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataLocal.Location = New System.Drawing.Point(189, 9)
        Me.lblDataLocal.Name = "lblDataLocal"
        Me.lblDataLocal.Size = New System.Drawing.Size(45, 21)
        Me.lblDataLocal.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataLocal.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataLocal.TabIndex = 60
        Me.lblDataLocal.Values.Text = "DATA"
        '
        'txtLocalAlarmAddr
        '
        Me.txtLocalAlarmAddr.Location = New System.Drawing.Point(240, 9)
        Me.txtLocalAlarmAddr.MaxLength = 5
        Me.txtLocalAlarmAddr.Name = "txtLocalAlarmAddr"
        Me.txtLocalAlarmAddr.Size = New System.Drawing.Size(46, 20)
        Me.txtLocalAlarmAddr.TabIndex = 65
        Me.txtLocalAlarmAddr.Text = "00"
        Me.txtLocalAlarmAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLocalAlarmAddr
        '
        Me.lblLocalAlarmAddr.AutoSize = False
        Me.lblLocalAlarmAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLocalAlarmAddr.Location = New System.Drawing.Point(12, 9)
        Me.lblLocalAlarmAddr.Name = "lblLocalAlarmAddr"
        Me.lblLocalAlarmAddr.Size = New System.Drawing.Size(161, 21)
        Me.lblLocalAlarmAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLocalAlarmAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLocalAlarmAddr.TabIndex = 63
        Me.lblLocalAlarmAddr.Values.Text = "Locazione Allarmi LOCAL :"
        '
        'txtComDelay
        '
        Me.txtComDelay.Location = New System.Drawing.Point(191, 165)
        Me.txtComDelay.MaxLength = 5
        Me.txtComDelay.Name = "txtComDelay"
        Me.txtComDelay.Size = New System.Drawing.Size(35, 20)
        Me.txtComDelay.TabIndex = 64
        Me.txtComDelay.Text = "0"
        Me.txtComDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblComDelay
        '
        Me.lblComDelay.AutoSize = False
        Me.lblComDelay.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblComDelay.Location = New System.Drawing.Point(3, 165)
        Me.lblComDelay.Name = "lblComDelay"
        Me.lblComDelay.Size = New System.Drawing.Size(119, 21)
        Me.lblComDelay.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblComDelay.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblComDelay.TabIndex = 62
        Me.lblComDelay.Values.Text = "Ritardo Seriale :"
        '
        'lblTimePaginaIniziale
        '
        Me.lblTimePaginaIniziale.AutoSize = False
        Me.lblTimePaginaIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimePaginaIniziale.Location = New System.Drawing.Point(3, 139)
        Me.lblTimePaginaIniziale.Name = "lblTimePaginaIniziale"
        Me.lblTimePaginaIniziale.Size = New System.Drawing.Size(171, 21)
        Me.lblTimePaginaIniziale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimePaginaIniziale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimePaginaIniziale.TabIndex = 61
        Me.lblTimePaginaIniziale.Values.Text = "Tempo Pagina Iniziale :"
        '
        'lblUDMComDelay
        '
        Me.lblUDMComDelay.AutoSize = False
        Me.lblUDMComDelay.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMComDelay.Location = New System.Drawing.Point(226, 165)
        Me.lblUDMComDelay.Name = "lblUDMComDelay"
        Me.lblUDMComDelay.Size = New System.Drawing.Size(45, 21)
        Me.lblUDMComDelay.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMComDelay.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMComDelay.TabIndex = 59
        Me.lblUDMComDelay.Values.Text = "msec"
        '
        'lblUDMTimePaginaIniziale
        '
        Me.lblUDMTimePaginaIniziale.AutoSize = False
        Me.lblUDMTimePaginaIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimePaginaIniziale.Location = New System.Drawing.Point(226, 139)
        Me.lblUDMTimePaginaIniziale.Name = "lblUDMTimePaginaIniziale"
        Me.lblUDMTimePaginaIniziale.Size = New System.Drawing.Size(45, 21)
        Me.lblUDMTimePaginaIniziale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimePaginaIniziale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimePaginaIniziale.TabIndex = 58
    End Sub

End Class
