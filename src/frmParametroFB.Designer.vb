<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametroFB
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametroFB))
        Me.PanelParamFB = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxDato_0 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.TabDato_0 = New System.Windows.Forms.TabControl()
        Me.TabDATA_0 = New System.Windows.Forms.TabPage()
        Me.chkPuntatore_0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblData_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnSalvaComm_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScriviSimb_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfogliaDati_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtIndirizzo_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommento_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndirizzo_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolico_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabConst_0 = New System.Windows.Forms.TabPage()
        Me.PanelSegno_0 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbConSegno_0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbSenzaSegno_0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.dudSegno_0 = New System.Windows.Forms.DomainUpDown()
        Me.lblDECHEX_0 = New System.Windows.Forms.Label()
        Me.rbHEX_0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbDEC_0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblHelp_0 = New System.Windows.Forms.Label()
        Me.txtCostante_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCostante_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabOperand_0 = New System.Windows.Forms.TabPage()
        Me.btnSalvaComm = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScriviSimb = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfoglia = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommOp = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabLabel_0 = New System.Windows.Forms.TabPage()
        Me.txtNome_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblNome_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabBit_0 = New System.Windows.Forms.TabPage()
        Me.lblHelpBit_0 = New System.Windows.Forms.Label()
        Me.txtBit_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblBit_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.PanelParamFB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParamFB.SuspendLayout()
        CType(Me.GroupBoxDato_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxDato_0.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDato_0.Panel.SuspendLayout()
        Me.GroupBoxDato_0.SuspendLayout()
        Me.TabDato_0.SuspendLayout()
        Me.TabDATA_0.SuspendLayout()
        Me.TabConst_0.SuspendLayout()
        CType(Me.PanelSegno_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegno_0.SuspendLayout()
        Me.TabOperand_0.SuspendLayout()
        Me.TabLabel_0.SuspendLayout()
        Me.TabBit_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelParamFB
        '
        Me.PanelParamFB.Controls.Add(Me.lblTitolo)
        Me.PanelParamFB.Controls.Add(Me.btnAnnulla)
        Me.PanelParamFB.Controls.Add(Me.btnOK)
        Me.PanelParamFB.Controls.Add(Me.GroupBoxDato_0)
        Me.PanelParamFB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelParamFB.Location = New System.Drawing.Point(0, 0)
        Me.PanelParamFB.Name = "PanelParamFB"
        Me.PanelParamFB.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlForm
        Me.PanelParamFB.Size = New System.Drawing.Size(501, 283)
        Me.PanelParamFB.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(501, 31)
        Me.lblTitolo.TabIndex = 29
        Me.lblTitolo.Text = "..."
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(334, 227)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(129, 44)
        Me.btnAnnulla.TabIndex = 28
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla [ESC]"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(199, 227)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(129, 44)
        Me.btnOK.TabIndex = 27
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK [ENTER]"
        '
        'GroupBoxDato_0
        '
        Me.GroupBoxDato_0.Location = New System.Drawing.Point(17, 43)
        Me.GroupBoxDato_0.Name = "GroupBoxDato_0"
        '
        'GroupBoxDato_0.Panel
        '
        Me.GroupBoxDato_0.Panel.Controls.Add(Me.TabDato_0)
        Me.GroupBoxDato_0.Size = New System.Drawing.Size(466, 177)
        Me.GroupBoxDato_0.TabIndex = 26
        Me.GroupBoxDato_0.Tag = "0"
        Me.GroupBoxDato_0.Text = "Parametro"
        Me.GroupBoxDato_0.Values.Heading = "Parametro"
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
        Me.TabDATA_0.Controls.Add(Me.chkPuntatore_0)
        Me.TabDATA_0.Controls.Add(Me.lblData_0)
        Me.TabDATA_0.Controls.Add(Me.btnSalvaComm_0)
        Me.TabDATA_0.Controls.Add(Me.btnScriviSimb_0)
        Me.TabDATA_0.Controls.Add(Me.btnSfogliaDati_0)
        Me.TabDATA_0.Controls.Add(Me.txtIndirizzo_0)
        Me.TabDATA_0.Controls.Add(Me.txtCommento_0)
        Me.TabDATA_0.Controls.Add(Me.txtNomeSimb_0)
        Me.TabDATA_0.Controls.Add(Me.lblCommento_0)
        Me.TabDATA_0.Controls.Add(Me.lblIndirizzo_0)
        Me.TabDATA_0.Controls.Add(Me.lblSimbolico_0)
        Me.TabDATA_0.Location = New System.Drawing.Point(4, 30)
        Me.TabDATA_0.Margin = New System.Windows.Forms.Padding(0)
        Me.TabDATA_0.Name = "TabDATA_0"
        Me.TabDATA_0.Size = New System.Drawing.Size(448, 112)
        Me.TabDATA_0.TabIndex = 0
        Me.TabDATA_0.Text = "DATA"
        Me.TabDATA_0.UseVisualStyleBackColor = True
        '
        'chkPuntatore_0
        '
        Me.chkPuntatore_0.AutoSize = False
        Me.chkPuntatore_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkPuntatore_0.Location = New System.Drawing.Point(90, 86)
        Me.chkPuntatore_0.Name = "chkPuntatore_0"
        Me.chkPuntatore_0.Size = New System.Drawing.Size(118, 24)
        Me.chkPuntatore_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.chkPuntatore_0.TabIndex = 9
        Me.chkPuntatore_0.Tag = "0"
        Me.chkPuntatore_0.Text = "Puntatore"
        Me.chkPuntatore_0.Values.Text = "Puntatore"
        '
        'lblData_0
        '
        Me.lblData_0.AutoSize = False
        Me.lblData_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblData_0.Location = New System.Drawing.Point(132, 4)
        Me.lblData_0.Name = "lblData_0"
        Me.lblData_0.Size = New System.Drawing.Size(51, 21)
        Me.lblData_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblData_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblData_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData_0.TabIndex = 1
        Me.lblData_0.Tag = "0"
        Me.lblData_0.Values.Text = "DATA"
        '
        'btnSalvaComm_0
        '
        Me.btnSalvaComm_0.Location = New System.Drawing.Point(214, 84)
        Me.btnSalvaComm_0.Name = "btnSalvaComm_0"
        Me.btnSalvaComm_0.Size = New System.Drawing.Size(222, 24)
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
        Me.btnSfogliaDati_0.Location = New System.Drawing.Point(260, 2)
        Me.btnSfogliaDati_0.Name = "btnSfogliaDati_0"
        Me.btnSfogliaDati_0.Size = New System.Drawing.Size(176, 24)
        Me.btnSfogliaDati_0.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDati_0.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_0.TabIndex = 3
        Me.btnSfogliaDati_0.Tag = "0"
        Me.btnSfogliaDati_0.Values.Image = CType(resources.GetObject("btnSfogliaDati_0.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDati_0.Values.Text = "Sfoglia... [F2]"
        '
        'txtIndirizzo_0
        '
        Me.txtIndirizzo_0.Location = New System.Drawing.Point(189, 4)
        Me.txtIndirizzo_0.MaxLength = 5
        Me.txtIndirizzo_0.Name = "txtIndirizzo_0"
        Me.txtIndirizzo_0.Size = New System.Drawing.Size(62, 20)
        Me.txtIndirizzo_0.TabIndex = 2
        Me.txtIndirizzo_0.Tag = "0"
        Me.txtIndirizzo_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento_0
        '
        Me.txtCommento_0.Location = New System.Drawing.Point(146, 61)
        Me.txtCommento_0.MaxLength = 40
        Me.txtCommento_0.Name = "txtCommento_0"
        Me.txtCommento_0.Size = New System.Drawing.Size(291, 20)
        Me.txtCommento_0.TabIndex = 8
        Me.txtCommento_0.Tag = "0"
        Me.txtCommento_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb_0
        '
        Me.txtNomeSimb_0.Location = New System.Drawing.Point(146, 32)
        Me.txtNomeSimb_0.MaxLength = 12
        Me.txtNomeSimb_0.Name = "txtNomeSimb_0"
        Me.txtNomeSimb_0.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimb_0.TabIndex = 5
        Me.txtNomeSimb_0.Tag = "0"
        Me.txtNomeSimb_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.PanelSegno_0.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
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
        Me.dudSegno_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.rbHEX_0.Visible = False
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
        Me.rbDEC_0.Visible = False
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
        Me.txtCostante_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.txtIndirizzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento
        '
        Me.txtCommento.Location = New System.Drawing.Point(147, 61)
        Me.txtCommento.MaxLength = 40
        Me.txtCommento.Name = "txtCommento"
        Me.txtCommento.Size = New System.Drawing.Size(291, 20)
        Me.txtCommento.TabIndex = 7
        Me.txtCommento.Tag = "0"
        Me.txtCommento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb
        '
        Me.txtNomeSimb.Location = New System.Drawing.Point(147, 32)
        Me.txtNomeSimb.MaxLength = 12
        Me.txtNomeSimb.Name = "txtNomeSimb"
        Me.txtNomeSimb.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimb.TabIndex = 4
        Me.txtNomeSimb.Tag = "0"
        Me.txtNomeSimb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.txtNome_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.TabBit_0.Controls.Add(Me.lblHelpBit_0)
        Me.TabBit_0.Controls.Add(Me.txtBit_0)
        Me.TabBit_0.Controls.Add(Me.lblBit_0)
        Me.TabBit_0.Location = New System.Drawing.Point(4, 30)
        Me.TabBit_0.Name = "TabBit_0"
        Me.TabBit_0.Size = New System.Drawing.Size(448, 112)
        Me.TabBit_0.TabIndex = 4
        Me.TabBit_0.Text = "Bit"
        '
        'lblHelpBit_0
        '
        Me.lblHelpBit_0.BackColor = System.Drawing.Color.FloralWhite
        Me.lblHelpBit_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelpBit_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpBit_0.ForeColor = System.Drawing.Color.Black
        Me.lblHelpBit_0.Image = CType(resources.GetObject("lblHelpBit_0.Image"), System.Drawing.Image)
        Me.lblHelpBit_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpBit_0.Location = New System.Drawing.Point(13, 22)
        Me.lblHelpBit_0.Name = "lblHelpBit_0"
        Me.lblHelpBit_0.Size = New System.Drawing.Size(420, 36)
        Me.lblHelpBit_0.TabIndex = 0
        Me.lblHelpBit_0.Text = "Inserire un valore costante da 0 a 15 "
        Me.lblHelpBit_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBit_0
        '
        Me.txtBit_0.Location = New System.Drawing.Point(217, 70)
        Me.txtBit_0.MaxLength = 2
        Me.txtBit_0.Name = "txtBit_0"
        Me.txtBit_0.Size = New System.Drawing.Size(107, 20)
        Me.txtBit_0.TabIndex = 2
        Me.txtBit_0.Tag = "0"
        Me.txtBit_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBit_0
        '
        Me.lblBit_0.AutoSize = False
        Me.lblBit_0.Location = New System.Drawing.Point(123, 69)
        Me.lblBit_0.Name = "lblBit_0"
        Me.lblBit_0.Size = New System.Drawing.Size(88, 21)
        Me.lblBit_0.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblBit_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblBit_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBit_0.TabIndex = 1
        Me.lblBit_0.Values.Image = CType(resources.GetObject("lblBit_0.Values.Image"), System.Drawing.Image)
        Me.lblBit_0.Values.Text = "Bit :"
        '
        'frmParametroFB
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(501, 283)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelParamFB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParametroFB"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parametro Blocco Funzione"
        CType(Me.PanelParamFB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParamFB.ResumeLayout(False)
        CType(Me.GroupBoxDato_0.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_0.Panel.ResumeLayout(False)
        CType(Me.GroupBoxDato_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDato_0.ResumeLayout(False)
        Me.TabDato_0.ResumeLayout(False)
        Me.TabDATA_0.ResumeLayout(False)
        Me.TabDATA_0.PerformLayout()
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelParamFB As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBoxDato_0 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents TabDato_0 As System.Windows.Forms.TabControl
    Friend WithEvents TabDATA_0 As System.Windows.Forms.TabPage
    Friend WithEvents chkPuntatore_0 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblData_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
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
    Friend WithEvents PanelSegno_0 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbConSegno_0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSenzaSegno_0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents dudSegno_0 As System.Windows.Forms.DomainUpDown
    Private WithEvents lblDECHEX_0 As System.Windows.Forms.Label
    Friend WithEvents rbHEX_0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDEC_0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents lblHelp_0 As System.Windows.Forms.Label
    Friend WithEvents txtCostante_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCostante_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabOperand_0 As System.Windows.Forms.TabPage
    Friend WithEvents btnSalvaComm As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimb As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfoglia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommOp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabLabel_0 As System.Windows.Forms.TabPage
    Friend WithEvents txtNome_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblNome_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabBit_0 As System.Windows.Forms.TabPage
    Private WithEvents lblHelpBit_0 As System.Windows.Forms.Label
    Friend WithEvents txtBit_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblBit_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblTitolo As System.Windows.Forms.Label
End Class
