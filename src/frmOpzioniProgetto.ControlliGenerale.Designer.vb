Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents PanelOptProgetto As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub
    Friend WithEvents GroupBoxGenerale As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents PanelWrEnable As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtFinWrEnable As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblDataFin As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFinWrEnable As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataIni As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIniWrEnable As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblIniWrEnable As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelLocalAlr As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblDataLocal As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLocalAlarmAddr As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblLocalAlarmAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelRs485 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblUDMRxDelay485 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRxDelay485 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblRxDelay485 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtComDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblComDelay As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimePaginaIniziale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUDMComDelay As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUDMTimePaginaIniziale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBoxImpostazioni As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkEnaMotor1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkBackAlr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkWr06 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkNumkey As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkLedAlarm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkDAC As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkBeepAlarm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkBeeper As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnaMotor0 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPolarAD As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkStoricoAlr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkShowVers As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPipeHex As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnaPWM As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkLocal As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPipeline As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMultiPLC As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkClock As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMultiPort As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbTipoTimer As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbTipoContatori As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbTipoFiltri As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbFiltri As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbContatori As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbTimer As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblInp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCnt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTim As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblFiltri As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblContatori As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTipoModem As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblModem As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSetCaratteri As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbTipoModem As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbModem As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbSetCaratteri As ComponentFactory.Krypton.Toolkit.KryptonComboBox
End Class
