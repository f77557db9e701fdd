Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents btnAggiungiXVarConfCan As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSubVarConfConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnIndVarConfConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddrVarConfConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnValVarConfConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents btnCancellaXNodi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiXNodi As ComponentFactory.Krypton.Toolkit.KryptonButton

    Friend WithEvents btnCancellaXVar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiXVar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents dgvVariabiliEsterne As System.Windows.Forms.DataGridView
    Friend WithEvents btnSubIVarExtConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDestVarExtConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOrigVarExtConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddrVarExtConsecutivi As ComponentFactory.Krypton.Toolkit.KryptonButton

    Friend WithEvents txtNrPlcCom5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbVTAddrCom5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbPlcAddrCom5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtPlcAreaCom5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbStopCom5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBitCom5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbParitaCom5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBaudRateCom5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbProtoCom5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblCOM5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNrPlcCom4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbVTAddrCom4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbPlcAddrCom4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtPlcAreaCom4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbStopCom4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBitCom4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbParitaCom4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBaudRateCom4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbProtoCom4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblCOM4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUDMTimVarExtCOM4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimVarExtCOM4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimVarExtCOM5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUDMTimVarExtCOM5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTimVarExtCOM5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimVarExtCOM4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkDisplayRemoto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
