Partial Class frmMacroPulsante
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    Public Sub New()
        FlgChangeImg = New Boolean(1) {}
        mEdge = Variabili_Costanti.EDGEENUM.None
        InitializeComponent()
    End Sub

    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents gbImpostazioniGrafiche As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents cmbImmaginePR As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblSfondo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblColore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents gbFormePredefinite As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbRecta As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents rbRoundKey As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents rbRoundRecta As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents rbWinkey As ComponentFactory.Krypton.Toolkit.KryptonCheckButton

    Friend WithEvents GroupBoxPremuto As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbMacroP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblValoreBitP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPaginaDATAP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMacroP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblPortaCOMP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndPLCP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbPortaCOMP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbIndPLCP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents GroupBoxRilasciato As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtValoreBitR As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPaginaDATAR As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbPortaCOMR As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbIndPLCR As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblPortaCOMR As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndPLCR As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbMacroR As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblValoreBitR As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPaginaDATAR As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMacroR As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtValoreBitP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPaginaDATAP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PicTmp As System.Windows.Forms.PictureBox
    Friend WithEvents lblOperando As System.Windows.Forms.Label
    Friend WithEvents lblNomePulsante As System.Windows.Forms.Label
    Friend WithEvents chkLed As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnMacroSegmentP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnMacroSegmentR As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PanelKey As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PicTesto As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBarKey As System.Windows.Forms.VScrollBar
    Friend WithEvents HScrollBarKey As System.Windows.Forms.HScrollBar
    Friend WithEvents gbStrumentiTesto As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxColore As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbTesto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbCancella As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbCursore As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents gbStrumentiImmagine As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnCaricaImmagine As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancellaImmagine As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbPulsanteTesto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
