Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents txtPlcAreaCom3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPlcAreaCom2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPlcAreaCom1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblPlcArea As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPlcAreaCom0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbPlcAddrCom0 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblStop As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblBit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbStopCom3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbStopCom2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbStopCom1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbStopCom0 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBitCom3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBitCom2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBitCom1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBitCom0 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbParitaCom3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbParitaCom2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbParitaCom1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblParita As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbParitaCom0 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBaudRateCan As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBaudRateCom3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBaudRateCom2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBaudRateCom1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblBaudRate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbBaudRateCom0 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblProtocollo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbProtoCan As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblCAN As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbProtoCom3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbProtoCom2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbProtoCom1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblCOM3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCOM2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCOM1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCOM0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbProtoCom0 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents GroupBoxVarEsterne As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents gbTimerVersioneD As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblUDMCOMTimeRecovery As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCOMTimeRecovery As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCOMTimeRecovery As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUDMTimerVarExt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimerVarExt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimerVarExt As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents gbTimerCAN As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblUDMTimVarExtCAN As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimVarExtCAN As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimVarExtCAN As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUDMTimVarExtCOM3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimVarExtCOM3 As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
