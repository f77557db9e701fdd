Partial Class frmFunzione
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents PanelFunzione As ComponentFactory.Krypton.Toolkit.KryptonPanel

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub
    Friend WithEvents GroupBoxDato_0 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxDato_3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxDato_2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxDato_1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lstFunzioni As System.Windows.Forms.ListBox
    Friend WithEvents lstElenco As System.Windows.Forms.ListBox
    Private WithEvents lblNomeFun As Label
    Private WithEvents lblCommento As Label
    Friend WithEvents chkIncondizionato As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMascherato As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtCodice As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCodice As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelElenchi As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picFreccia As System.Windows.Forms.PictureBox
    Friend WithEvents PanelCodice As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents lblTitolo As Label
    Friend WithEvents TabDato_1 As System.Windows.Forms.TabControl
    Friend WithEvents TabDATA_1 As System.Windows.Forms.TabPage
    Friend WithEvents btnSalvaComm_1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimb_1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfogliaDati_1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabConst_1 As System.Windows.Forms.TabPage
    Friend WithEvents txtCostante_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCostante_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabDato_0 As System.Windows.Forms.TabControl
    Friend WithEvents TabDATA_0 As System.Windows.Forms.TabPage
    Friend WithEvents btnSalvaComm_0 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimb_0 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfogliaDati_0 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabConst_0 As System.Windows.Forms.TabPage
    Private WithEvents lblHelp_0 As Label
    Friend WithEvents txtCostante_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCostante_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelNome As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblNome As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNome As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkPuntatore_0 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPuntatore_1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TabOperand_0 As System.Windows.Forms.TabPage
    Friend WithEvents TabDato_2 As System.Windows.Forms.TabControl
    Friend WithEvents TabDATA_2 As System.Windows.Forms.TabPage
    Friend WithEvents chkPuntatore_2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnSalvaComm_2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimb_2 As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
