Partial Class frmVariabile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents PanelVariabile As ComponentFactory.Krypton.Toolkit.KryptonPanel

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents ToolStripVariabile As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEsci As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEditorStringhe As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEditorImmagini As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVarEsterne As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblAreaVar As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTipoVar As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNomeVar As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDescrizione As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSimbolico As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtDescrizione As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIndirizzoVar As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeVar As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbTipoVar As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbIndirizzoVar As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbAreaVar As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblMassimo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMinimo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMaxREM As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtMinREM As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbMaxREM As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbMinREM As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMinimo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtMassimo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxImpostazioni As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkREM As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRFS As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkENA As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkINIBIT As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRIC As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSCALE As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkINDEX As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkENG As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkOMR_HEX As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIMM As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblVarExt As System.Windows.Forms.Label
    Friend WithEvents lblComPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndPLC As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblBitIndex As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDimensione As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCifreDecimali As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCifreIntere As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbCifreDecimali As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbCifreIntere As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbComPort As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbIndPLC As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbBitIndex As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbDimensione As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblRef1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblRef0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDivAsseY As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDivAsseX As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumRef As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNumCurve As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUpdateTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
