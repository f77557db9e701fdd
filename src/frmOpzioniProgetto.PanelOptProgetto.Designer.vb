Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Codice generato da Progettazione Windows Form"

    '''<summary>
    '''Metodo necessario per il supporto della finestra di progettazione. Non modificare
    '''il contenuto del metodo con l'editor di codice.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PanelOptProgetto = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.PanelKS_552 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rbKS_551 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbKS_552 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.Panel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblProgrammazione = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNomeTerminale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTipoProgrammazione = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTerminaleSelezionato = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CheckButtonConfCAN = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.CheckButtonNodiCAN = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.CheckButtonVarEsterne = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.CheckButtonSeriali = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.CheckButtonGenerale = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.GroupBoxGenerale = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblUDMTermIniDelay = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTermIniDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.PanelTimerIntTime = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblUDMEnco0Inibit = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblEnco0Inibit = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtEnco0Inibit = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.rbUserIntIni_Variabile = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbUserIntIni_Fisso = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblUDMUserIntInibit = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUserIntInibit = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUDMTimerIntTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimerIntTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblTimerIntTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUserIntInibit = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUserIntIni_Data = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GroupBoxModem = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblModem = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbModem = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbTipoModem = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblTipoModem = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkModemGPRS = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.GroupBoxRemote = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.chkRemoteControl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.txtPorta = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblPorta = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIPAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtIPAddr3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtIPAddr2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtIPAddr1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtIPAddr0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.PanelWrEnable = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.txtFinWrEnable = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblDataFin = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFinWrEnable = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataIni = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtIniWrEnable = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblIniWrEnable = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PanelLocalAlr = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblDataLocal = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtLocalAlarmAddr = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblLocalAlarmAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtComDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblComDelay = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimePaginaIniziale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUDMComDelay = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUDMTimePaginaIniziale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSetCaratteri = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbSetCaratteri = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblUDMAlarmScroll = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbMainCOM = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbPaginaIniziale = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbAlarmScroll = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtTimePaginaIniziale = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtDescrizioneProgetto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblPaginaIniziale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblAlarmScroll = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblMainCOM = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDescrizioneProgetto = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PanelTimCntInp = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.btnParamFIFO = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkUseFilter = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblUgualeINP = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUgualeCNT = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUgualeTIM = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUDM_TimePWD = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimePWD = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblTimePWD = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblInfoTimer = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimer = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblContatori = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblFiltri = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTim = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCnt = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblInp = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbTimer = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbContatori = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbFiltri = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbTipoFiltri = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbTipoTimer = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbTipoContatori = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblTCiclo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbTCiclo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblUDM_TCiclo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GroupBoxImpostazioni = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.chkCambioPaginaProgressivo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblTimePID = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkTimePID = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAlarmKeys = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkBeepEEprom = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkMultiPLC = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkMultiPort = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkDisplayRemoto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEnaMotor1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkBackAlr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkWr06 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkNumkey = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkLedAlarm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkDAC = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkBeepAlarm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkBeeper = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEnaMotor0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkPolarAD = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkStoricoAlr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkShowVers = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEnaPWM = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkLocal = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkPipeline = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkClock = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkPipeHex = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.PanelRs485 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblUDMRxDelay485 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtRxDelay485 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblRxDelay485 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GroupBoxSeriali = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.GroupBoxExpa = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.btnConfigEspansioni = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbNumEspansioni = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblNumEspansioni = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GroupBoxImpSeriali = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblUdmTimeResetEth = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimeResetEth = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblTimeResetEth = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblETH = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbProtoETH = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblInfoCAN = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNrPlcCom5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbVTAddrCom5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbPlcAddrCom5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtPlcAreaCom5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbStopCom5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBitCom5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbParitaCom5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBaudRateCom5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbProtoCom5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblCOM5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNrPlcCom4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbVTAddrCom4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbPlcAddrCom4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtPlcAreaCom4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbStopCom4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBitCom4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbParitaCom4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBaudRateCom4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbProtoCom4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblCOM4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNrPlc = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNrPlcCom3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNrPlcCom2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNrPlcCom1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNrPlcCom0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbVTAddrCom3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbVTAddrCom2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbVTAddrCom1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblVtAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbVTAddrCom0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbPlcAddrCom3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbPlcAddrCom2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbPlcAddrCom1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblPlcAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPlcAreaCom3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlcAreaCom2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlcAreaCom1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblPlcArea = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPlcAreaCom0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbPlcAddrCom0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblStop = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblBit = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbStopCom3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbStopCom2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbStopCom1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbStopCom0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBitCom3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBitCom2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBitCom1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBitCom0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbParitaCom3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbParitaCom2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbParitaCom1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblParita = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbParitaCom0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBaudRateCan = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBaudRateCom3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBaudRateCom2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbBaudRateCom1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblBaudRate = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbBaudRateCom0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblProtocollo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbProtoCan = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblCAN = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbProtoCom3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbProtoCom2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbProtoCom1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblCOM3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbProtoCom0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.GroupBoxCOMTimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.txtCOM5SlaveDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM4SlaveDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM3SlaveDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM5MasterDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM4MasterDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM3MasterDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM2SlaveDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM1SlaveDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM0SlaveDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM2MasterDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM1MasterDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM0MasterDelay = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCOM0TimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCOM0TimeRec = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM5TimeRec = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCOM1TimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCOM1TimeRec = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM4TimeRec = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCOM5TimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCOM3TimeRec = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCOM2TimeRec = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCOM4TimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM2TimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM3TimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GroupBoxPipeline = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblPlc10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblPlc01 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimer1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNumber1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlc1Start1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlc0Start1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblTimerPipeline = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNumPipeline = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblPlc1Start = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblPlc0Start = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimer0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNumber0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlc1Start0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlc0Start0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.GroupBoxVarEsterne = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.btnInserisciVar = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancellaXVar = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiXVar = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.dgvVariabiliEsterne = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnCancellaVar = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiVar = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.gbImpVarExt = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.chkFiltraBitVar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.rbInizializzazione = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblHelpDataRead = New System.Windows.Forms.Label
        Me.btnParVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnPosVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnPDOVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnDimVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSerVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbSeriale = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.rbScritturaINDEX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.btnSubIVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnDestVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOrigVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAddrVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.rbLetturaINDEX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblNumPDO = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbNumPDO = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblPosizione = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.rbScritturaContinua = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbLetturaContinua = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbNessuna = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblData = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDataDestinazione = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbDimensione = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblDimensione = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataDestinazione = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblIndOrigine = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSeriale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtIndOrigine = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbPosizione = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtSubIndiceVarExt = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblSubIndiceVarExt = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNumDataRead = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbLongWideForm = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.GroupBoxPDOSDO = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.btnAttrVarExtConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.rbPDO = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbSDO = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.GroupBoxReadCMD = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.btnReadCMDConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.rb0x03 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rb0x04 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.cmbNumDataRead = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblLongWideForm = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbNumFiltriBitVar = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.gbTimerVersioneD = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblUDMCOMTimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOMTimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCOMTimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMTimerVarExt = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimerVarExt = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimerVarExt = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.gbTimerCAN = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblUDMTimVarExtCOM4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimVarExtCOM4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimVarExtCOM5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMTimVarExtCOM5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimVarExtCOM5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimVarExtCOM4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMTimVarExtCAN = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimVarExtCAN = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimVarExtCAN = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMTimVarExtCOM3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimVarExtCOM3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimVarExtCOM3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMTimVarExtCOM2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimVarExtCOM2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimVarExtCOM2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMTimVarExtCOM1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimVarExtCOM1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimVarExtCOM1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMTimVarExtCOM0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTimVarExtCOM0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimVarExtCOM0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.GroupBoxNodiCAN = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.btnCancellaXNodi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiXNodi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.dgvNodi = New System.Windows.Forms.DataGridView
        Me.ColIdNodo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNomeNodo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColTipoNodo = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ColEnaNodo = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.GroupBoxParamNodo = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblRangeParam3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblParametro3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtParametro3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblRangeParam2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblParametro2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtParametro2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblRangeParam1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblParametro1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtParametro1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblRangeParam0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblParametro0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtParametro0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblRangeNodeAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNodeAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNodeAddr = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnCancellaNodo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiNodo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GroupBoxIdPdo = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.chkIdPDO4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblData4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDataPDO4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblDataPDO4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNumBytePDO4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNumBytePDO4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkIdPDO2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblData2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDataPDO2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblDataPDO2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNumBytePDO2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNumBytePDO2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkIdPDO3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblData3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDataPDO3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblDataPDO3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNumBytePDO3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNumBytePDO3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkIdPDO1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblData1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDataPDO1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblDataPDO1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblNumBytePDO1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNumBytePDO1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.GroupBoxConfCAN = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.btnCancellaXVarConfCan = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiXVarConfCan = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.dgvVarConfCAN = New System.Windows.Forms.DataGridView
        Me.ColIdVarConfig = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNomeVarConfig = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColSerVarConfig = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColIndVarConfig = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBoxImpGenerali = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblUDMTimeMonitor = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCANTimeMonitor = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCANSyncNum = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUDMSyncNum = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCANTimeMonitor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCANSyncNum = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMCanTimeRec = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCANTimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCANTimeRecovery = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMTimeUpdateOut = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCANTimeUpdateOut = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCANTimeUpdateOut = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMLifeTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCANLifeTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCANLifeTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblUDMGuardTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCANGuardTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCANGuardTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnCancellaVarConfCan = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAggiungiVarConfCan = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.gbImpVarConfCan = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.btnDimVarConfConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSerVarConfConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSubVarConfConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnIndVarConfConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAddrVarConfConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnValVarConfConsecutivi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblSubIndice = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtIndice = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbDimensioneCAN = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblDimensioneCAN = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIndice = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbIndirizzoCAN = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblIndirizzoCAN = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblValore = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSerialeConfCan = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbSerialeConfCan = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtSubIndice = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtValore = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ImageListOpzioniPrj = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListVar = New System.Windows.Forms.ImageList(Me.components)
        Me.CheckSetOptProgetto = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCOM2Reer = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM1Reer = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCOM0Reer = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPlcAreaCom2Reer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlcAreaCom1Reer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtPlcAreaCom0Reer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkEnaEthernet = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        CType(Me.PanelOptProgetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOptProgetto.SuspendLayout()
        CType(Me.PanelKS_552, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelKS_552.SuspendLayout()
        CType(Me.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel.SuspendLayout()
        CType(Me.GroupBoxGenerale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxGenerale.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGenerale.Panel.SuspendLayout()
        Me.GroupBoxGenerale.SuspendLayout()
        CType(Me.PanelTimerIntTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTimerIntTime.SuspendLayout()
        CType(Me.GroupBoxModem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxModem.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxModem.Panel.SuspendLayout()
        Me.GroupBoxModem.SuspendLayout()
        CType(Me.cmbModem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoModem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxRemote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxRemote.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxRemote.Panel.SuspendLayout()
        Me.GroupBoxRemote.SuspendLayout()
        CType(Me.PanelWrEnable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelWrEnable.SuspendLayout()
        CType(Me.PanelLocalAlr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLocalAlr.SuspendLayout()
        CType(Me.cmbSetCaratteri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMainCOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPaginaIniziale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAlarmScroll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTimCntInp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTimCntInp.SuspendLayout()
        CType(Me.cmbTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbContatori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFiltri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoFiltri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoContatori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTCiclo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpostazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpostazioni.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxImpostazioni.Panel.SuspendLayout()
        Me.GroupBoxImpostazioni.SuspendLayout()
        CType(Me.PanelRs485, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRs485.SuspendLayout()
        CType(Me.GroupBoxSeriali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxSeriali.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSeriali.Panel.SuspendLayout()
        Me.GroupBoxSeriali.SuspendLayout()
        CType(Me.GroupBoxExpa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxExpa.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxExpa.Panel.SuspendLayout()
        Me.GroupBoxExpa.SuspendLayout()
        CType(Me.cmbNumEspansioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpSeriali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpSeriali.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxImpSeriali.Panel.SuspendLayout()
        Me.GroupBoxImpSeriali.SuspendLayout()
        CType(Me.cmbProtoETH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVTAddrCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPlcAddrCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStopCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBitCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbParitaCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaudRateCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProtoCom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVTAddrCom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPlcAddrCom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStopCom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBitCom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbParitaCom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaudRateCom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProtoCom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVTAddrCom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVTAddrCom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVTAddrCom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVTAddrCom0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPlcAddrCom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPlcAddrCom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPlcAddrCom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPlcAddrCom0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStopCom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStopCom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStopCom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStopCom0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBitCom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBitCom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBitCom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBitCom0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbParitaCom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbParitaCom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbParitaCom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbParitaCom0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaudRateCan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaudRateCom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaudRateCom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaudRateCom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaudRateCom0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProtoCan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProtoCom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProtoCom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProtoCom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProtoCom0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCOMTimeRecovery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCOMTimeRecovery.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCOMTimeRecovery.Panel.SuspendLayout()
        Me.GroupBoxCOMTimeRecovery.SuspendLayout()
        CType(Me.GroupBoxPipeline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPipeline.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPipeline.Panel.SuspendLayout()
        Me.GroupBoxPipeline.SuspendLayout()
        CType(Me.GroupBoxVarEsterne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxVarEsterne.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVarEsterne.Panel.SuspendLayout()
        Me.GroupBoxVarEsterne.SuspendLayout()
        CType(Me.dgvVariabiliEsterne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbImpVarExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbImpVarExt.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpVarExt.Panel.SuspendLayout()
        Me.gbImpVarExt.SuspendLayout()
        CType(Me.cmbSeriale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumPDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDimensione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIndirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPosizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLongWideForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPDOSDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPDOSDO.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPDOSDO.Panel.SuspendLayout()
        Me.GroupBoxPDOSDO.SuspendLayout()
        CType(Me.GroupBoxReadCMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxReadCMD.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxReadCMD.Panel.SuspendLayout()
        Me.GroupBoxReadCMD.SuspendLayout()
        CType(Me.cmbNumDataRead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumFiltriBitVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbTimerVersioneD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbTimerVersioneD.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTimerVersioneD.Panel.SuspendLayout()
        Me.gbTimerVersioneD.SuspendLayout()
        CType(Me.gbTimerCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbTimerCAN.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTimerCAN.Panel.SuspendLayout()
        Me.gbTimerCAN.SuspendLayout()
        CType(Me.GroupBoxNodiCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxNodiCAN.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxNodiCAN.Panel.SuspendLayout()
        Me.GroupBoxNodiCAN.SuspendLayout()
        CType(Me.dgvNodi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxParamNodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxParamNodo.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxParamNodo.Panel.SuspendLayout()
        Me.GroupBoxParamNodo.SuspendLayout()
        CType(Me.GroupBoxIdPdo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxIdPdo.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxIdPdo.Panel.SuspendLayout()
        Me.GroupBoxIdPdo.SuspendLayout()
        CType(Me.GroupBoxConfCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxConfCAN.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxConfCAN.Panel.SuspendLayout()
        Me.GroupBoxConfCAN.SuspendLayout()
        CType(Me.dgvVarConfCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpGenerali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxImpGenerali.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxImpGenerali.Panel.SuspendLayout()
        Me.GroupBoxImpGenerali.SuspendLayout()
        CType(Me.gbImpVarConfCan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbImpVarConfCan.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpVarConfCan.Panel.SuspendLayout()
        Me.gbImpVarConfCan.SuspendLayout()
        CType(Me.cmbDimensioneCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIndirizzoCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSerialeConfCan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckSetOptProgetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelOptProgetto
        '
        Me.PanelOptProgetto.Controls.Add(Me.PanelKS_552)
        Me.PanelOptProgetto.Controls.Add(Me.Panel)
        Me.PanelOptProgetto.Controls.Add(Me.btnAnnulla)
        Me.PanelOptProgetto.Controls.Add(Me.btnOK)
        Me.PanelOptProgetto.Controls.Add(Me.CheckButtonConfCAN)
        Me.PanelOptProgetto.Controls.Add(Me.CheckButtonNodiCAN)
        Me.PanelOptProgetto.Controls.Add(Me.CheckButtonVarEsterne)
        Me.PanelOptProgetto.Controls.Add(Me.CheckButtonSeriali)
        Me.PanelOptProgetto.Controls.Add(Me.CheckButtonGenerale)
        Me.PanelOptProgetto.Controls.Add(Me.GroupBoxGenerale)
        Me.PanelOptProgetto.Controls.Add(Me.GroupBoxSeriali)
        Me.PanelOptProgetto.Controls.Add(Me.GroupBoxVarEsterne)
        Me.PanelOptProgetto.Controls.Add(Me.GroupBoxNodiCAN)
        Me.PanelOptProgetto.Controls.Add(Me.GroupBoxConfCAN)
        Me.PanelOptProgetto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOptProgetto.Location = New System.Drawing.Point(0, 0)
        Me.PanelOptProgetto.Name = "PanelOptProgetto"
        Me.PanelOptProgetto.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelOptProgetto.Size = New System.Drawing.Size(855, 493)
        Me.PanelOptProgetto.TabIndex = 0
        '
        'PanelKS_552
        '
        Me.PanelKS_552.Controls.Add(Me.rbKS_551)
        Me.PanelKS_552.Controls.Add(Me.rbKS_552)
        Me.PanelKS_552.Location = New System.Drawing.Point(367, 438)
        Me.PanelKS_552.Name = "PanelKS_552"
        Me.PanelKS_552.Size = New System.Drawing.Size(171, 44)
        Me.PanelKS_552.TabIndex = 118
        '
        'rbKS_551
        '
        Me.rbKS_551.AutoSize = False
        Me.rbKS_551.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbKS_551.Location = New System.Drawing.Point(11, 10)
        Me.rbKS_551.Name = "rbKS_551"
        Me.rbKS_551.Size = New System.Drawing.Size(69, 25)
        Me.rbKS_551.TabIndex = 70
        Me.rbKS_551.Values.Text = "KS_551"
        '
        'rbKS_552
        '
        Me.rbKS_552.AutoSize = False
        Me.rbKS_552.Checked = True
        Me.rbKS_552.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbKS_552.Location = New System.Drawing.Point(91, 10)
        Me.rbKS_552.Name = "rbKS_552"
        Me.rbKS_552.Size = New System.Drawing.Size(69, 25)
        Me.rbKS_552.TabIndex = 69
        Me.rbKS_552.Values.Text = "KS_552"
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.lblProgrammazione)
        Me.Panel.Controls.Add(Me.lblNomeTerminale)
        Me.Panel.Controls.Add(Me.lblTipoProgrammazione)
        Me.Panel.Controls.Add(Me.lblTerminaleSelezionato)
        Me.Panel.Location = New System.Drawing.Point(58, 438)
        Me.Panel.Name = "Panel"
        Me.Panel.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
    End Sub

#End Region
End Class
