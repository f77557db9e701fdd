Partial Class frmFunzione
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFunzione))
        Me.PanelFunzione = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblHelpF12 = New System.Windows.Forms.Label
        Me.lblAvviso = New System.Windows.Forms.Label
        Me.GroupBoxDato_3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.TabDato_3 = New System.Windows.Forms.TabControl
        Me.TabDATA_3 = New System.Windows.Forms.TabPage
        Me.lblData_3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblVarFB_3 = New System.Windows.Forms.Label
        Me.chkPuntatore_3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnSalvaComm_3 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnScriviSimb_3 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSfogliaDati_3 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtIndirizzo_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCommento_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNomeSimb_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCommento_3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIndirizzo_3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSimbolico_3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbData_3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TabConst_3 = New System.Windows.Forms.TabPage
        Me.PanelSegno_3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rbConSegno_3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbSenzaSegno_3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.dudSegno_3 = New System.Windows.Forms.DomainUpDown
        Me.lblDECHEX_3 = New System.Windows.Forms.Label
        Me.rbHEX_3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbDEC_3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblHelp_3 = New System.Windows.Forms.Label
        Me.txtCostante_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCostante_3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PanelElenchi = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.picFreccia = New System.Windows.Forms.PictureBox
        Me.lstElenco = New System.Windows.Forms.ListBox
        Me.lstFunzioni = New System.Windows.Forms.ListBox
        Me.GroupBoxDato_0 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.TabDato_0 = New System.Windows.Forms.TabControl
        Me.TabDATA_0 = New System.Windows.Forms.TabPage
        Me.lblData_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblVarFB_0 = New System.Windows.Forms.Label
        Me.chkPuntatore_0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnSalvaComm_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnScriviSimb_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSfogliaDati_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtIndirizzo_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCommento_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNomeSimb_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCommento_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIndirizzo_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSimbolico_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbData_0 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TabConst_0 = New System.Windows.Forms.TabPage
        Me.PanelSegno_0 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rbConSegno_0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbSenzaSegno_0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.dudSegno_0 = New System.Windows.Forms.DomainUpDown
        Me.lblDECHEX_0 = New System.Windows.Forms.Label
        Me.rbHEX_0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbDEC_0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblHelp_0 = New System.Windows.Forms.Label
        Me.txtCostante_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCostante_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TabOperand_0 = New System.Windows.Forms.TabPage
        Me.lblVarFB = New System.Windows.Forms.Label
        Me.btnSalvaComm = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnScriviSimb = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSfoglia = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCommento = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNomeSimb = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCommOp = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TabLabel_0 = New System.Windows.Forms.TabPage
        Me.txtNome_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblNome_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TabBit_0 = New System.Windows.Forms.TabPage
        Me.btnSalvaCommBIT = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblSimbolicoBIT = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnScriviSimbBIT = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblCommentoBIT = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCommentoBIT = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNomeSimbBIT = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnSfogliaBit = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblHelpBit_0 = New System.Windows.Forms.Label
        Me.txtBit_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblBit_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.PanelCodice = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblCodice = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCodice = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkIncondizionato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkMascherato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblNomeFun = New System.Windows.Forms.Label
        Me.GroupBoxDato_2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.TabDato_2 = New System.Windows.Forms.TabControl
        Me.TabDATA_2 = New System.Windows.Forms.TabPage
        Me.lblData_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblVarFB_2 = New System.Windows.Forms.Label
        Me.chkPuntatore_2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnSalvaComm_2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnScriviSimb_2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSfogliaDati_2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtIndirizzo_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCommento_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNomeSimb_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCommento_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIndirizzo_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSimbolico_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbData_2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TabConst_2 = New System.Windows.Forms.TabPage
        Me.dudSegno_2 = New System.Windows.Forms.DomainUpDown
        Me.PanelSegno_2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rbConSegno_2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbSenzaSegno_2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblDECHEX_2 = New System.Windows.Forms.Label
        Me.rbHEX_2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbDEC_2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblHelp_2 = New System.Windows.Forms.Label
        Me.txtCostante_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCostante_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TabLabel_2 = New System.Windows.Forms.TabPage
        Me.txtNome_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblNome_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TabSYS_2 = New System.Windows.Forms.TabPage
        Me.lblInfoSys = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTitleSys = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkSys05 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSys04 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSys03 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.GroupBoxDato_1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.TabDato_1 = New System.Windows.Forms.TabControl
        Me.TabDATA_1 = New System.Windows.Forms.TabPage
        Me.lblData_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblVarFB_1 = New System.Windows.Forms.Label
        Me.chkPuntatore_1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnSalvaComm_1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnScriviSimb_1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSfogliaDati_1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtIndirizzo_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtCommento_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtNomeSimb_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCommento_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIndirizzo_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSimbolico_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbData_1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TabConst_1 = New System.Windows.Forms.TabPage
        Me.dudSegno_1 = New System.Windows.Forms.DomainUpDown
        Me.PanelSegno_1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rbConSegno_1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbSenzaSegno_1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblDECHEX_1 = New System.Windows.Forms.Label
        Me.rbHEX_1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbDEC_1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblHelp_1 = New System.Windows.Forms.Label
        Me.txtCostante_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblCostante_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TabLabel_1 = New System.Windows.Forms.TabPage
        Me.txtNome_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblNome_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCommento = New System.Windows.Forms.Label
        Me.lblTitolo = New System.Windows.Forms.Label
        Me.PanelNome = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblNome = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtNome = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PanelFunzione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFunzione.SuspendLayout()
        CType(Me.GroupBoxDato_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxDato_3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDato_3.Panel.SuspendLayout()
        Me.GroupBoxDato_3.SuspendLayout()
        Me.TabDato_3.SuspendLayout()
        Me.TabDATA_3.SuspendLayout()
        CType(Me.cmbData_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConst_3.SuspendLayout()
        CType(Me.PanelSegno_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegno_3.SuspendLayout()
        CType(Me.PanelElenchi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelElenchi.SuspendLayout()
        CType(Me.picFreccia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxDato_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxDato_0.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDato_0.Panel.SuspendLayout()
        Me.GroupBoxDato_0.SuspendLayout()
        Me.TabDato_0.SuspendLayout()
        Me.TabDATA_0.SuspendLayout()
        CType(Me.cmbData_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConst_0.SuspendLayout()
        CType(Me.PanelSegno_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegno_0.SuspendLayout()
        Me.TabOperand_0.SuspendLayout()
        Me.TabLabel_0.SuspendLayout()
        Me.TabBit_0.SuspendLayout()
        CType(Me.PanelCodice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCodice.SuspendLayout()
        CType(Me.GroupBoxDato_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxDato_2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDato_2.Panel.SuspendLayout()
        Me.GroupBoxDato_2.SuspendLayout()
        Me.TabDato_2.SuspendLayout()
        Me.TabDATA_2.SuspendLayout()
        CType(Me.cmbData_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConst_2.SuspendLayout()
        CType(Me.PanelSegno_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegno_2.SuspendLayout()
        Me.TabLabel_2.SuspendLayout()
        Me.TabSYS_2.SuspendLayout()
        CType(Me.GroupBoxDato_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxDato_1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDato_1.Panel.SuspendLayout()
        Me.GroupBoxDato_1.SuspendLayout()
        Me.TabDato_1.SuspendLayout()
        Me.TabDATA_1.SuspendLayout()
        CType(Me.cmbData_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConst_1.SuspendLayout()
        CType(Me.PanelSegno_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegno_1.SuspendLayout()
        Me.TabLabel_1.SuspendLayout()
        CType(Me.PanelNome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNome.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFunzione
        '
        Me.PanelFunzione.Controls.Add(Me.lblHelpF12)
        Me.PanelFunzione.Controls.Add(Me.lblAvviso)
        Me.PanelFunzione.Controls.Add(Me.GroupBoxDato_3)
        Me.PanelFunzione.Controls.Add(Me.PanelElenchi)
        Me.PanelFunzione.Controls.Add(Me.GroupBoxDato_0)
        Me.PanelFunzione.Controls.Add(Me.btnAnnulla)
        Me.PanelFunzione.Controls.Add(Me.PanelCodice)
        Me.PanelFunzione.Controls.Add(Me.btnOK)
        Me.PanelFunzione.Controls.Add(Me.chkIncondizionato)
        Me.PanelFunzione.Controls.Add(Me.chkMascherato)
        Me.PanelFunzione.Controls.Add(Me.lblNomeFun)
        Me.PanelFunzione.Controls.Add(Me.GroupBoxDato_2)
        Me.PanelFunzione.Controls.Add(Me.GroupBoxDato_1)
        Me.PanelFunzione.Controls.Add(Me.lblCommento)
        Me.PanelFunzione.Controls.Add(Me.lblTitolo)
        Me.PanelFunzione.Controls.Add(Me.PanelNome)
        Me.PanelFunzione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFunzione.Location = New System.Drawing.Point(0, 0)
        Me.PanelFunzione.Name = "PanelFunzione"
        Me.PanelFunzione.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelFunzione.Size = New System.Drawing.Size(959, 655)
        Me.PanelFunzione.TabIndex = 0
        '
        'lblHelpF12
        '
        Me.lblHelpF12.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblHelpF12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelpF12.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpF12.ForeColor = System.Drawing.Color.Black
        Me.lblHelpF12.Image = CType(resources.GetObject("lblHelpF12.Image"), System.Drawing.Image)
        Me.lblHelpF12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpF12.Location = New System.Drawing.Point(12, 24)
        Me.lblHelpF12.Name = "lblHelpF12"
        Me.lblHelpF12.Size = New System.Drawing.Size(938, 21)
        Me.lblHelpF12.TabIndex = 222
        Me.lblHelpF12.Text = "Premere F12 per visualizzare l'Help direttamente alla pagina corrispondente"
        Me.lblHelpF12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAvviso
        '
        Me.lblAvviso.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblAvviso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAvviso.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvviso.ForeColor = System.Drawing.Color.Black
        Me.lblAvviso.Image = CType(resources.GetObject("lblAvviso.Image"), System.Drawing.Image)
        Me.lblAvviso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAvviso.Location = New System.Drawing.Point(12, 45)
        Me.lblAvviso.Name = "lblAvviso"
        Me.lblAvviso.Size = New System.Drawing.Size(938, 21)
        Me.lblAvviso.TabIndex = 14
        Me.lblAvviso.Text = "* ATTENZIONE : Le funzioni sui singoli Bit di un DATA [BLD, BAND e BOR], si creano" & _
            " con i CONTATTI selezionando ""DATA : Bit"" *" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.lblAvviso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxDato_3
        '
        Me.GroupBoxDato_3.Location = New System.Drawing.Point(484, 412)
        Me.GroupBoxDato_3.Name = "GroupBoxDato_3"
        '
        'GroupBoxDato_3.Panel
        '
        Me.GroupBoxDato_3.Panel.Controls.Add(Me.TabDato_3)
        Me.GroupBoxDato_3.Size = New System.Drawing.Size(466, 177)
        Me.GroupBoxDato_3.TabIndex = 13
        Me.GroupBoxDato_3.Tag = "3"
        Me.GroupBoxDato_3.Text = "DATO 4"
        Me.GroupBoxDato_3.Values.Heading = "DATO 4"
        Me.GroupBoxDato_3.Values.Image = CType(resources.GetObject("GroupBoxDato_3.Values.Image"), System.Drawing.Image)
        '
        'TabDato_3
        '
        Me.TabDato_3.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabDato_3.Controls.Add(Me.TabDATA_3)
        Me.TabDato_3.Controls.Add(Me.TabConst_3)
        Me.TabDato_3.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDato_3.Location = New System.Drawing.Point(3, 3)
        Me.TabDato_3.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDato_3.Name = "TabDato_3"
        Me.TabDato_3.Padding = New System.Drawing.Point(0, 0)
        Me.TabDato_3.SelectedIndex = 0
        Me.TabDato_3.Size = New System.Drawing.Size(456, 146)
        Me.TabDato_3.TabIndex = 0
        '
        'TabDATA_3
        '
        Me.TabDATA_3.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabDATA_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDATA_3.Controls.Add(Me.lblData_3)
        Me.TabDATA_3.Controls.Add(Me.lblVarFB_3)
        Me.TabDATA_3.Controls.Add(Me.chkPuntatore_3)
        Me.TabDATA_3.Controls.Add(Me.btnSalvaComm_3)
        Me.TabDATA_3.Controls.Add(Me.btnScriviSimb_3)
        Me.TabDATA_3.Controls.Add(Me.btnSfogliaDati_3)
        Me.TabDATA_3.Controls.Add(Me.txtIndirizzo_3)
        Me.TabDATA_3.Controls.Add(Me.txtCommento_3)
        Me.TabDATA_3.Controls.Add(Me.txtNomeSimb_3)
        Me.TabDATA_3.Controls.Add(Me.lblCommento_3)
        Me.TabDATA_3.Controls.Add(Me.lblIndirizzo_3)
        Me.TabDATA_3.Controls.Add(Me.lblSimbolico_3)
        Me.TabDATA_3.Controls.Add(Me.cmbData_3)
        Me.TabDATA_3.Location = New System.Drawing.Point(4, 30)
        Me.TabDATA_3.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDATA_3.Name = "TabDATA_3"
        Me.TabDATA_3.Size = New System.Drawing.Size(448, 112)
        Me.TabDATA_3.TabIndex = 0
        Me.TabDATA_3.Text = "DATA"
        Me.TabDATA_3.UseVisualStyleBackColor = True
        '
        'lblData_3
        '
        Me.lblData_3.AutoSize = False
        Me.lblData_3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblData_3.Location = New System.Drawing.Point(146, 4)
        Me.lblData_3.Name = "lblData_3"
        Me.lblData_3.Size = New System.Drawing.Size(105, 21)
        Me.lblData_3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblData_3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_3.TabIndex = 62
        Me.lblData_3.Tag = "3"
        Me.lblData_3.Values.Text = "DATA"
        '
        'lblVarFB_3
        '
        Me.lblVarFB_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarFB_3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarFB_3.ForeColor = System.Drawing.Color.Black
        Me.lblVarFB_3.Location = New System.Drawing.Point(8, 83)
        Me.lblVarFB_3.Name = "lblVarFB_3"
        Me.lblVarFB_3.Size = New System.Drawing.Size(118, 28)
        Me.lblVarFB_3.TabIndex = 59
        Me.lblVarFB_3.Tag = "3"
        Me.lblVarFB_3.Text = "Var.FB"
        Me.lblVarFB_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarFB_3.Visible = False
        '
        'chkPuntatore_3
        '
        Me.chkPuntatore_3.AutoSize = False
        Me.chkPuntatore_3.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkPuntatore_3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkPuntatore_3.Location = New System.Drawing.Point(132, 87)
        Me.chkPuntatore_3.Name = "chkPuntatore_3"
        Me.chkPuntatore_3.Size = New System.Drawing.Size(93, 24)
        Me.chkPuntatore_3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.chkPuntatore_3.TabIndex = 9
        Me.chkPuntatore_3.Tag = "3"
        Me.chkPuntatore_3.Text = "Puntatore"
        Me.chkPuntatore_3.Values.Text = "Puntatore"
        '
        'btnSalvaComm_3
        '
        Me.btnSalvaComm_3.Location = New System.Drawing.Point(231, 84)
        Me.btnSalvaComm_3.Name = "btnSalvaComm_3"
        Me.btnSalvaComm_3.Size = New System.Drawing.Size(205, 24)
        Me.btnSalvaComm_3.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm_3.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSalvaComm_3.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_3.TabIndex = 10
        Me.btnSalvaComm_3.Tag = "3"
        Me.btnSalvaComm_3.Values.Image = CType(resources.GetObject("btnSalvaComm_3.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm_3.Values.Text = "Salva Commento [SHIFT+F5]"
        '
        'btnScriviSimb_3
        '
        Me.btnScriviSimb_3.Location = New System.Drawing.Point(260, 31)
        Me.btnScriviSimb_3.Name = "btnScriviSimb_3"
        Me.btnScriviSimb_3.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimb_3.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb_3.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_3.TabIndex = 6
        Me.btnScriviSimb_3.Tag = "3"
        Me.btnScriviSimb_3.Values.Image = CType(resources.GetObject("btnScriviSimb_3.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb_3.Values.Text = "Scrivi Simbolico [CTRL+F5]"
        '
        'btnSfogliaDati_3
        '
        Me.btnSfogliaDati_3.Location = New System.Drawing.Point(325, 2)
        Me.btnSfogliaDati_3.Name = "btnSfogliaDati_3"
        Me.btnSfogliaDati_3.Size = New System.Drawing.Size(111, 24)
        Me.btnSfogliaDati_3.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDati_3.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_3.TabIndex = 3
        Me.btnSfogliaDati_3.Tag = "3"
        Me.btnSfogliaDati_3.Values.Image = CType(resources.GetObject("btnSfogliaDati_3.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDati_3.Values.Text = "Sfoglia... [F5]"
        '
        'txtIndirizzo_3
        '
        Me.txtIndirizzo_3.Location = New System.Drawing.Point(257, 4)
        Me.txtIndirizzo_3.MaxLength = 5
        Me.txtIndirizzo_3.Name = "txtIndirizzo_3"
        Me.txtIndirizzo_3.Size = New System.Drawing.Size(62, 20)
        Me.txtIndirizzo_3.TabIndex = 2
        Me.txtIndirizzo_3.Tag = "3"
        Me.txtIndirizzo_3.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtCommento_3
        '
        Me.txtCommento_3.Location = New System.Drawing.Point(146, 61)
        Me.txtCommento_3.MaxLength = 40
        Me.txtCommento_3.Name = "txtCommento_3"
        Me.txtCommento_3.Size = New System.Drawing.Size(291, 20)
        Me.txtCommento_3.TabIndex = 8
        Me.txtCommento_3.Tag = "3"
        Me.txtCommento_3.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtNomeSimb_3
        '
        Me.txtNomeSimb_3.Location = New System.Drawing.Point(146, 32)
        Me.txtNomeSimb_3.MaxLength = 12
        Me.txtNomeSimb_3.Name = "txtNomeSimb_3"
        Me.txtNomeSimb_3.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimb_3.TabIndex = 5
        Me.txtNomeSimb_3.Tag = "3"
        Me.txtNomeSimb_3.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCommento_3
        '
        Me.lblCommento_3.AutoSize = False
        Me.lblCommento_3.Location = New System.Drawing.Point(8, 62)
        Me.lblCommento_3.Name = "lblCommento_3"
        Me.lblCommento_3.Size = New System.Drawing.Size(118, 21)
        Me.lblCommento_3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCommento_3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento_3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento_3.TabIndex = 7
        Me.lblCommento_3.Tag = "3"
        Me.lblCommento_3.Values.Image = CType(resources.GetObject("lblCommento_3.Values.Image"), System.Drawing.Image)
        Me.lblCommento_3.Values.Text = "Commento : "
        '
        'lblIndirizzo_3
        '
        Me.lblIndirizzo_3.AutoSize = False
        Me.lblIndirizzo_3.Location = New System.Drawing.Point(8, 4)
        Me.lblIndirizzo_3.Name = "lblIndirizzo_3"
        Me.lblIndirizzo_3.Size = New System.Drawing.Size(118, 21)
        Me.lblIndirizzo_3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblIndirizzo_3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzo_3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo_3.TabIndex = 0
        Me.lblIndirizzo_3.Tag = "3"
        Me.lblIndirizzo_3.Values.Image = CType(resources.GetObject("lblIndirizzo_3.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzo_3.Values.Text = "Indirizzo :"
        '
        'lblSimbolico_3
        '
        Me.lblSimbolico_3.AutoSize = False
        Me.lblSimbolico_3.Location = New System.Drawing.Point(8, 33)
        Me.lblSimbolico_3.Name = "lblSimbolico_3"
        Me.lblSimbolico_3.Size = New System.Drawing.Size(118, 21)
        Me.lblSimbolico_3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSimbolico_3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico_3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico_3.TabIndex = 4
        Me.lblSimbolico_3.Tag = "3"
        Me.lblSimbolico_3.Values.Image = CType(resources.GetObject("lblSimbolico_3.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico_3.Values.Text = "Simbolico :"
        '
        'cmbData_3
        '
        Me.cmbData_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbData_3.DropDownWidth = 194
        Me.cmbData_3.Items.AddRange(New Object() {"DATA", "TIMER", "COUNTER"})
        Me.cmbData_3.Location = New System.Drawing.Point(146, 4)
        Me.cmbData_3.Name = "cmbData_3"
        Me.cmbData_3.Size = New System.Drawing.Size(105, 21)
        Me.cmbData_3.TabIndex = 61
        Me.cmbData_3.Tag = "3"
        '
        'TabConst_3
        '
        Me.TabConst_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabConst_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabConst_3.Controls.Add(Me.PanelSegno_3)
        Me.TabConst_3.Controls.Add(Me.dudSegno_3)
        Me.TabConst_3.Controls.Add(Me.lblDECHEX_3)
        Me.TabConst_3.Controls.Add(Me.rbHEX_3)
        Me.TabConst_3.Controls.Add(Me.rbDEC_3)
        Me.TabConst_3.Controls.Add(Me.lblHelp_3)
        Me.TabConst_3.Controls.Add(Me.txtCostante_3)
        Me.TabConst_3.Controls.Add(Me.lblCostante_3)
        Me.TabConst_3.Location = New System.Drawing.Point(4, 30)
        Me.TabConst_3.Margin = New System.Windows.Forms.Padding(0)
        Me.TabConst_3.Name = "TabConst_3"
        Me.TabConst_3.Size = New System.Drawing.Size(448, 112)
        Me.TabConst_3.TabIndex = 1
        Me.TabConst_3.Text = "Costante"
        '
        'PanelSegno_3
        '
        Me.PanelSegno_3.Controls.Add(Me.rbConSegno_3)
        Me.PanelSegno_3.Controls.Add(Me.rbSenzaSegno_3)
        Me.PanelSegno_3.Location = New System.Drawing.Point(175, 52)
        Me.PanelSegno_3.Name = "PanelSegno_3"
        Me.PanelSegno_3.PanelBackStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelSegno_3.Size = New System.Drawing.Size(117, 55)
        Me.PanelSegno_3.StateCommon.Color1 = System.Drawing.Color.PapayaWhip
        Me.PanelSegno_3.TabIndex = 3
        Me.PanelSegno_3.Tag = "3"
        '
        'rbConSegno_3
        '
        Me.rbConSegno_3.AutoSize = False
        Me.rbConSegno_3.Checked = True
        Me.rbConSegno_3.Location = New System.Drawing.Point(5, 5)
        Me.rbConSegno_3.Name = "rbConSegno_3"
        Me.rbConSegno_3.Size = New System.Drawing.Size(107, 20)
        Me.rbConSegno_3.TabIndex = 0
        Me.rbConSegno_3.Tag = "3"
        Me.rbConSegno_3.Values.Text = "CON Segno"
        '
        'rbSenzaSegno_3
        '
        Me.rbSenzaSegno_3.AutoSize = False
        Me.rbSenzaSegno_3.Location = New System.Drawing.Point(5, 31)
        Me.rbSenzaSegno_3.Name = "rbSenzaSegno_3"
        Me.rbSenzaSegno_3.Size = New System.Drawing.Size(107, 20)
        Me.rbSenzaSegno_3.TabIndex = 1
        Me.rbSenzaSegno_3.Tag = "3"
        Me.rbSenzaSegno_3.Values.Text = "SENZA Segno"
        '
        'dudSegno_3
        '
        Me.dudSegno_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudSegno_3.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudSegno_3.InterceptArrowKeys = False
        Me.dudSegno_3.Items.Add("+")
        Me.dudSegno_3.Items.Add("-")
        Me.dudSegno_3.Location = New System.Drawing.Point(298, 80)
        Me.dudSegno_3.Name = "dudSegno_3"
        Me.dudSegno_3.ReadOnly = True
        Me.dudSegno_3.Size = New System.Drawing.Size(32, 20)
        Me.dudSegno_3.TabIndex = 6
        Me.dudSegno_3.Tag = "3"
        Me.dudSegno_3.Text = "+"
        Me.dudSegno_3.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        Me.dudSegno_3.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.dudSegno_3.Visible = False
        '
        'lblDECHEX_3
        '
        Me.lblDECHEX_3.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblDECHEX_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDECHEX_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDECHEX_3.ForeColor = System.Drawing.Color.Black
        Me.lblDECHEX_3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblDECHEX_3.Location = New System.Drawing.Point(3, 57)
        Me.lblDECHEX_3.Name = "lblDECHEX_3"
        Me.lblDECHEX_3.Size = New System.Drawing.Size(113, 46)
        Me.lblDECHEX_3.TabIndex = 1
        Me.lblDECHEX_3.Tag = "3"
        Me.lblDECHEX_3.Text = "Scrivi Valore in :"
        Me.lblDECHEX_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbHEX_3
        '
        Me.rbHEX_3.Location = New System.Drawing.Point(122, 83)
        Me.rbHEX_3.Name = "rbHEX_3"
        Me.rbHEX_3.Size = New System.Drawing.Size(45, 20)
        Me.rbHEX_3.TabIndex = 4
        Me.rbHEX_3.Tag = "3"
        Me.rbHEX_3.Values.Text = "HEX"
        '
        'rbDEC_3
        '
        Me.rbDEC_3.Checked = True
        Me.rbDEC_3.Location = New System.Drawing.Point(122, 57)
        Me.rbDEC_3.Name = "rbDEC_3"
        Me.rbDEC_3.Size = New System.Drawing.Size(45, 20)
        Me.rbDEC_3.TabIndex = 2
        Me.rbDEC_3.Tag = "3"
        Me.rbDEC_3.Values.Text = "DEC"
        '
        'lblHelp_3
        '
        Me.lblHelp_3.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblHelp_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_3.ForeColor = System.Drawing.Color.Black
        Me.lblHelp_3.Image = CType(resources.GetObject("lblHelp_3.Image"), System.Drawing.Image)
        Me.lblHelp_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelp_3.Location = New System.Drawing.Point(3, 6)
        Me.lblHelp_3.Name = "lblHelp_3"
        Me.lblHelp_3.Size = New System.Drawing.Size(433, 36)
        Me.lblHelp_3.TabIndex = 0
        Me.lblHelp_3.Text = "Inserire un valore costante da 0 a 65535"
        Me.lblHelp_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCostante_3
        '
        Me.txtCostante_3.Location = New System.Drawing.Point(330, 80)
        Me.txtCostante_3.MaxLength = 10
        Me.txtCostante_3.Name = "txtCostante_3"
        Me.txtCostante_3.Size = New System.Drawing.Size(107, 20)
        Me.txtCostante_3.TabIndex = 7
        Me.txtCostante_3.Tag = "3"
        Me.txtCostante_3.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCostante_3
        '
        Me.lblCostante_3.AutoSize = False
        Me.lblCostante_3.Location = New System.Drawing.Point(330, 52)
        Me.lblCostante_3.Name = "lblCostante_3"
        Me.lblCostante_3.Size = New System.Drawing.Size(107, 21)
        Me.lblCostante_3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCostante_3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante_3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante_3.TabIndex = 5
        Me.lblCostante_3.Tag = "3"
        Me.lblCostante_3.Values.Image = CType(resources.GetObject("lblCostante_3.Values.Image"), System.Drawing.Image)
        Me.lblCostante_3.Values.Text = "Valore :"
        '
        'PanelElenchi
        '
        Me.PanelElenchi.Controls.Add(Me.picFreccia)
        Me.PanelElenchi.Controls.Add(Me.lstElenco)
        Me.PanelElenchi.Controls.Add(Me.lstFunzioni)
        Me.PanelElenchi.Location = New System.Drawing.Point(12, 68)
        Me.PanelElenchi.Name = "PanelElenchi"
        Me.PanelElenchi.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelElenchi.Size = New System.Drawing.Size(408, 155)
        Me.PanelElenchi.TabIndex = 1
        '
        'picFreccia
        '
        Me.picFreccia.BackColor = System.Drawing.Color.Transparent
        Me.picFreccia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picFreccia.Image = CType(resources.GetObject("picFreccia.Image"), System.Drawing.Image)
        Me.picFreccia.Location = New System.Drawing.Point(224, 12)
        Me.picFreccia.Name = "picFreccia"
        Me.picFreccia.Size = New System.Drawing.Size(33, 32)
        Me.picFreccia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFreccia.TabIndex = 103
        Me.picFreccia.TabStop = False
        '
        'lstElenco
        '
        Me.lstElenco.BackColor = System.Drawing.SystemColors.Window
        Me.lstElenco.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstElenco.FormattingEnabled = True
        Me.lstElenco.ItemHeight = 15
        Me.lstElenco.Location = New System.Drawing.Point(3, 8)
        Me.lstElenco.Name = "lstElenco"
        Me.lstElenco.Size = New System.Drawing.Size(215, 139)
        Me.lstElenco.TabIndex = 0
        '
        'lstFunzioni
        '
        Me.lstFunzioni.BackColor = System.Drawing.SystemColors.Window
        Me.lstFunzioni.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFunzioni.FormattingEnabled = True
        Me.lstFunzioni.ItemHeight = 15
        Me.lstFunzioni.Location = New System.Drawing.Point(263, 8)
        Me.lstFunzioni.Name = "lstFunzioni"
        Me.lstFunzioni.Size = New System.Drawing.Size(142, 139)
        Me.lstFunzioni.TabIndex = 1
        '
        'GroupBoxDato_0
        '
        Me.GroupBoxDato_0.Location = New System.Drawing.Point(15, 229)
        Me.GroupBoxDato_0.Name = "GroupBoxDato_0"
        '
        'GroupBoxDato_0.Panel
        '
        Me.GroupBoxDato_0.Panel.Controls.Add(Me.TabDato_0)
        Me.GroupBoxDato_0.Size = New System.Drawing.Size(466, 177)
        Me.GroupBoxDato_0.TabIndex = 9
        Me.GroupBoxDato_0.Tag = "0"
        Me.GroupBoxDato_0.Text = "DATO 1"
        Me.GroupBoxDato_0.Values.Heading = "DATO 1"
        Me.GroupBoxDato_0.Values.Image = CType(resources.GetObject("GroupBoxDato_0.Values.Image"), System.Drawing.Image)
        '
        'TabDato_0
        '
        Me.TabDato_0.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabDato_0.Controls.Add(Me.TabDATA_0)
        Me.TabDato_0.Controls.Add(Me.TabConst_0)
        Me.TabDato_0.Controls.Add(Me.TabOperand_0)
        Me.TabDato_0.Controls.Add(Me.TabLabel_0)
        Me.TabDato_0.Controls.Add(Me.TabBit_0)
        Me.TabDato_0.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDato_0.Location = New System.Drawing.Point(3, 3)
        Me.TabDato_0.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDato_0.Name = "TabDato_0"
        Me.TabDato_0.Padding = New System.Drawing.Point(0, 0)
        Me.TabDato_0.SelectedIndex = 0
        Me.TabDato_0.Size = New System.Drawing.Size(456, 146)
        Me.TabDato_0.TabIndex = 0
        '
        'TabDATA_0
        '
        Me.TabDATA_0.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabDATA_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDATA_0.Controls.Add(Me.lblData_0)
        Me.TabDATA_0.Controls.Add(Me.lblVarFB_0)
        Me.TabDATA_0.Controls.Add(Me.chkPuntatore_0)
        Me.TabDATA_0.Controls.Add(Me.btnSalvaComm_0)
        Me.TabDATA_0.Controls.Add(Me.btnScriviSimb_0)
        Me.TabDATA_0.Controls.Add(Me.btnSfogliaDati_0)
        Me.TabDATA_0.Controls.Add(Me.txtIndirizzo_0)
        Me.TabDATA_0.Controls.Add(Me.txtCommento_0)
        Me.TabDATA_0.Controls.Add(Me.txtNomeSimb_0)
        Me.TabDATA_0.Controls.Add(Me.lblCommento_0)
        Me.TabDATA_0.Controls.Add(Me.lblIndirizzo_0)
        Me.TabDATA_0.Controls.Add(Me.lblSimbolico_0)
        Me.TabDATA_0.Controls.Add(Me.cmbData_0)
        Me.TabDATA_0.Location = New System.Drawing.Point(4, 30)
        Me.TabDATA_0.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDATA_0.Name = "TabDATA_0"
        Me.TabDATA_0.Size = New System.Drawing.Size(448, 112)
        Me.TabDATA_0.TabIndex = 0
        Me.TabDATA_0.Text = "DATA"
        Me.TabDATA_0.UseVisualStyleBackColor = True
        '
        'lblData_0
        '
        Me.lblData_0.AutoSize = False
        Me.lblData_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblData_0.Location = New System.Drawing.Point(146, 4)
        Me.lblData_0.Name = "lblData_0"
        Me.lblData_0.Size = New System.Drawing.Size(105, 21)
        Me.lblData_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblData_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_0.TabIndex = 60
        Me.lblData_0.Tag = "0"
        Me.lblData_0.Values.Text = "DATA"
        '
        'lblVarFB_0
        '
        Me.lblVarFB_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarFB_0.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarFB_0.ForeColor = System.Drawing.Color.Black
        Me.lblVarFB_0.Location = New System.Drawing.Point(8, 83)
        Me.lblVarFB_0.Name = "lblVarFB_0"
        Me.lblVarFB_0.Size = New System.Drawing.Size(118, 28)
        Me.lblVarFB_0.TabIndex = 58
        Me.lblVarFB_0.Tag = "0"
        Me.lblVarFB_0.Text = "Var.FB"
        Me.lblVarFB_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarFB_0.Visible = False
        '
        'chkPuntatore_0
        '
        Me.chkPuntatore_0.AutoSize = False
        Me.chkPuntatore_0.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkPuntatore_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkPuntatore_0.Location = New System.Drawing.Point(132, 87)
        Me.chkPuntatore_0.Name = "chkPuntatore_0"
        Me.chkPuntatore_0.Size = New System.Drawing.Size(93, 24)
        Me.chkPuntatore_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.chkPuntatore_0.TabIndex = 9
        Me.chkPuntatore_0.Tag = "0"
        Me.chkPuntatore_0.Text = "Puntatore"
        Me.chkPuntatore_0.Values.Text = "Puntatore"
        '
        'btnSalvaComm_0
        '
        Me.btnSalvaComm_0.Location = New System.Drawing.Point(231, 84)
        Me.btnSalvaComm_0.Name = "btnSalvaComm_0"
        Me.btnSalvaComm_0.Size = New System.Drawing.Size(205, 24)
        Me.btnSalvaComm_0.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm_0.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_0.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSalvaComm_0.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_0.TabIndex = 10
        Me.btnSalvaComm_0.Tag = "0"
        Me.btnSalvaComm_0.Values.Image = CType(resources.GetObject("btnSalvaComm_0.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm_0.Values.Text = "Salva Commento [SHIFT+F2]"
        '
        'btnScriviSimb_0
        '
        Me.btnScriviSimb_0.Location = New System.Drawing.Point(260, 31)
        Me.btnScriviSimb_0.Name = "btnScriviSimb_0"
        Me.btnScriviSimb_0.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimb_0.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb_0.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_0.TabIndex = 6
        Me.btnScriviSimb_0.Tag = "0"
        Me.btnScriviSimb_0.Values.Image = CType(resources.GetObject("btnScriviSimb_0.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb_0.Values.Text = "Scrivi Simbolico [CTRL+F2]"
        '
        'btnSfogliaDati_0
        '
        Me.btnSfogliaDati_0.Location = New System.Drawing.Point(325, 2)
        Me.btnSfogliaDati_0.Name = "btnSfogliaDati_0"
        Me.btnSfogliaDati_0.Size = New System.Drawing.Size(111, 24)
        Me.btnSfogliaDati_0.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDati_0.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_0.TabIndex = 3
        Me.btnSfogliaDati_0.Tag = "0"
        Me.btnSfogliaDati_0.Values.Image = CType(resources.GetObject("btnSfogliaDati_0.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDati_0.Values.Text = "Sfoglia... [F2]"
        '
        'txtIndirizzo_0
        '
        Me.txtIndirizzo_0.Location = New System.Drawing.Point(257, 4)
        Me.txtIndirizzo_0.MaxLength = 5
        Me.txtIndirizzo_0.Name = "txtIndirizzo_0"
        Me.txtIndirizzo_0.Size = New System.Drawing.Size(62, 20)
        Me.txtIndirizzo_0.TabIndex = 2
        Me.txtIndirizzo_0.Tag = "0"
        Me.txtIndirizzo_0.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtCommento_0
        '
        Me.txtCommento_0.Location = New System.Drawing.Point(146, 61)
        Me.txtCommento_0.MaxLength = 40
        Me.txtCommento_0.Name = "txtCommento_0"
        Me.txtCommento_0.Size = New System.Drawing.Size(291, 20)
        Me.txtCommento_0.TabIndex = 8
        Me.txtCommento_0.Tag = "0"
        Me.txtCommento_0.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtNomeSimb_0
        '
        Me.txtNomeSimb_0.Location = New System.Drawing.Point(146, 32)
        Me.txtNomeSimb_0.MaxLength = 12
        Me.txtNomeSimb_0.Name = "txtNomeSimb_0"
        Me.txtNomeSimb_0.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimb_0.TabIndex = 5
        Me.txtNomeSimb_0.Tag = "0"
        Me.txtNomeSimb_0.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCommento_0
        '
        Me.lblCommento_0.AutoSize = False
        Me.lblCommento_0.Location = New System.Drawing.Point(8, 62)
        Me.lblCommento_0.Name = "lblCommento_0"
        Me.lblCommento_0.Size = New System.Drawing.Size(118, 21)
        Me.lblCommento_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCommento_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento_0.TabIndex = 7
        Me.lblCommento_0.Tag = "0"
        Me.lblCommento_0.Values.Image = CType(resources.GetObject("lblCommento_0.Values.Image"), System.Drawing.Image)
        Me.lblCommento_0.Values.Text = "Commento : "
        '
        'lblIndirizzo_0
        '
        Me.lblIndirizzo_0.AutoSize = False
        Me.lblIndirizzo_0.Location = New System.Drawing.Point(8, 4)
        Me.lblIndirizzo_0.Name = "lblIndirizzo_0"
        Me.lblIndirizzo_0.Size = New System.Drawing.Size(118, 21)
        Me.lblIndirizzo_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblIndirizzo_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzo_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo_0.TabIndex = 0
        Me.lblIndirizzo_0.Tag = "0"
        Me.lblIndirizzo_0.Values.Image = CType(resources.GetObject("lblIndirizzo_0.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzo_0.Values.Text = "Indirizzo :"
        '
        'lblSimbolico_0
        '
        Me.lblSimbolico_0.AutoSize = False
        Me.lblSimbolico_0.Location = New System.Drawing.Point(8, 33)
        Me.lblSimbolico_0.Name = "lblSimbolico_0"
        Me.lblSimbolico_0.Size = New System.Drawing.Size(118, 21)
        Me.lblSimbolico_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSimbolico_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico_0.TabIndex = 4
        Me.lblSimbolico_0.Tag = "0"
        Me.lblSimbolico_0.Values.Image = CType(resources.GetObject("lblSimbolico_0.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico_0.Values.Text = "Simbolico :"
        '
        'cmbData_0
        '
        Me.cmbData_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbData_0.DropDownWidth = 194
        Me.cmbData_0.Items.AddRange(New Object() {"DATA", "TIMER", "COUNTER"})
        Me.cmbData_0.Location = New System.Drawing.Point(146, 4)
        Me.cmbData_0.Name = "cmbData_0"
        Me.cmbData_0.Size = New System.Drawing.Size(105, 21)
        Me.cmbData_0.TabIndex = 59
        Me.cmbData_0.Tag = "0"
        '
        'TabConst_0
        '
        Me.TabConst_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabConst_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabConst_0.Controls.Add(Me.PanelSegno_0)
        Me.TabConst_0.Controls.Add(Me.dudSegno_0)
        Me.TabConst_0.Controls.Add(Me.lblDECHEX_0)
        Me.TabConst_0.Controls.Add(Me.rbHEX_0)
        Me.TabConst_0.Controls.Add(Me.rbDEC_0)
        Me.TabConst_0.Controls.Add(Me.lblHelp_0)
        Me.TabConst_0.Controls.Add(Me.txtCostante_0)
        Me.TabConst_0.Controls.Add(Me.lblCostante_0)
        Me.TabConst_0.Location = New System.Drawing.Point(4, 30)
        Me.TabConst_0.Margin = New System.Windows.Forms.Padding(0)
        Me.TabConst_0.Name = "TabConst_0"
        Me.TabConst_0.Size = New System.Drawing.Size(448, 112)
        Me.TabConst_0.TabIndex = 1
        Me.TabConst_0.Text = "Costante"
        '
        'PanelSegno_0
        '
        Me.PanelSegno_0.Controls.Add(Me.rbConSegno_0)
        Me.PanelSegno_0.Controls.Add(Me.rbSenzaSegno_0)
        Me.PanelSegno_0.Location = New System.Drawing.Point(175, 52)
        Me.PanelSegno_0.Name = "PanelSegno_0"
        Me.PanelSegno_0.PanelBackStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelSegno_0.Size = New System.Drawing.Size(117, 55)
        Me.PanelSegno_0.StateCommon.Color1 = System.Drawing.Color.PapayaWhip
        Me.PanelSegno_0.TabIndex = 4
        Me.PanelSegno_0.Tag = "0"
        '
        'rbConSegno_0
        '
        Me.rbConSegno_0.AutoSize = False
        Me.rbConSegno_0.Checked = True
        Me.rbConSegno_0.Location = New System.Drawing.Point(5, 5)
        Me.rbConSegno_0.Name = "rbConSegno_0"
        Me.rbConSegno_0.Size = New System.Drawing.Size(107, 20)
        Me.rbConSegno_0.TabIndex = 0
        Me.rbConSegno_0.Tag = "0"
        Me.rbConSegno_0.Values.Text = "CON Segno"
        '
        'rbSenzaSegno_0
        '
        Me.rbSenzaSegno_0.AutoSize = False
        Me.rbSenzaSegno_0.Location = New System.Drawing.Point(5, 31)
        Me.rbSenzaSegno_0.Name = "rbSenzaSegno_0"
        Me.rbSenzaSegno_0.Size = New System.Drawing.Size(107, 20)
        Me.rbSenzaSegno_0.TabIndex = 1
        Me.rbSenzaSegno_0.Tag = "0"
        Me.rbSenzaSegno_0.Values.Text = "SENZA Segno"
        '
        'dudSegno_0
        '
        Me.dudSegno_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudSegno_0.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudSegno_0.InterceptArrowKeys = False
        Me.dudSegno_0.Items.Add("+")
        Me.dudSegno_0.Items.Add("-")
        Me.dudSegno_0.Location = New System.Drawing.Point(298, 80)
        Me.dudSegno_0.Name = "dudSegno_0"
        Me.dudSegno_0.ReadOnly = True
        Me.dudSegno_0.Size = New System.Drawing.Size(32, 20)
        Me.dudSegno_0.TabIndex = 6
        Me.dudSegno_0.Tag = "0"
        Me.dudSegno_0.Text = "+"
        Me.dudSegno_0.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        Me.dudSegno_0.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.dudSegno_0.Visible = False
        '
        'lblDECHEX_0
        '
        Me.lblDECHEX_0.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblDECHEX_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDECHEX_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDECHEX_0.ForeColor = System.Drawing.Color.Black
        Me.lblDECHEX_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDECHEX_0.Location = New System.Drawing.Point(3, 57)
        Me.lblDECHEX_0.Name = "lblDECHEX_0"
        Me.lblDECHEX_0.Size = New System.Drawing.Size(113, 46)
        Me.lblDECHEX_0.TabIndex = 1
        Me.lblDECHEX_0.Tag = "0"
        Me.lblDECHEX_0.Text = "Scrivi Valore in :"
        Me.lblDECHEX_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbHEX_0
        '
        Me.rbHEX_0.Location = New System.Drawing.Point(122, 83)
        Me.rbHEX_0.Name = "rbHEX_0"
        Me.rbHEX_0.Size = New System.Drawing.Size(45, 20)
        Me.rbHEX_0.TabIndex = 3
        Me.rbHEX_0.Tag = "0"
        Me.rbHEX_0.Values.Text = "HEX"
        '
        'rbDEC_0
        '
        Me.rbDEC_0.Checked = True
        Me.rbDEC_0.Location = New System.Drawing.Point(122, 57)
        Me.rbDEC_0.Name = "rbDEC_0"
        Me.rbDEC_0.Size = New System.Drawing.Size(45, 20)
        Me.rbDEC_0.TabIndex = 2
        Me.rbDEC_0.Tag = "0"
        Me.rbDEC_0.Values.Text = "DEC"
        '
        'lblHelp_0
        '
        Me.lblHelp_0.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblHelp_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_0.ForeColor = System.Drawing.Color.Black
        Me.lblHelp_0.Image = CType(resources.GetObject("lblHelp_0.Image"), System.Drawing.Image)
        Me.lblHelp_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelp_0.Location = New System.Drawing.Point(3, 6)
        Me.lblHelp_0.Name = "lblHelp_0"
        Me.lblHelp_0.Size = New System.Drawing.Size(434, 36)
        Me.lblHelp_0.TabIndex = 0
        Me.lblHelp_0.Text = "Inserire un valore costante da 0 a 65535"
        Me.lblHelp_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCostante_0
        '
        Me.txtCostante_0.Location = New System.Drawing.Point(330, 80)
        Me.txtCostante_0.MaxLength = 10
        Me.txtCostante_0.Name = "txtCostante_0"
        Me.txtCostante_0.Size = New System.Drawing.Size(107, 20)
        Me.txtCostante_0.TabIndex = 7
        Me.txtCostante_0.Tag = "0"
        Me.txtCostante_0.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCostante_0
        '
        Me.lblCostante_0.AutoSize = False
        Me.lblCostante_0.Location = New System.Drawing.Point(330, 52)
        Me.lblCostante_0.Name = "lblCostante_0"
        Me.lblCostante_0.Size = New System.Drawing.Size(107, 21)
        Me.lblCostante_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCostante_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante_0.TabIndex = 5
        Me.lblCostante_0.Tag = "0"
        Me.lblCostante_0.Values.Image = CType(resources.GetObject("lblCostante_0.Values.Image"), System.Drawing.Image)
        Me.lblCostante_0.Values.Text = "Valore :"
        '
        'TabOperand_0
        '
        Me.TabOperand_0.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabOperand_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOperand_0.Controls.Add(Me.lblVarFB)
        Me.TabOperand_0.Controls.Add(Me.btnSalvaComm)
        Me.TabOperand_0.Controls.Add(Me.btnScriviSimb)
        Me.TabOperand_0.Controls.Add(Me.btnSfoglia)
        Me.TabOperand_0.Controls.Add(Me.txtIndirizzo)
        Me.TabOperand_0.Controls.Add(Me.txtCommento)
        Me.TabOperand_0.Controls.Add(Me.txtNomeSimb)
        Me.TabOperand_0.Controls.Add(Me.lblCommOp)
        Me.TabOperand_0.Controls.Add(Me.lblIndirizzo)
        Me.TabOperand_0.Controls.Add(Me.lblSimbolico)
        Me.TabOperand_0.Location = New System.Drawing.Point(4, 30)
        Me.TabOperand_0.Name = "TabOperand_0"
        Me.TabOperand_0.Size = New System.Drawing.Size(448, 112)
        Me.TabOperand_0.TabIndex = 2
        Me.TabOperand_0.Text = "Altri Operandi"
        Me.TabOperand_0.UseVisualStyleBackColor = True
        '
        'lblVarFB
        '
        Me.lblVarFB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarFB.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarFB.ForeColor = System.Drawing.Color.Black
        Me.lblVarFB.Location = New System.Drawing.Point(8, 83)
        Me.lblVarFB.Name = "lblVarFB"
        Me.lblVarFB.Size = New System.Drawing.Size(121, 28)
        Me.lblVarFB.TabIndex = 59
        Me.lblVarFB.Tag = "0"
        Me.lblVarFB.Text = "Var.FB"
        Me.lblVarFB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarFB.Visible = False
        '
        'btnSalvaComm
        '
        Me.btnSalvaComm.Location = New System.Drawing.Point(215, 84)
        Me.btnSalvaComm.Name = "btnSalvaComm"
        Me.btnSalvaComm.Size = New System.Drawing.Size(222, 24)
        Me.btnSalvaComm.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSalvaComm.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.TabIndex = 8
        Me.btnSalvaComm.Tag = "0"
        Me.btnSalvaComm.Values.Image = CType(resources.GetObject("btnSalvaComm.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm.Values.Text = "Salva Commento [SHIFT+F6]"
        '
        'btnScriviSimb
        '
        Me.btnScriviSimb.Location = New System.Drawing.Point(261, 31)
        Me.btnScriviSimb.Name = "btnScriviSimb"
        Me.btnScriviSimb.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimb.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.TabIndex = 5
        Me.btnScriviSimb.Tag = "0"
        Me.btnScriviSimb.Values.Image = CType(resources.GetObject("btnScriviSimb.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb.Values.Text = "Scrivi Simbolico [CTRL+F6]"
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Location = New System.Drawing.Point(261, 2)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(176, 24)
        Me.btnSfoglia.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfoglia.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfoglia.TabIndex = 2
        Me.btnSfoglia.Tag = "1"
        Me.btnSfoglia.Values.Image = CType(resources.GetObject("btnSfoglia.Values.Image"), System.Drawing.Image)
        Me.btnSfoglia.Values.Text = "Sfoglia... [F6]"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Location = New System.Drawing.Point(147, 4)
        Me.txtIndirizzo.MaxLength = 10
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Size = New System.Drawing.Size(105, 20)
        Me.txtIndirizzo.TabIndex = 1
        Me.txtIndirizzo.Tag = "0"
        Me.txtIndirizzo.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtCommento
        '
        Me.txtCommento.Location = New System.Drawing.Point(147, 61)
        Me.txtCommento.MaxLength = 40
        Me.txtCommento.Name = "txtCommento"
        Me.txtCommento.Size = New System.Drawing.Size(291, 20)
        Me.txtCommento.TabIndex = 7
        Me.txtCommento.Tag = "0"
        Me.txtCommento.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtNomeSimb
        '
        Me.txtNomeSimb.Location = New System.Drawing.Point(147, 32)
        Me.txtNomeSimb.MaxLength = 12
        Me.txtNomeSimb.Name = "txtNomeSimb"
        Me.txtNomeSimb.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimb.TabIndex = 4
        Me.txtNomeSimb.Tag = "0"
        Me.txtNomeSimb.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCommOp
        '
        Me.lblCommOp.AutoSize = False
        Me.lblCommOp.Location = New System.Drawing.Point(9, 62)
        Me.lblCommOp.Name = "lblCommOp"
        Me.lblCommOp.Size = New System.Drawing.Size(118, 21)
        Me.lblCommOp.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCommOp.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommOp.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommOp.TabIndex = 6
        Me.lblCommOp.Tag = "0"
        Me.lblCommOp.Values.Image = CType(resources.GetObject("lblCommOp.Values.Image"), System.Drawing.Image)
        Me.lblCommOp.Values.Text = "Commento : "
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.AutoSize = False
        Me.lblIndirizzo.Location = New System.Drawing.Point(9, 4)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(118, 21)
        Me.lblIndirizzo.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblIndirizzo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo.TabIndex = 0
        Me.lblIndirizzo.Tag = "0"
        Me.lblIndirizzo.Values.Image = CType(resources.GetObject("lblIndirizzo.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzo.Values.Text = "Indirizzo :"
        '
        'lblSimbolico
        '
        Me.lblSimbolico.AutoSize = False
        Me.lblSimbolico.Location = New System.Drawing.Point(9, 33)
        Me.lblSimbolico.Name = "lblSimbolico"
        Me.lblSimbolico.Size = New System.Drawing.Size(118, 21)
        Me.lblSimbolico.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSimbolico.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico.TabIndex = 3
        Me.lblSimbolico.Tag = "0"
        Me.lblSimbolico.Values.Image = CType(resources.GetObject("lblSimbolico.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico.Values.Text = "Simbolico :"
        '
        'TabLabel_0
        '
        Me.TabLabel_0.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabLabel_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabLabel_0.Controls.Add(Me.txtNome_0)
        Me.TabLabel_0.Controls.Add(Me.lblNome_0)
        Me.TabLabel_0.Location = New System.Drawing.Point(4, 30)
        Me.TabLabel_0.Name = "TabLabel_0"
        Me.TabLabel_0.Size = New System.Drawing.Size(448, 112)
        Me.TabLabel_0.TabIndex = 3
        Me.TabLabel_0.Text = "Stringa"
        Me.TabLabel_0.UseVisualStyleBackColor = True
        '
        'txtNome_0
        '
        Me.txtNome_0.Location = New System.Drawing.Point(207, 47)
        Me.txtNome_0.MaxLength = 16
        Me.txtNome_0.Name = "txtNome_0"
        Me.txtNome_0.Size = New System.Drawing.Size(127, 20)
        Me.txtNome_0.TabIndex = 1
        Me.txtNome_0.Tag = "0"
        Me.txtNome_0.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblNome_0
        '
        Me.lblNome_0.AutoSize = False
        Me.lblNome_0.Location = New System.Drawing.Point(113, 46)
        Me.lblNome_0.Name = "lblNome_0"
        Me.lblNome_0.Size = New System.Drawing.Size(88, 21)
        Me.lblNome_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblNome_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblNome_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNome_0.TabIndex = 0
        Me.lblNome_0.Values.Image = CType(resources.GetObject("lblNome_0.Values.Image"), System.Drawing.Image)
        Me.lblNome_0.Values.Text = "Nome :"
        '
        'TabBit_0
        '
        Me.TabBit_0.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabBit_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabBit_0.Controls.Add(Me.btnSalvaCommBIT)
        Me.TabBit_0.Controls.Add(Me.lblSimbolicoBIT)
        Me.TabBit_0.Controls.Add(Me.btnScriviSimbBIT)
        Me.TabBit_0.Controls.Add(Me.lblCommentoBIT)
        Me.TabBit_0.Controls.Add(Me.txtCommentoBIT)
        Me.TabBit_0.Controls.Add(Me.txtNomeSimbBIT)
        Me.TabBit_0.Controls.Add(Me.btnSfogliaBit)
        Me.TabBit_0.Controls.Add(Me.lblHelpBit_0)
        Me.TabBit_0.Controls.Add(Me.txtBit_0)
        Me.TabBit_0.Controls.Add(Me.lblBit_0)
        Me.TabBit_0.Location = New System.Drawing.Point(4, 30)
        Me.TabBit_0.Name = "TabBit_0"
        Me.TabBit_0.Size = New System.Drawing.Size(448, 112)
        Me.TabBit_0.TabIndex = 4
        Me.TabBit_0.Text = "Bit"
        '
        'btnSalvaCommBIT
        '
        Me.btnSalvaCommBIT.Location = New System.Drawing.Point(260, 84)
        Me.btnSalvaCommBIT.Name = "btnSalvaCommBIT"
        Me.btnSalvaCommBIT.Size = New System.Drawing.Size(176, 24)
        Me.btnSalvaCommBIT.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaCommBIT.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommBIT.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommBIT.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommBIT.TabIndex = 23
        Me.btnSalvaCommBIT.Values.Image = CType(resources.GetObject("btnSalvaCommBIT.Values.Image"), System.Drawing.Image)
        Me.btnSalvaCommBIT.Values.Text = "Salva Commento BIT [F9]"
        '
        'lblSimbolicoBIT
        '
        Me.lblSimbolicoBIT.AutoSize = False
        Me.lblSimbolicoBIT.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSimbolicoBIT.Location = New System.Drawing.Point(8, 33)
        Me.lblSimbolicoBIT.Name = "lblSimbolicoBIT"
        Me.lblSimbolicoBIT.Size = New System.Drawing.Size(126, 21)
        Me.lblSimbolicoBIT.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSimbolicoBIT.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolicoBIT.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolicoBIT.TabIndex = 18
        Me.lblSimbolicoBIT.Values.Image = CType(resources.GetObject("lblSimbolicoBIT.Values.Image"), System.Drawing.Image)
        Me.lblSimbolicoBIT.Values.Text = "Simbolico BIT : "
        '
        'btnScriviSimbBIT
        '
        Me.btnScriviSimbBIT.Location = New System.Drawing.Point(260, 31)
        Me.btnScriviSimbBIT.Name = "btnScriviSimbBIT"
        Me.btnScriviSimbBIT.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimbBIT.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimbBIT.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbBIT.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbBIT.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbBIT.TabIndex = 22
        Me.btnScriviSimbBIT.Values.Image = CType(resources.GetObject("btnScriviSimbBIT.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimbBIT.Values.Text = "Scrivi Simbolico BIT [F8]"
        '
        'lblCommentoBIT
        '
        Me.lblCommentoBIT.AutoSize = False
        Me.lblCommentoBIT.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCommentoBIT.Location = New System.Drawing.Point(8, 62)
        Me.lblCommentoBIT.Name = "lblCommentoBIT"
        Me.lblCommentoBIT.Size = New System.Drawing.Size(126, 21)
        Me.lblCommentoBIT.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCommentoBIT.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommentoBIT.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommentoBIT.TabIndex = 20
        Me.lblCommentoBIT.Values.Image = CType(resources.GetObject("lblCommentoBIT.Values.Image"), System.Drawing.Image)
        Me.lblCommentoBIT.Values.Text = "Commento BIT : "
        '
        'txtCommentoBIT
        '
        Me.txtCommentoBIT.Location = New System.Drawing.Point(146, 62)
        Me.txtCommentoBIT.MaxLength = 40
        Me.txtCommentoBIT.Name = "txtCommentoBIT"
        Me.txtCommentoBIT.Size = New System.Drawing.Size(291, 20)
        Me.txtCommentoBIT.TabIndex = 21
        Me.txtCommentoBIT.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtNomeSimbBIT
        '
        Me.txtNomeSimbBIT.Location = New System.Drawing.Point(146, 33)
        Me.txtNomeSimbBIT.MaxLength = 12
        Me.txtNomeSimbBIT.Name = "txtNomeSimbBIT"
        Me.txtNomeSimbBIT.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimbBIT.TabIndex = 19
        Me.txtNomeSimbBIT.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'btnSfogliaBit
        '
        Me.btnSfogliaBit.Location = New System.Drawing.Point(260, 2)
        Me.btnSfogliaBit.Name = "btnSfogliaBit"
        Me.btnSfogliaBit.Size = New System.Drawing.Size(176, 24)
        Me.btnSfogliaBit.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaBit.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaBit.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaBit.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaBit.TabIndex = 11
        Me.btnSfogliaBit.Values.Image = CType(resources.GetObject("btnSfogliaBit.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaBit.Values.Text = "Sfoglia ... [F7]"
        '
        'lblHelpBit_0
        '
        Me.lblHelpBit_0.BackColor = System.Drawing.Color.FloralWhite
        Me.lblHelpBit_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelpBit_0.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpBit_0.ForeColor = System.Drawing.Color.Black
        Me.lblHelpBit_0.Image = CType(resources.GetObject("lblHelpBit_0.Image"), System.Drawing.Image)
        Me.lblHelpBit_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpBit_0.Location = New System.Drawing.Point(10, 87)
        Me.lblHelpBit_0.Name = "lblHelpBit_0"
        Me.lblHelpBit_0.Size = New System.Drawing.Size(241, 24)
        Me.lblHelpBit_0.TabIndex = 0
        Me.lblHelpBit_0.Text = "Inserire un valore costante da 0 a 15 "
        Me.lblHelpBit_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBit_0
        '
        Me.txtBit_0.Location = New System.Drawing.Point(146, 4)
        Me.txtBit_0.MaxLength = 2
        Me.txtBit_0.Name = "txtBit_0"
        Me.txtBit_0.Size = New System.Drawing.Size(105, 20)
        Me.txtBit_0.TabIndex = 2
        Me.txtBit_0.Tag = "0"
        Me.txtBit_0.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblBit_0
        '
        Me.lblBit_0.AutoSize = False
        Me.lblBit_0.Location = New System.Drawing.Point(8, 4)
        Me.lblBit_0.Name = "lblBit_0"
        Me.lblBit_0.Size = New System.Drawing.Size(126, 21)
        Me.lblBit_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblBit_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblBit_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBit_0.TabIndex = 1
        Me.lblBit_0.Values.Image = CType(resources.GetObject("lblBit_0.Values.Image"), System.Drawing.Image)
        Me.lblBit_0.Values.Text = "Bit :"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(853, 599)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 6
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'PanelCodice
        '
        Me.PanelCodice.Controls.Add(Me.lblCodice)
        Me.PanelCodice.Controls.Add(Me.txtCodice)
        Me.PanelCodice.Location = New System.Drawing.Point(431, 68)
        Me.PanelCodice.Name = "PanelCodice"
        Me.PanelCodice.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelCodice.Size = New System.Drawing.Size(132, 56)
        Me.PanelCodice.TabIndex = 2
        '
        'lblCodice
        '
        Me.lblCodice.AutoSize = False
        Me.lblCodice.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblCodice.Location = New System.Drawing.Point(3, 6)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(126, 24)
        Me.lblCodice.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCodice.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Values.Text = "Codice Funzione"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(33, 30)
        Me.txtCodice.MaxLength = 2
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Size = New System.Drawing.Size(66, 20)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.Tag = "0"
        Me.txtCodice.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(753, 599)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'chkIncondizionato
        '
        Me.chkIncondizionato.AutoSize = False
        Me.chkIncondizionato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkIncondizionato.Location = New System.Drawing.Point(819, 68)
        Me.chkIncondizionato.Name = "chkIncondizionato"
        Me.chkIncondizionato.Size = New System.Drawing.Size(117, 31)
        Me.chkIncondizionato.TabIndex = 4
        Me.chkIncondizionato.Text = "Incondizionato"
        Me.chkIncondizionato.Values.Text = "Incondizionato"
        '
        'chkMascherato
        '
        Me.chkMascherato.AutoSize = False
        Me.chkMascherato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkMascherato.Location = New System.Drawing.Point(819, 97)
        Me.chkMascherato.Name = "chkMascherato"
        Me.chkMascherato.Size = New System.Drawing.Size(117, 27)
        Me.chkMascherato.TabIndex = 5
        Me.chkMascherato.Text = "Mascherato"
        Me.chkMascherato.Values.Text = "Mascherato"
        '
        'lblNomeFun
        '
        Me.lblNomeFun.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblNomeFun.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomeFun.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFun.ForeColor = System.Drawing.Color.Black
        Me.lblNomeFun.Image = CType(resources.GetObject("lblNomeFun.Image"), System.Drawing.Image)
        Me.lblNomeFun.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNomeFun.Location = New System.Drawing.Point(569, 68)
        Me.lblNomeFun.Name = "lblNomeFun"
        Me.lblNomeFun.Size = New System.Drawing.Size(244, 56)
        Me.lblNomeFun.TabIndex = 3
        Me.lblNomeFun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxDato_2
        '
        Me.GroupBoxDato_2.Location = New System.Drawing.Point(15, 412)
        Me.GroupBoxDato_2.Name = "GroupBoxDato_2"
        '
        'GroupBoxDato_2.Panel
        '
        Me.GroupBoxDato_2.Panel.Controls.Add(Me.TabDato_2)
        Me.GroupBoxDato_2.Size = New System.Drawing.Size(466, 177)
        Me.GroupBoxDato_2.TabIndex = 12
        Me.GroupBoxDato_2.Tag = "2"
        Me.GroupBoxDato_2.Text = "DATO 3"
        Me.GroupBoxDato_2.Values.Heading = "DATO 3"
        Me.GroupBoxDato_2.Values.Image = CType(resources.GetObject("GroupBoxDato_2.Values.Image"), System.Drawing.Image)
        '
        'TabDato_2
        '
        Me.TabDato_2.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabDato_2.Controls.Add(Me.TabDATA_2)
        Me.TabDato_2.Controls.Add(Me.TabConst_2)
        Me.TabDato_2.Controls.Add(Me.TabLabel_2)
        Me.TabDato_2.Controls.Add(Me.TabSYS_2)
        Me.TabDato_2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDato_2.Location = New System.Drawing.Point(3, 3)
        Me.TabDato_2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDato_2.Name = "TabDato_2"
        Me.TabDato_2.Padding = New System.Drawing.Point(0, 0)
        Me.TabDato_2.SelectedIndex = 0
        Me.TabDato_2.Size = New System.Drawing.Size(456, 146)
        Me.TabDato_2.TabIndex = 0
        '
        'TabDATA_2
        '
        Me.TabDATA_2.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabDATA_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDATA_2.Controls.Add(Me.lblData_2)
        Me.TabDATA_2.Controls.Add(Me.lblVarFB_2)
        Me.TabDATA_2.Controls.Add(Me.chkPuntatore_2)
        Me.TabDATA_2.Controls.Add(Me.btnSalvaComm_2)
        Me.TabDATA_2.Controls.Add(Me.btnScriviSimb_2)
        Me.TabDATA_2.Controls.Add(Me.btnSfogliaDati_2)
        Me.TabDATA_2.Controls.Add(Me.txtIndirizzo_2)
        Me.TabDATA_2.Controls.Add(Me.txtCommento_2)
        Me.TabDATA_2.Controls.Add(Me.txtNomeSimb_2)
        Me.TabDATA_2.Controls.Add(Me.lblCommento_2)
        Me.TabDATA_2.Controls.Add(Me.lblIndirizzo_2)
        Me.TabDATA_2.Controls.Add(Me.lblSimbolico_2)
        Me.TabDATA_2.Controls.Add(Me.cmbData_2)
        Me.TabDATA_2.Location = New System.Drawing.Point(4, 30)
        Me.TabDATA_2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDATA_2.Name = "TabDATA_2"
        Me.TabDATA_2.Size = New System.Drawing.Size(448, 112)
        Me.TabDATA_2.TabIndex = 0
        Me.TabDATA_2.Text = "DATA"
        Me.TabDATA_2.UseVisualStyleBackColor = True
        '
        'lblData_2
        '
        Me.lblData_2.AutoSize = False
        Me.lblData_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblData_2.Location = New System.Drawing.Point(146, 4)
        Me.lblData_2.Name = "lblData_2"
        Me.lblData_2.Size = New System.Drawing.Size(105, 21)
        Me.lblData_2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblData_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_2.TabIndex = 61
        Me.lblData_2.Tag = "2"
        Me.lblData_2.Values.Text = "DATA"
        '
        'lblVarFB_2
        '
        Me.lblVarFB_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarFB_2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarFB_2.ForeColor = System.Drawing.Color.Black
        Me.lblVarFB_2.Location = New System.Drawing.Point(8, 83)
        Me.lblVarFB_2.Name = "lblVarFB_2"
        Me.lblVarFB_2.Size = New System.Drawing.Size(118, 28)
        Me.lblVarFB_2.TabIndex = 59
        Me.lblVarFB_2.Tag = "2"
        Me.lblVarFB_2.Text = "Var.FB"
        Me.lblVarFB_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarFB_2.Visible = False
        '
        'chkPuntatore_2
        '
        Me.chkPuntatore_2.AutoSize = False
        Me.chkPuntatore_2.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkPuntatore_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkPuntatore_2.Location = New System.Drawing.Point(132, 87)
        Me.chkPuntatore_2.Name = "chkPuntatore_2"
        Me.chkPuntatore_2.Size = New System.Drawing.Size(93, 24)
        Me.chkPuntatore_2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.chkPuntatore_2.TabIndex = 9
        Me.chkPuntatore_2.Tag = "2"
        Me.chkPuntatore_2.Text = "Puntatore"
        Me.chkPuntatore_2.Values.Text = "Puntatore"
        '
        'btnSalvaComm_2
        '
        Me.btnSalvaComm_2.Location = New System.Drawing.Point(231, 84)
        Me.btnSalvaComm_2.Name = "btnSalvaComm_2"
        Me.btnSalvaComm_2.Size = New System.Drawing.Size(205, 24)
        Me.btnSalvaComm_2.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm_2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSalvaComm_2.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_2.TabIndex = 10
        Me.btnSalvaComm_2.Tag = "2"
        Me.btnSalvaComm_2.Values.Image = CType(resources.GetObject("btnSalvaComm_2.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm_2.Values.Text = "Salva Commento [SHIFT+F4]"
        '
        'btnScriviSimb_2
        '
        Me.btnScriviSimb_2.Location = New System.Drawing.Point(260, 31)
        Me.btnScriviSimb_2.Name = "btnScriviSimb_2"
        Me.btnScriviSimb_2.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimb_2.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb_2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_2.TabIndex = 6
        Me.btnScriviSimb_2.Tag = "2"
        Me.btnScriviSimb_2.Values.Image = CType(resources.GetObject("btnScriviSimb_2.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb_2.Values.Text = "Scrivi Simbolico [CTRL+F4]"
        '
        'btnSfogliaDati_2
        '
        Me.btnSfogliaDati_2.Location = New System.Drawing.Point(325, 2)
        Me.btnSfogliaDati_2.Name = "btnSfogliaDati_2"
        Me.btnSfogliaDati_2.Size = New System.Drawing.Size(111, 24)
        Me.btnSfogliaDati_2.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDati_2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_2.TabIndex = 3
        Me.btnSfogliaDati_2.Tag = "2"
        Me.btnSfogliaDati_2.Values.Image = CType(resources.GetObject("btnSfogliaDati_2.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDati_2.Values.Text = "Sfoglia... [F4]"
        '
        'txtIndirizzo_2
        '
        Me.txtIndirizzo_2.Location = New System.Drawing.Point(257, 4)
        Me.txtIndirizzo_2.MaxLength = 5
        Me.txtIndirizzo_2.Name = "txtIndirizzo_2"
        Me.txtIndirizzo_2.Size = New System.Drawing.Size(62, 20)
        Me.txtIndirizzo_2.TabIndex = 2
        Me.txtIndirizzo_2.Tag = "2"
        Me.txtIndirizzo_2.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtCommento_2
        '
        Me.txtCommento_2.Location = New System.Drawing.Point(146, 61)
        Me.txtCommento_2.MaxLength = 40
        Me.txtCommento_2.Name = "txtCommento_2"
        Me.txtCommento_2.Size = New System.Drawing.Size(291, 20)
        Me.txtCommento_2.TabIndex = 8
        Me.txtCommento_2.Tag = "2"
        Me.txtCommento_2.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtNomeSimb_2
        '
        Me.txtNomeSimb_2.Location = New System.Drawing.Point(146, 32)
        Me.txtNomeSimb_2.MaxLength = 12
        Me.txtNomeSimb_2.Name = "txtNomeSimb_2"
        Me.txtNomeSimb_2.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimb_2.TabIndex = 5
        Me.txtNomeSimb_2.Tag = "2"
        Me.txtNomeSimb_2.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCommento_2
        '
        Me.lblCommento_2.AutoSize = False
        Me.lblCommento_2.Location = New System.Drawing.Point(8, 62)
        Me.lblCommento_2.Name = "lblCommento_2"
        Me.lblCommento_2.Size = New System.Drawing.Size(118, 21)
        Me.lblCommento_2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCommento_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento_2.TabIndex = 7
        Me.lblCommento_2.Tag = "2"
        Me.lblCommento_2.Values.Image = CType(resources.GetObject("lblCommento_2.Values.Image"), System.Drawing.Image)
        Me.lblCommento_2.Values.Text = "Commento : "
        '
        'lblIndirizzo_2
        '
        Me.lblIndirizzo_2.AutoSize = False
        Me.lblIndirizzo_2.Location = New System.Drawing.Point(8, 4)
        Me.lblIndirizzo_2.Name = "lblIndirizzo_2"
        Me.lblIndirizzo_2.Size = New System.Drawing.Size(118, 21)
        Me.lblIndirizzo_2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblIndirizzo_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzo_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo_2.TabIndex = 0
        Me.lblIndirizzo_2.Tag = "2"
        Me.lblIndirizzo_2.Values.Image = CType(resources.GetObject("lblIndirizzo_2.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzo_2.Values.Text = "Indirizzo :"
        '
        'lblSimbolico_2
        '
        Me.lblSimbolico_2.AutoSize = False
        Me.lblSimbolico_2.Location = New System.Drawing.Point(8, 33)
        Me.lblSimbolico_2.Name = "lblSimbolico_2"
        Me.lblSimbolico_2.Size = New System.Drawing.Size(118, 21)
        Me.lblSimbolico_2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSimbolico_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico_2.TabIndex = 4
        Me.lblSimbolico_2.Tag = "2"
        Me.lblSimbolico_2.Values.Image = CType(resources.GetObject("lblSimbolico_2.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico_2.Values.Text = "Simbolico :"
        '
        'cmbData_2
        '
        Me.cmbData_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbData_2.DropDownWidth = 194
        Me.cmbData_2.Items.AddRange(New Object() {"DATA", "TIMER", "COUNTER"})
        Me.cmbData_2.Location = New System.Drawing.Point(146, 4)
        Me.cmbData_2.Name = "cmbData_2"
        Me.cmbData_2.Size = New System.Drawing.Size(105, 21)
        Me.cmbData_2.TabIndex = 60
        Me.cmbData_2.Tag = "2"
        '
        'TabConst_2
        '
        Me.TabConst_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabConst_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabConst_2.Controls.Add(Me.dudSegno_2)
        Me.TabConst_2.Controls.Add(Me.PanelSegno_2)
        Me.TabConst_2.Controls.Add(Me.lblDECHEX_2)
        Me.TabConst_2.Controls.Add(Me.rbHEX_2)
        Me.TabConst_2.Controls.Add(Me.rbDEC_2)
        Me.TabConst_2.Controls.Add(Me.lblHelp_2)
        Me.TabConst_2.Controls.Add(Me.txtCostante_2)
        Me.TabConst_2.Controls.Add(Me.lblCostante_2)
        Me.TabConst_2.Location = New System.Drawing.Point(4, 30)
        Me.TabConst_2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabConst_2.Name = "TabConst_2"
        Me.TabConst_2.Size = New System.Drawing.Size(448, 112)
        Me.TabConst_2.TabIndex = 1
        Me.TabConst_2.Text = "Costante"
        Me.TabConst_2.UseVisualStyleBackColor = True
        '
        'dudSegno_2
        '
        Me.dudSegno_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudSegno_2.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudSegno_2.InterceptArrowKeys = False
        Me.dudSegno_2.Items.Add("+")
        Me.dudSegno_2.Items.Add("-")
        Me.dudSegno_2.Location = New System.Drawing.Point(298, 80)
        Me.dudSegno_2.Name = "dudSegno_2"
        Me.dudSegno_2.ReadOnly = True
        Me.dudSegno_2.Size = New System.Drawing.Size(32, 20)
        Me.dudSegno_2.TabIndex = 6
        Me.dudSegno_2.Tag = "2"
        Me.dudSegno_2.Text = "+"
        Me.dudSegno_2.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        Me.dudSegno_2.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.dudSegno_2.Visible = False
        '
        'PanelSegno_2
        '
        Me.PanelSegno_2.Controls.Add(Me.rbConSegno_2)
        Me.PanelSegno_2.Controls.Add(Me.rbSenzaSegno_2)
        Me.PanelSegno_2.Location = New System.Drawing.Point(175, 52)
        Me.PanelSegno_2.Name = "PanelSegno_2"
        Me.PanelSegno_2.PanelBackStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelSegno_2.Size = New System.Drawing.Size(117, 55)
        Me.PanelSegno_2.StateCommon.Color1 = System.Drawing.Color.PapayaWhip
        Me.PanelSegno_2.TabIndex = 4
        Me.PanelSegno_2.Tag = "2"
        '
        'rbConSegno_2
        '
        Me.rbConSegno_2.AutoSize = False
        Me.rbConSegno_2.Checked = True
        Me.rbConSegno_2.Location = New System.Drawing.Point(5, 5)
        Me.rbConSegno_2.Name = "rbConSegno_2"
        Me.rbConSegno_2.Size = New System.Drawing.Size(107, 20)
        Me.rbConSegno_2.TabIndex = 0
        Me.rbConSegno_2.Tag = "2"
        Me.rbConSegno_2.Values.Text = "CON Segno"
        '
        'rbSenzaSegno_2
        '
        Me.rbSenzaSegno_2.AutoSize = False
        Me.rbSenzaSegno_2.Location = New System.Drawing.Point(5, 31)
        Me.rbSenzaSegno_2.Name = "rbSenzaSegno_2"
        Me.rbSenzaSegno_2.Size = New System.Drawing.Size(107, 20)
        Me.rbSenzaSegno_2.TabIndex = 1
        Me.rbSenzaSegno_2.Tag = "2"
        Me.rbSenzaSegno_2.Values.Text = "SENZA Segno"
        '
        'lblDECHEX_2
        '
        Me.lblDECHEX_2.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblDECHEX_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDECHEX_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDECHEX_2.ForeColor = System.Drawing.Color.Black
        Me.lblDECHEX_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDECHEX_2.Location = New System.Drawing.Point(3, 57)
        Me.lblDECHEX_2.Name = "lblDECHEX_2"
        Me.lblDECHEX_2.Size = New System.Drawing.Size(113, 46)
        Me.lblDECHEX_2.TabIndex = 1
        Me.lblDECHEX_2.Tag = "2"
        Me.lblDECHEX_2.Text = "Scrivi Valore in :"
        Me.lblDECHEX_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbHEX_2
        '
        Me.rbHEX_2.Location = New System.Drawing.Point(122, 83)
        Me.rbHEX_2.Name = "rbHEX_2"
        Me.rbHEX_2.Size = New System.Drawing.Size(45, 20)
        Me.rbHEX_2.TabIndex = 3
        Me.rbHEX_2.Tag = "2"
        Me.rbHEX_2.Values.Text = "HEX"
        '
        'rbDEC_2
        '
        Me.rbDEC_2.Checked = True
        Me.rbDEC_2.Location = New System.Drawing.Point(122, 57)
        Me.rbDEC_2.Name = "rbDEC_2"
        Me.rbDEC_2.Size = New System.Drawing.Size(45, 20)
        Me.rbDEC_2.TabIndex = 2
        Me.rbDEC_2.Tag = "2"
        Me.rbDEC_2.Values.Text = "DEC"
        '
        'lblHelp_2
        '
        Me.lblHelp_2.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblHelp_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_2.ForeColor = System.Drawing.Color.Black
        Me.lblHelp_2.Image = CType(resources.GetObject("lblHelp_2.Image"), System.Drawing.Image)
        Me.lblHelp_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelp_2.Location = New System.Drawing.Point(3, 6)
        Me.lblHelp_2.Name = "lblHelp_2"
        Me.lblHelp_2.Size = New System.Drawing.Size(434, 36)
        Me.lblHelp_2.TabIndex = 0
        Me.lblHelp_2.Text = "Inserire un valore costante da 0 a 65535"
        Me.lblHelp_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCostante_2
        '
        Me.txtCostante_2.Location = New System.Drawing.Point(330, 80)
        Me.txtCostante_2.MaxLength = 10
        Me.txtCostante_2.Name = "txtCostante_2"
        Me.txtCostante_2.Size = New System.Drawing.Size(107, 20)
        Me.txtCostante_2.TabIndex = 7
        Me.txtCostante_2.Tag = "2"
        Me.txtCostante_2.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCostante_2
        '
        Me.lblCostante_2.AutoSize = False
        Me.lblCostante_2.Location = New System.Drawing.Point(330, 52)
        Me.lblCostante_2.Name = "lblCostante_2"
        Me.lblCostante_2.Size = New System.Drawing.Size(107, 21)
        Me.lblCostante_2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCostante_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante_2.TabIndex = 5
        Me.lblCostante_2.Tag = "2"
        Me.lblCostante_2.Values.Image = CType(resources.GetObject("lblCostante_2.Values.Image"), System.Drawing.Image)
        Me.lblCostante_2.Values.Text = "Valore :"
        '
        'TabLabel_2
        '
        Me.TabLabel_2.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabLabel_2.Controls.Add(Me.txtNome_2)
        Me.TabLabel_2.Controls.Add(Me.lblNome_2)
        Me.TabLabel_2.Location = New System.Drawing.Point(4, 30)
        Me.TabLabel_2.Name = "TabLabel_2"
        Me.TabLabel_2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLabel_2.Size = New System.Drawing.Size(448, 112)
        Me.TabLabel_2.TabIndex = 2
        Me.TabLabel_2.Text = "Funzione"
        Me.TabLabel_2.UseVisualStyleBackColor = True
        '
        'txtNome_2
        '
        Me.txtNome_2.Location = New System.Drawing.Point(208, 48)
        Me.txtNome_2.MaxLength = 16
        Me.txtNome_2.Name = "txtNome_2"
        Me.txtNome_2.Size = New System.Drawing.Size(127, 20)
        Me.txtNome_2.TabIndex = 69
        Me.txtNome_2.Tag = "0"
        Me.txtNome_2.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblNome_2
        '
        Me.lblNome_2.AutoSize = False
        Me.lblNome_2.Location = New System.Drawing.Point(114, 47)
        Me.lblNome_2.Name = "lblNome_2"
        Me.lblNome_2.Size = New System.Drawing.Size(88, 21)
        Me.lblNome_2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblNome_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblNome_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNome_2.TabIndex = 68
        Me.lblNome_2.Values.Image = CType(resources.GetObject("lblNome_2.Values.Image"), System.Drawing.Image)
        Me.lblNome_2.Values.Text = "Nome :"
        '
        'TabSYS_2
        '
        Me.TabSYS_2.BackColor = System.Drawing.Color.Yellow
        Me.TabSYS_2.Controls.Add(Me.lblInfoSys)
        Me.TabSYS_2.Controls.Add(Me.lblTitleSys)
        Me.TabSYS_2.Controls.Add(Me.chkSys05)
        Me.TabSYS_2.Controls.Add(Me.chkSys04)
        Me.TabSYS_2.Controls.Add(Me.chkSys03)
        Me.TabSYS_2.Location = New System.Drawing.Point(4, 30)
        Me.TabSYS_2.Name = "TabSYS_2"
        Me.TabSYS_2.Size = New System.Drawing.Size(448, 112)
        Me.TabSYS_2.TabIndex = 3
        Me.TabSYS_2.Text = "Gestione SYS"
        '
        'lblInfoSys
        '
        Me.lblInfoSys.AutoSize = False
        Me.lblInfoSys.Location = New System.Drawing.Point(10, 87)
        Me.lblInfoSys.Name = "lblInfoSys"
        Me.lblInfoSys.Size = New System.Drawing.Size(425, 21)
        Me.lblInfoSys.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblInfoSys.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoSys.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoSys.TabIndex = 9
        Me.lblInfoSys.Tag = "0"
        Me.lblInfoSys.Values.Image = CType(resources.GetObject("lblInfoSys.Values.Image"), System.Drawing.Image)
        Me.lblInfoSys.Values.Text = "Se sono TUTTI deselezionati, la gestione dei 3 SYS è MANUALE"
        '
        'lblTitleSys
        '
        Me.lblTitleSys.AutoSize = False
        Me.lblTitleSys.Location = New System.Drawing.Point(13, 6)
        Me.lblTitleSys.Name = "lblTitleSys"
        Me.lblTitleSys.Size = New System.Drawing.Size(425, 21)
        Me.lblTitleSys.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblTitleSys.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitleSys.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitleSys.TabIndex = 8
        Me.lblTitleSys.Tag = "0"
        Me.lblTitleSys.Values.Image = CType(resources.GetObject("lblTitleSys.Values.Image"), System.Drawing.Image)
        Me.lblTitleSys.Values.Text = "Gestione automatica dei 3 SYS di confronto : "
        '
        'chkSys05
        '
        Me.chkSys05.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkSys05.Location = New System.Drawing.Point(134, 67)
        Me.chkSys05.Name = "chkSys05"
        Me.chkSys05.Size = New System.Drawing.Size(178, 20)
        Me.chkSys05.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.chkSys05.TabIndex = 2
        Me.chkSys05.Text = "SYS 05 : DATO 1 > DATO 2"
        Me.chkSys05.Values.Text = "SYS 05 : DATO 1 > DATO 2"
        '
        'chkSys04
        '
        Me.chkSys04.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkSys04.Location = New System.Drawing.Point(134, 47)
        Me.chkSys04.Name = "chkSys04"
        Me.chkSys04.Size = New System.Drawing.Size(178, 20)
        Me.chkSys04.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.chkSys04.TabIndex = 1
        Me.chkSys04.Text = "SYS 04 : DATO 1 < DATO 2"
        Me.chkSys04.Values.Text = "SYS 04 : DATO 1 < DATO 2"
        '
        'chkSys03
        '
        Me.chkSys03.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.chkSys03.Location = New System.Drawing.Point(134, 27)
        Me.chkSys03.Name = "chkSys03"
        Me.chkSys03.Size = New System.Drawing.Size(178, 20)
        Me.chkSys03.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.chkSys03.TabIndex = 0
        Me.chkSys03.Text = "SYS 03 : DATO 1 = DATO 2"
        Me.chkSys03.Values.Text = "SYS 03 : DATO 1 = DATO 2"
        '
        'GroupBoxDato_1
        '
        Me.GroupBoxDato_1.Location = New System.Drawing.Point(484, 229)
        Me.GroupBoxDato_1.Name = "GroupBoxDato_1"
        '
        'GroupBoxDato_1.Panel
        '
        Me.GroupBoxDato_1.Panel.Controls.Add(Me.TabDato_1)
        Me.GroupBoxDato_1.Panel.Tag = ""
        Me.GroupBoxDato_1.Size = New System.Drawing.Size(466, 177)
        Me.GroupBoxDato_1.TabIndex = 11
        Me.GroupBoxDato_1.Tag = "1"
        Me.GroupBoxDato_1.Text = "DATO 2"
        Me.GroupBoxDato_1.Values.Heading = "DATO 2"
        Me.GroupBoxDato_1.Values.Image = CType(resources.GetObject("GroupBoxDato_1.Values.Image"), System.Drawing.Image)
        '
        'TabDato_1
        '
        Me.TabDato_1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabDato_1.Controls.Add(Me.TabDATA_1)
        Me.TabDato_1.Controls.Add(Me.TabConst_1)
        Me.TabDato_1.Controls.Add(Me.TabLabel_1)
        Me.TabDato_1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDato_1.Location = New System.Drawing.Point(3, 3)
        Me.TabDato_1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDato_1.Name = "TabDato_1"
        Me.TabDato_1.Padding = New System.Drawing.Point(0, 0)
        Me.TabDato_1.SelectedIndex = 0
        Me.TabDato_1.Size = New System.Drawing.Size(456, 146)
        Me.TabDato_1.TabIndex = 0
        '
        'TabDATA_1
        '
        Me.TabDATA_1.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabDATA_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDATA_1.Controls.Add(Me.lblData_1)
        Me.TabDATA_1.Controls.Add(Me.lblVarFB_1)
        Me.TabDATA_1.Controls.Add(Me.chkPuntatore_1)
        Me.TabDATA_1.Controls.Add(Me.btnSalvaComm_1)
        Me.TabDATA_1.Controls.Add(Me.btnScriviSimb_1)
        Me.TabDATA_1.Controls.Add(Me.btnSfogliaDati_1)
        Me.TabDATA_1.Controls.Add(Me.txtIndirizzo_1)
        Me.TabDATA_1.Controls.Add(Me.txtCommento_1)
        Me.TabDATA_1.Controls.Add(Me.txtNomeSimb_1)
        Me.TabDATA_1.Controls.Add(Me.lblCommento_1)
        Me.TabDATA_1.Controls.Add(Me.lblIndirizzo_1)
        Me.TabDATA_1.Controls.Add(Me.lblSimbolico_1)
        Me.TabDATA_1.Controls.Add(Me.cmbData_1)
        Me.TabDATA_1.Location = New System.Drawing.Point(4, 30)
        Me.TabDATA_1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDATA_1.Name = "TabDATA_1"
        Me.TabDATA_1.Size = New System.Drawing.Size(448, 112)
        Me.TabDATA_1.TabIndex = 0
        Me.TabDATA_1.Text = "DATA"
        Me.TabDATA_1.UseVisualStyleBackColor = True
        '
        'lblData_1
        '
        Me.lblData_1.AutoSize = False
        Me.lblData_1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblData_1.Location = New System.Drawing.Point(146, 4)
        Me.lblData_1.Name = "lblData_1"
        Me.lblData_1.Size = New System.Drawing.Size(105, 21)
        Me.lblData_1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblData_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_1.TabIndex = 61
        Me.lblData_1.Tag = "1"
        Me.lblData_1.Values.Text = "DATA"
        '
        'lblVarFB_1
        '
        Me.lblVarFB_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarFB_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarFB_1.ForeColor = System.Drawing.Color.Black
        Me.lblVarFB_1.Location = New System.Drawing.Point(8, 83)
        Me.lblVarFB_1.Name = "lblVarFB_1"
        Me.lblVarFB_1.Size = New System.Drawing.Size(118, 28)
        Me.lblVarFB_1.TabIndex = 59
        Me.lblVarFB_1.Tag = "1"
        Me.lblVarFB_1.Text = "Var.FB"
        Me.lblVarFB_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarFB_1.Visible = False
        '
        'chkPuntatore_1
        '
        Me.chkPuntatore_1.AutoSize = False
        Me.chkPuntatore_1.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkPuntatore_1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkPuntatore_1.Location = New System.Drawing.Point(132, 87)
        Me.chkPuntatore_1.Name = "chkPuntatore_1"
        Me.chkPuntatore_1.Size = New System.Drawing.Size(93, 24)
        Me.chkPuntatore_1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.chkPuntatore_1.TabIndex = 9
        Me.chkPuntatore_1.Tag = "1"
        Me.chkPuntatore_1.Text = "Puntatore"
        Me.chkPuntatore_1.Values.Text = "Puntatore"
        '
        'btnSalvaComm_1
        '
        Me.btnSalvaComm_1.Location = New System.Drawing.Point(231, 84)
        Me.btnSalvaComm_1.Name = "btnSalvaComm_1"
        Me.btnSalvaComm_1.Size = New System.Drawing.Size(205, 24)
        Me.btnSalvaComm_1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm_1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSalvaComm_1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_1.TabIndex = 10
        Me.btnSalvaComm_1.Tag = "1"
        Me.btnSalvaComm_1.Values.Image = CType(resources.GetObject("btnSalvaComm_1.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm_1.Values.Text = "Salva Commento [SHIFT+F3]"
        '
        'btnScriviSimb_1
        '
        Me.btnScriviSimb_1.Location = New System.Drawing.Point(260, 31)
        Me.btnScriviSimb_1.Name = "btnScriviSimb_1"
        Me.btnScriviSimb_1.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimb_1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb_1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_1.TabIndex = 6
        Me.btnScriviSimb_1.Tag = "1"
        Me.btnScriviSimb_1.Values.Image = CType(resources.GetObject("btnScriviSimb_1.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb_1.Values.Text = "Scrivi Simbolico [CTRL+F3]"
        '
        'btnSfogliaDati_1
        '
        Me.btnSfogliaDati_1.Location = New System.Drawing.Point(325, 2)
        Me.btnSfogliaDati_1.Name = "btnSfogliaDati_1"
        Me.btnSfogliaDati_1.Size = New System.Drawing.Size(111, 24)
        Me.btnSfogliaDati_1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDati_1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_1.TabIndex = 3
        Me.btnSfogliaDati_1.Tag = "1"
        Me.btnSfogliaDati_1.Values.Image = CType(resources.GetObject("btnSfogliaDati_1.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDati_1.Values.Text = "Sfoglia... [F3]"
        '
        'txtIndirizzo_1
        '
        Me.txtIndirizzo_1.Location = New System.Drawing.Point(257, 4)
        Me.txtIndirizzo_1.MaxLength = 5
        Me.txtIndirizzo_1.Name = "txtIndirizzo_1"
        Me.txtIndirizzo_1.Size = New System.Drawing.Size(62, 20)
        Me.txtIndirizzo_1.TabIndex = 2
        Me.txtIndirizzo_1.Tag = "1"
        Me.txtIndirizzo_1.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtCommento_1
        '
        Me.txtCommento_1.Location = New System.Drawing.Point(146, 62)
        Me.txtCommento_1.MaxLength = 40
        Me.txtCommento_1.Name = "txtCommento_1"
        Me.txtCommento_1.Size = New System.Drawing.Size(291, 20)
        Me.txtCommento_1.TabIndex = 8
        Me.txtCommento_1.Tag = "1"
        Me.txtCommento_1.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'txtNomeSimb_1
        '
        Me.txtNomeSimb_1.Location = New System.Drawing.Point(146, 33)
        Me.txtNomeSimb_1.MaxLength = 12
        Me.txtNomeSimb_1.Name = "txtNomeSimb_1"
        Me.txtNomeSimb_1.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimb_1.TabIndex = 5
        Me.txtNomeSimb_1.Tag = "1"
        Me.txtNomeSimb_1.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCommento_1
        '
        Me.lblCommento_1.AutoSize = False
        Me.lblCommento_1.Location = New System.Drawing.Point(8, 62)
        Me.lblCommento_1.Name = "lblCommento_1"
        Me.lblCommento_1.Size = New System.Drawing.Size(118, 21)
        Me.lblCommento_1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCommento_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento_1.TabIndex = 7
        Me.lblCommento_1.Tag = "1"
        Me.lblCommento_1.Values.Image = CType(resources.GetObject("lblCommento_1.Values.Image"), System.Drawing.Image)
        Me.lblCommento_1.Values.Text = "Commento : "
        '
        'lblIndirizzo_1
        '
        Me.lblIndirizzo_1.AutoSize = False
        Me.lblIndirizzo_1.Location = New System.Drawing.Point(8, 4)
        Me.lblIndirizzo_1.Name = "lblIndirizzo_1"
        Me.lblIndirizzo_1.Size = New System.Drawing.Size(118, 21)
        Me.lblIndirizzo_1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblIndirizzo_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzo_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo_1.TabIndex = 0
        Me.lblIndirizzo_1.Tag = "1"
        Me.lblIndirizzo_1.Values.Image = CType(resources.GetObject("lblIndirizzo_1.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzo_1.Values.Text = "Indirizzo :"
        '
        'lblSimbolico_1
        '
        Me.lblSimbolico_1.AutoSize = False
        Me.lblSimbolico_1.Location = New System.Drawing.Point(8, 33)
        Me.lblSimbolico_1.Name = "lblSimbolico_1"
        Me.lblSimbolico_1.Size = New System.Drawing.Size(118, 21)
        Me.lblSimbolico_1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSimbolico_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico_1.TabIndex = 4
        Me.lblSimbolico_1.Tag = "1"
        Me.lblSimbolico_1.Values.Image = CType(resources.GetObject("lblSimbolico_1.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico_1.Values.Text = "Simbolico :"
        '
        'cmbData_1
        '
        Me.cmbData_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbData_1.DropDownWidth = 194
        Me.cmbData_1.Items.AddRange(New Object() {"DATA", "TIMER", "COUNTER"})
        Me.cmbData_1.Location = New System.Drawing.Point(146, 4)
        Me.cmbData_1.Name = "cmbData_1"
        Me.cmbData_1.Size = New System.Drawing.Size(105, 21)
        Me.cmbData_1.TabIndex = 60
        Me.cmbData_1.Tag = "1"
        '
        'TabConst_1
        '
        Me.TabConst_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabConst_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabConst_1.Controls.Add(Me.dudSegno_1)
        Me.TabConst_1.Controls.Add(Me.PanelSegno_1)
        Me.TabConst_1.Controls.Add(Me.lblDECHEX_1)
        Me.TabConst_1.Controls.Add(Me.rbHEX_1)
        Me.TabConst_1.Controls.Add(Me.rbDEC_1)
        Me.TabConst_1.Controls.Add(Me.lblHelp_1)
        Me.TabConst_1.Controls.Add(Me.txtCostante_1)
        Me.TabConst_1.Controls.Add(Me.lblCostante_1)
        Me.TabConst_1.Location = New System.Drawing.Point(4, 30)
        Me.TabConst_1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabConst_1.Name = "TabConst_1"
        Me.TabConst_1.Size = New System.Drawing.Size(448, 112)
        Me.TabConst_1.TabIndex = 1
        Me.TabConst_1.Text = "Costante"
        '
        'dudSegno_1
        '
        Me.dudSegno_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudSegno_1.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudSegno_1.InterceptArrowKeys = False
        Me.dudSegno_1.Items.Add("+")
        Me.dudSegno_1.Items.Add("-")
        Me.dudSegno_1.Location = New System.Drawing.Point(298, 80)
        Me.dudSegno_1.Name = "dudSegno_1"
        Me.dudSegno_1.ReadOnly = True
        Me.dudSegno_1.Size = New System.Drawing.Size(32, 20)
        Me.dudSegno_1.TabIndex = 6
        Me.dudSegno_1.Tag = "1"
        Me.dudSegno_1.Text = "+"
        Me.dudSegno_1.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        Me.dudSegno_1.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.dudSegno_1.Visible = False
        '
        'PanelSegno_1
        '
        Me.PanelSegno_1.Controls.Add(Me.rbConSegno_1)
        Me.PanelSegno_1.Controls.Add(Me.rbSenzaSegno_1)
        Me.PanelSegno_1.Location = New System.Drawing.Point(175, 52)
        Me.PanelSegno_1.Name = "PanelSegno_1"
        Me.PanelSegno_1.PanelBackStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelSegno_1.Size = New System.Drawing.Size(117, 55)
        Me.PanelSegno_1.StateCommon.Color1 = System.Drawing.Color.PapayaWhip
        Me.PanelSegno_1.TabIndex = 4
        Me.PanelSegno_1.Tag = "1"
        '
        'rbConSegno_1
        '
        Me.rbConSegno_1.AutoSize = False
        Me.rbConSegno_1.Checked = True
        Me.rbConSegno_1.Location = New System.Drawing.Point(5, 5)
        Me.rbConSegno_1.Name = "rbConSegno_1"
        Me.rbConSegno_1.Size = New System.Drawing.Size(107, 20)
        Me.rbConSegno_1.TabIndex = 0
        Me.rbConSegno_1.Tag = "1"
        Me.rbConSegno_1.Values.Text = "CON Segno"
        '
        'rbSenzaSegno_1
        '
        Me.rbSenzaSegno_1.AutoSize = False
        Me.rbSenzaSegno_1.Location = New System.Drawing.Point(5, 31)
        Me.rbSenzaSegno_1.Name = "rbSenzaSegno_1"
        Me.rbSenzaSegno_1.Size = New System.Drawing.Size(107, 20)
        Me.rbSenzaSegno_1.TabIndex = 1
        Me.rbSenzaSegno_1.Tag = "1"
        Me.rbSenzaSegno_1.Values.Text = "SENZA Segno"
        '
        'lblDECHEX_1
        '
        Me.lblDECHEX_1.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblDECHEX_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDECHEX_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDECHEX_1.ForeColor = System.Drawing.Color.Black
        Me.lblDECHEX_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDECHEX_1.Location = New System.Drawing.Point(3, 57)
        Me.lblDECHEX_1.Name = "lblDECHEX_1"
        Me.lblDECHEX_1.Size = New System.Drawing.Size(113, 46)
        Me.lblDECHEX_1.TabIndex = 1
        Me.lblDECHEX_1.Tag = "1"
        Me.lblDECHEX_1.Text = "Scrivi Valore in :"
        Me.lblDECHEX_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbHEX_1
        '
        Me.rbHEX_1.Location = New System.Drawing.Point(122, 83)
        Me.rbHEX_1.Name = "rbHEX_1"
        Me.rbHEX_1.Size = New System.Drawing.Size(45, 20)
        Me.rbHEX_1.TabIndex = 3
        Me.rbHEX_1.Tag = "1"
        Me.rbHEX_1.Values.Text = "HEX"
        '
        'rbDEC_1
        '
        Me.rbDEC_1.Checked = True
        Me.rbDEC_1.Location = New System.Drawing.Point(122, 57)
        Me.rbDEC_1.Name = "rbDEC_1"
        Me.rbDEC_1.Size = New System.Drawing.Size(45, 20)
        Me.rbDEC_1.TabIndex = 2
        Me.rbDEC_1.Tag = "1"
        Me.rbDEC_1.Values.Text = "DEC"
        '
        'lblHelp_1
        '
        Me.lblHelp_1.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblHelp_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_1.ForeColor = System.Drawing.Color.Black
        Me.lblHelp_1.Image = CType(resources.GetObject("lblHelp_1.Image"), System.Drawing.Image)
        Me.lblHelp_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelp_1.Location = New System.Drawing.Point(3, 6)
        Me.lblHelp_1.Name = "lblHelp_1"
        Me.lblHelp_1.Size = New System.Drawing.Size(433, 36)
        Me.lblHelp_1.TabIndex = 0
        Me.lblHelp_1.Text = "Inserire un valore costante da 0 a 65535"
        Me.lblHelp_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCostante_1
        '
        Me.txtCostante_1.Location = New System.Drawing.Point(330, 80)
        Me.txtCostante_1.MaxLength = 10
        Me.txtCostante_1.Name = "txtCostante_1"
        Me.txtCostante_1.Size = New System.Drawing.Size(107, 20)
        Me.txtCostante_1.TabIndex = 7
        Me.txtCostante_1.Tag = "1"
        Me.txtCostante_1.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblCostante_1
        '
        Me.lblCostante_1.AutoSize = False
        Me.lblCostante_1.Location = New System.Drawing.Point(330, 52)
        Me.lblCostante_1.Name = "lblCostante_1"
        Me.lblCostante_1.Size = New System.Drawing.Size(107, 21)
        Me.lblCostante_1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCostante_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante_1.TabIndex = 5
        Me.lblCostante_1.Tag = "1"
        Me.lblCostante_1.Values.Image = CType(resources.GetObject("lblCostante_1.Values.Image"), System.Drawing.Image)
        Me.lblCostante_1.Values.Text = "Valore :"
        '
        'TabLabel_1
        '
        Me.TabLabel_1.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabLabel_1.Controls.Add(Me.txtNome_1)
        Me.TabLabel_1.Controls.Add(Me.lblNome_1)
        Me.TabLabel_1.Location = New System.Drawing.Point(4, 30)
        Me.TabLabel_1.Name = "TabLabel_1"
        Me.TabLabel_1.Size = New System.Drawing.Size(448, 112)
        Me.TabLabel_1.TabIndex = 2
        Me.TabLabel_1.Text = "Etichetta"
        '
        'txtNome_1
        '
        Me.txtNome_1.Location = New System.Drawing.Point(214, 46)
        Me.txtNome_1.MaxLength = 16
        Me.txtNome_1.Name = "txtNome_1"
        Me.txtNome_1.Size = New System.Drawing.Size(127, 20)
        Me.txtNome_1.TabIndex = 1
        Me.txtNome_1.Tag = "0"
        Me.txtNome_1.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'lblNome_1
        '
        Me.lblNome_1.AutoSize = False
        Me.lblNome_1.Location = New System.Drawing.Point(120, 45)
        Me.lblNome_1.Name = "lblNome_1"
        Me.lblNome_1.Size = New System.Drawing.Size(88, 21)
        Me.lblNome_1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblNome_1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblNome_1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNome_1.TabIndex = 0
        Me.lblNome_1.Values.Image = CType(resources.GetObject("lblNome_1.Values.Image"), System.Drawing.Image)
        Me.lblNome_1.Values.Text = "Nome :"
        '
        'lblCommento
        '
        Me.lblCommento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCommento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCommento.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommento.ForeColor = System.Drawing.Color.Black
        Me.lblCommento.Image = My.Resources.Resources.Commenti16a
        Me.lblCommento.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCommento.Location = New System.Drawing.Point(431, 127)
        Me.lblCommento.Name = "lblCommento"
        Me.lblCommento.Size = New System.Drawing.Size(519, 96)
        Me.lblCommento.TabIndex = 8
        Me.lblCommento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.Image = My.Resources.Resources.Info16
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(12, 3)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(938, 21)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Selezionare la funzione tramite i 2 elenchi, OPPURE digitare il codice della funz" & _
            "ione da inserire nella casella ""Codice Funzione"""
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelNome
        '
        Me.PanelNome.Controls.Add(Me.lblNome)
        Me.PanelNome.Controls.Add(Me.txtNome)
        Me.PanelNome.Location = New System.Drawing.Point(12, 229)
        Me.PanelNome.Name = "PanelNome"
        Me.PanelNome.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelNome.Size = New System.Drawing.Size(938, 56)
        Me.PanelNome.TabIndex = 10
        '
        'lblNome
        '
        Me.lblNome.AutoSize = False
        Me.lblNome.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblNome.Location = New System.Drawing.Point(319, 16)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(92, 24)
        Me.lblNome.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNome.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNome.TabIndex = 0
        Me.lblNome.Values.Text = "Nome : "
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(411, 18)
        Me.txtNome.MaxLength = 16
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(208, 20)
        Me.txtNome.TabIndex = 1
        Me.txtNome.Tag = "0"
        Me.txtNome.TextAlign = System.Windows.Forms.HorizontalAlignment.[Center]
        '
        'ToolTipHelp
        '
        Me.ToolTipHelp.AutomaticDelay = 50
        Me.ToolTipHelp.AutoPopDelay = 30000
        Me.ToolTipHelp.BackColor = System.Drawing.Color.Khaki
        Me.ToolTipHelp.ForeColor = System.Drawing.Color.Black
        Me.ToolTipHelp.InitialDelay = 50
        Me.ToolTipHelp.ReshowDelay = 10
        Me.ToolTipHelp.ShowAlways = True
        Me.ToolTipHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipHelp.ToolTipTitle = "Help :"
        '
        'frmFunzione
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(959, 655)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelFunzione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFunzione"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Funzione"
        CType(Me.PanelFunzione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFunzione.ResumeLayout(False)
        CType(Me.GroupBoxDato_3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_3.Panel.ResumeLayout(False)
        CType(Me.GroupBoxDato_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_3.ResumeLayout(False)
        Me.TabDato_3.ResumeLayout(False)
        Me.TabDATA_3.ResumeLayout(False)
        Me.TabDATA_3.PerformLayout()
        CType(Me.cmbData_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConst_3.ResumeLayout(False)
        Me.TabConst_3.PerformLayout()
        CType(Me.PanelSegno_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegno_3.ResumeLayout(False)
        CType(Me.PanelElenchi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelElenchi.ResumeLayout(False)
        CType(Me.picFreccia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxDato_0.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_0.Panel.ResumeLayout(False)
        CType(Me.GroupBoxDato_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_0.ResumeLayout(False)
        Me.TabDato_0.ResumeLayout(False)
        Me.TabDATA_0.ResumeLayout(False)
        Me.TabDATA_0.PerformLayout()
        CType(Me.cmbData_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConst_0.ResumeLayout(False)
        Me.TabConst_0.PerformLayout()
        CType(Me.PanelSegno_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegno_0.ResumeLayout(False)
        Me.TabOperand_0.ResumeLayout(False)
        Me.TabOperand_0.PerformLayout()
        Me.TabLabel_0.ResumeLayout(False)
        Me.TabLabel_0.PerformLayout()
        Me.TabBit_0.ResumeLayout(False)
        Me.TabBit_0.PerformLayout()
        CType(Me.PanelCodice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCodice.ResumeLayout(False)
        Me.PanelCodice.PerformLayout()
        CType(Me.GroupBoxDato_2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_2.Panel.ResumeLayout(False)
        CType(Me.GroupBoxDato_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_2.ResumeLayout(False)
        Me.TabDato_2.ResumeLayout(False)
        Me.TabDATA_2.ResumeLayout(False)
        Me.TabDATA_2.PerformLayout()
        CType(Me.cmbData_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConst_2.ResumeLayout(False)
        Me.TabConst_2.PerformLayout()
        CType(Me.PanelSegno_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegno_2.ResumeLayout(False)
        Me.TabLabel_2.ResumeLayout(False)
        Me.TabLabel_2.PerformLayout()
        Me.TabSYS_2.ResumeLayout(False)
        Me.TabSYS_2.PerformLayout()
        CType(Me.GroupBoxDato_1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_1.Panel.ResumeLayout(False)
        CType(Me.GroupBoxDato_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_1.ResumeLayout(False)
        Me.TabDato_1.ResumeLayout(False)
        Me.TabDATA_1.ResumeLayout(False)
        Me.TabDATA_1.PerformLayout()
        CType(Me.cmbData_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConst_1.ResumeLayout(False)
        Me.TabConst_1.PerformLayout()
        CType(Me.PanelSegno_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegno_1.ResumeLayout(False)
        Me.TabLabel_1.ResumeLayout(False)
        Me.TabLabel_1.PerformLayout()
        CType(Me.PanelNome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNome.ResumeLayout(False)
        Me.PanelNome.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
