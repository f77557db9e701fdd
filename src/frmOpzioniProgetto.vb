' Holds the designer-managed control fields of a Krypton-styled options form, plus three private
' fields that form its own state. Every control is declared Friend WithEvents, so procedures in
' any part of this partial class can attach to its events with Handles clauses. Assigning a
' different instance to such a field moves those handlers to the new instance. Option Compare Text
' applies only to this file and makes string comparisons with =, <, > and Like case-insensitive.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    '-----------------------------------------------------------------------------------
    'ATTENZIONE AL CTRL+K+D (la formattazione automatica, per la grafica, produce errori)
    '-----------------------------------------------------------------------------------

    'Required by the Windows Form Designer

    Friend WithEvents rb0x03 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rb0x04 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    ''' <summary>
    ''' Krypton panels such as this one and the two named panels below act as containers, so
    ''' controls placed on them move, hide and enable together with their panel.
    ''' </summary>
    Friend WithEvents Panel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmbLongWideForm As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblLongWideForm As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelTimerIntTime As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblUDMTimerIntTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimerIntTime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTimerIntTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUDMUserIntInibit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUserIntInibit As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUserIntInibit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' As a Friend field, this button and every other control here can be reached from other code
    ''' in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents btnParamFIFO As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbUserIntIni_Variabile As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbUserIntIni_Fisso As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblUserIntIni_Data As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbInizializzazione As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkBeepEEprom As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    ''' <summary>
    ''' Text boxes, not numeric controls, hold these delays, so whatever reads them receives strings
    ''' and must convert and range-check them itself.
    ''' </summary>
    Friend WithEvents txtCOM5SlaveDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM4SlaveDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM3SlaveDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM5MasterDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM4MasterDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM3MasterDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM2SlaveDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM1SlaveDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM0SlaveDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM2MasterDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM1MasterDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCOM0MasterDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkAlarmKeys As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTimePID As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    ''' <summary>
    ''' Despite its prefix, this field is typed as a check box, so it raises check-box events such
    ''' as CheckedChanged rather than label events.
    ''' </summary>
    Friend WithEvents lblTimePID As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRemoteControl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    ''' <summary>
    ''' Grid columns declared as form fields can be referred to by name, which does not depend on
    ''' their position in a grid's column collection.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnInserisciVar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkCambioPaginaProgressivo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFiltraBitVar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbNumFiltriBitVar As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblUdmTimeResetEth As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeResetEth As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTimeResetEth As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelKS_552 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Radio buttons are mutually exclusive only with others in the same container, so this pair's
    ''' placement decides which other buttons it excludes.
    ''' </summary>
    Friend WithEvents rbKS_551 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbKS_552 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblUDMTermIniDelay As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTermIniDelay As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblUDMEnco0Inibit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblEnco0Inibit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtEnco0Inibit As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkEnaEthernet As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    ''' <summary>
    ''' This private Integer, like the next one, starts at 0 until code in the class assigns it, and
    ''' every part of the partial class shares it.
    ''' </summary>
    Private MinValueText As Integer
    Private MaxValueText As Integer
    ''' <summary>
    ''' Starts as False, the default for a Boolean, and stays False until code in the class sets it.
    ''' </summary>
    Private FlgModify As Boolean

End Class
