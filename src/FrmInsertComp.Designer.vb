<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertComp
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Necessario per Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInsertComp))
        Me.PanelInsertComp = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblHelpF12 = New System.Windows.Forms.Label()
        Me.chkMascherato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSalvaComm = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScriviSimb = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TabIndirizzo = New System.Windows.Forms.TabControl()
        Me.TabPageBIT = New System.Windows.Forms.TabPage()
        Me.lblVarFB_0 = New System.Windows.Forms.Label()
        Me.lblData = New System.Windows.Forms.Label()
        Me.btnSfogliaData = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtData = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblIndData = New System.Windows.Forms.Label()
        Me.TabBit = New System.Windows.Forms.TabControl()
        Me.TabPageBitFisso = New System.Windows.Forms.TabPage()
        Me.lblBit = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtBit = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnSfogliaBit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSalvaCommBIT = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblSimbolicoBIT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnScriviSimbBIT = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblCommentoBIT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCommentoBIT = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimbBIT = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TabPageBitVariabile = New System.Windows.Forms.TabPage()
        Me.lblVarFB_1 = New System.Windows.Forms.Label()
        Me.lblDataBit = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnSalvaCommDataBit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScriviSimbDataBit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfogliaDataBit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtIndirizzoDataBit = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommentoDataBit = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimbDataBit = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommentoDataBit = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndirizzoDataBit = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolicoDataBit = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabPageOther = New System.Windows.Forms.TabPage()
        Me.lblVarFB = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.btnSfoglia = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupBoxFronte = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblAvviso = New System.Windows.Forms.Label()
        Me.rbDiscesa = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbSalita = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbNormale = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtCommento = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommento = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.PanelInsertComp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInsertComp.SuspendLayout()
        Me.TabIndirizzo.SuspendLayout()
        Me.TabPageBIT.SuspendLayout()
        Me.TabBit.SuspendLayout()
        Me.TabPageBitFisso.SuspendLayout()
        Me.TabPageBitVariabile.SuspendLayout()
        Me.TabPageOther.SuspendLayout()
        CType(Me.GroupBoxFronte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxFronte.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxFronte.Panel.SuspendLayout()
        Me.GroupBoxFronte.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelInsertComp
        '
        Me.PanelInsertComp.Controls.Add(Me.lblHelpF12)
        Me.PanelInsertComp.Controls.Add(Me.chkMascherato)
        Me.PanelInsertComp.Controls.Add(Me.lblTitolo)
        Me.PanelInsertComp.Controls.Add(Me.btnEsci)
        Me.PanelInsertComp.Controls.Add(Me.btnOK)
        Me.PanelInsertComp.Controls.Add(Me.btnSalvaComm)
        Me.PanelInsertComp.Controls.Add(Me.btnScriviSimb)
        Me.PanelInsertComp.Controls.Add(Me.TabIndirizzo)
        Me.PanelInsertComp.Controls.Add(Me.GroupBoxFronte)
        Me.PanelInsertComp.Controls.Add(Me.txtCommento)
        Me.PanelInsertComp.Controls.Add(Me.txtNomeSimb)
        Me.PanelInsertComp.Controls.Add(Me.lblCommento)
        Me.PanelInsertComp.Controls.Add(Me.lblSimbolico)
        Me.PanelInsertComp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInsertComp.Location = New System.Drawing.Point(0, 0)
        Me.PanelInsertComp.Name = "PanelInsertComp"
        Me.PanelInsertComp.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelInsertComp.Size = New System.Drawing.Size(665, 441)
        Me.PanelInsertComp.TabIndex = 0
        '
        'lblHelpF12
        '
        Me.lblHelpF12.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblHelpF12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelpF12.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpF12.ForeColor = System.Drawing.Color.Black
        Me.lblHelpF12.Image = CType(resources.GetObject("lblHelpF12.Image"), System.Drawing.Image)
        Me.lblHelpF12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpF12.Location = New System.Drawing.Point(9, 36)
        Me.lblHelpF12.Name = "lblHelpF12"
        Me.lblHelpF12.Size = New System.Drawing.Size(647, 27)
        Me.lblHelpF12.TabIndex = 221
        Me.lblHelpF12.Text = "Premere F12 per visualizzare l'Help direttamente alla pagina corrispondente"
        Me.lblHelpF12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkMascherato
        '
        Me.chkMascherato.AutoSize = False
        Me.chkMascherato.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkMascherato.Images.CheckedNormal = My.Resources.Resources.Check16
        Me.chkMascherato.Images.CheckedPressed = My.Resources.Resources.Check16
        Me.chkMascherato.Images.CheckedTracking = My.Resources.Resources.Check16
        Me.chkMascherato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkMascherato.Location = New System.Drawing.Point(460, 61)
        Me.chkMascherato.Name = "chkMascherato"
        Me.chkMascherato.Size = New System.Drawing.Size(169, 31)
        Me.chkMascherato.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkMascherato.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkMascherato.TabIndex = 7
        Me.chkMascherato.Text = "Mascherato"
        Me.chkMascherato.Values.Image = CType(resources.GetObject("chkMascherato.Values.Image"), System.Drawing.Image)
        Me.chkMascherato.Values.Text = "Mascherato"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(9, 3)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(647, 33)
        Me.lblTitolo.TabIndex = 220
        Me.lblTitolo.Text = "* Selezionare ""DATA : BIT"" per utilizzare le funzioni sui singoli Bit di un DATA [BL" & _
            "D, BAND e BOR]"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Location = New System.Drawing.Point(460, 385)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(169, 44)
        Me.btnEsci.TabIndex = 18
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "Esci [ESC]"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(460, 335)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(169, 44)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "Applica [ENTER]"
        '
        'btnSalvaComm
        '
        Me.btnSalvaComm.Location = New System.Drawing.Point(460, 305)
        Me.btnSalvaComm.Name = "btnSalvaComm"
        Me.btnSalvaComm.Size = New System.Drawing.Size(169, 24)
        Me.btnSalvaComm.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm.TabIndex = 12
        Me.btnSalvaComm.Values.Image = CType(resources.GetObject("btnSalvaComm.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm.Values.Text = "Salva Commento [F5]"
        '
        'btnScriviSimb
        '
        Me.btnScriviSimb.Location = New System.Drawing.Point(460, 277)
        Me.btnScriviSimb.Name = "btnScriviSimb"
        Me.btnScriviSimb.Size = New System.Drawing.Size(169, 24)
        Me.btnScriviSimb.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb.TabIndex = 11
        Me.btnScriviSimb.Values.Image = CType(resources.GetObject("btnScriviSimb.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb.Values.Text = "Scrivi Simbolico [F4]"
        '
        'TabIndirizzo
        '
        Me.TabIndirizzo.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabIndirizzo.Controls.Add(Me.TabPageBIT)
        Me.TabIndirizzo.Controls.Add(Me.TabPageOther)
        Me.TabIndirizzo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabIndirizzo.Location = New System.Drawing.Point(9, 68)
        Me.TabIndirizzo.Margin = New System.Windows.Forms.Padding(0)
        Me.TabIndirizzo.Name = "TabIndirizzo"
        Me.TabIndirizzo.Padding = New System.Drawing.Point(0, 0)
        Me.TabIndirizzo.SelectedIndex = 0
        Me.TabIndirizzo.Size = New System.Drawing.Size(647, 206)
        Me.TabIndirizzo.TabIndex = 9
        '
        'TabPageBIT
        '
        Me.TabPageBIT.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabPageBIT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPageBIT.Controls.Add(Me.lblVarFB_0)
        Me.TabPageBIT.Controls.Add(Me.lblData)
        Me.TabPageBIT.Controls.Add(Me.btnSfogliaData)
        Me.TabPageBIT.Controls.Add(Me.txtData)
        Me.TabPageBIT.Controls.Add(Me.lblIndData)
        Me.TabPageBIT.Controls.Add(Me.TabBit)
        Me.TabPageBIT.Location = New System.Drawing.Point(4, 30)
        Me.TabPageBIT.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageBIT.Name = "TabPageBIT"
        Me.TabPageBIT.Size = New System.Drawing.Size(639, 172)
        Me.TabPageBIT.TabIndex = 0
        Me.TabPageBIT.Text = "          DATA : BIT          "
        Me.TabPageBIT.UseVisualStyleBackColor = True
        '
        'lblVarFB_0
        '
        Me.lblVarFB_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarFB_0.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarFB_0.ForeColor = System.Drawing.Color.Black
        Me.lblVarFB_0.Location = New System.Drawing.Point(445, 138)
        Me.lblVarFB_0.Name = "lblVarFB_0"
        Me.lblVarFB_0.Size = New System.Drawing.Size(169, 28)
        Me.lblVarFB_0.TabIndex = 59
        Me.lblVarFB_0.Tag = "0"
        Me.lblVarFB_0.Text = "Var.FB"
        Me.lblVarFB_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarFB_0.Visible = False
        '
        'lblData
        '
        Me.lblData.BackColor = System.Drawing.Color.BurlyWood
        Me.lblData.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.ForeColor = System.Drawing.Color.Black
        Me.lblData.Location = New System.Drawing.Point(88, 143)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(59, 20)
        Me.lblData.TabIndex = 18
        Me.lblData.Text = "DATA"
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSfogliaData
        '
        Me.btnSfogliaData.Location = New System.Drawing.Point(263, 141)
        Me.btnSfogliaData.Name = "btnSfogliaData"
        Me.btnSfogliaData.Size = New System.Drawing.Size(176, 24)
        Me.btnSfogliaData.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaData.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaData.TabIndex = 15
        Me.btnSfogliaData.Values.Image = CType(resources.GetObject("btnSfogliaData.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaData.Values.Text = "Sfoglia ... [F6]"
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(153, 143)
        Me.txtData.MaxLength = 5
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(93, 20)
        Me.txtData.TabIndex = 4
        Me.txtData.Tag = "0"
        Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblIndData
        '
        Me.lblIndData.BackColor = System.Drawing.Color.BurlyWood
        Me.lblIndData.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblIndData.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndData.ForeColor = System.Drawing.Color.Black
        Me.lblIndData.Image = CType(resources.GetObject("lblIndData.Image"), System.Drawing.Image)
        Me.lblIndData.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblIndData.Location = New System.Drawing.Point(0, 136)
        Me.lblIndData.Name = "lblIndData"
        Me.lblIndData.Size = New System.Drawing.Size(635, 32)
        Me.lblIndData.TabIndex = 9
        Me.lblIndData.Text = "Indirizzo : "
        Me.lblIndData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabBit
        '
        Me.TabBit.Controls.Add(Me.TabPageBitFisso)
        Me.TabBit.Controls.Add(Me.TabPageBitVariabile)
        Me.TabBit.Location = New System.Drawing.Point(3, 5)
        Me.TabBit.Multiline = True
        Me.TabBit.Name = "TabBit"
        Me.TabBit.SelectedIndex = 0
        Me.TabBit.Size = New System.Drawing.Size(629, 129)
        Me.TabBit.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabBit.TabIndex = 19
        '
        'TabPageBitFisso
        '
        Me.TabPageBitFisso.BackColor = System.Drawing.Color.NavajoWhite
        Me.TabPageBitFisso.Controls.Add(Me.lblBit)
        Me.TabPageBitFisso.Controls.Add(Me.txtBit)
        Me.TabPageBitFisso.Controls.Add(Me.btnSfogliaBit)
        Me.TabPageBitFisso.Controls.Add(Me.btnSalvaCommBIT)
        Me.TabPageBitFisso.Controls.Add(Me.lblSimbolicoBIT)
        Me.TabPageBitFisso.Controls.Add(Me.btnScriviSimbBIT)
        Me.TabPageBitFisso.Controls.Add(Me.lblCommentoBIT)
        Me.TabPageBitFisso.Controls.Add(Me.txtCommentoBIT)
        Me.TabPageBitFisso.Controls.Add(Me.txtNomeSimbBIT)
        Me.TabPageBitFisso.Location = New System.Drawing.Point(4, 27)
        Me.TabPageBitFisso.Name = "TabPageBitFisso"
        Me.TabPageBitFisso.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBitFisso.Size = New System.Drawing.Size(621, 98)
        Me.TabPageBitFisso.TabIndex = 0
        Me.TabPageBitFisso.Text = "BIT Fisso"
        '
        'lblBit
        '
        Me.lblBit.AutoSize = False
        Me.lblBit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblBit.Location = New System.Drawing.Point(81, 11)
        Me.lblBit.Name = "lblBit"
        Me.lblBit.Size = New System.Drawing.Size(59, 21)
        Me.lblBit.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblBit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblBit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBit.TabIndex = 6
        Me.lblBit.Values.Text = "BIT :"
        '
        'txtBit
        '
        Me.txtBit.Location = New System.Drawing.Point(146, 11)
        Me.txtBit.MaxLength = 2
        Me.txtBit.Name = "txtBit"
        Me.txtBit.Size = New System.Drawing.Size(93, 20)
        Me.txtBit.TabIndex = 7
        Me.txtBit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSfogliaBit
        '
        Me.btnSfogliaBit.Location = New System.Drawing.Point(256, 9)
        Me.btnSfogliaBit.Name = "btnSfogliaBit"
        Me.btnSfogliaBit.Size = New System.Drawing.Size(176, 24)
        Me.btnSfogliaBit.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaBit.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaBit.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaBit.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaBit.TabIndex = 10
        Me.btnSfogliaBit.Values.Image = CType(resources.GetObject("btnSfogliaBit.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaBit.Values.Text = "Sfoglia ... [F7]"
        '
        'btnSalvaCommBIT
        '
        Me.btnSalvaCommBIT.Location = New System.Drawing.Point(438, 67)
        Me.btnSalvaCommBIT.Name = "btnSalvaCommBIT"
        Me.btnSalvaCommBIT.Size = New System.Drawing.Size(169, 24)
        Me.btnSalvaCommBIT.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaCommBIT.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommBIT.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommBIT.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommBIT.TabIndex = 17
        Me.btnSalvaCommBIT.Values.Image = CType(resources.GetObject("btnSalvaCommBIT.Values.Image"), System.Drawing.Image)
        Me.btnSalvaCommBIT.Values.Text = "Salva Commento BIT [F9]"
        '
        'lblSimbolicoBIT
        '
        Me.lblSimbolicoBIT.AutoSize = False
        Me.lblSimbolicoBIT.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSimbolicoBIT.Location = New System.Drawing.Point(14, 40)
        Me.lblSimbolicoBIT.Name = "lblSimbolicoBIT"
        Me.lblSimbolicoBIT.Size = New System.Drawing.Size(126, 21)
        Me.lblSimbolicoBIT.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSimbolicoBIT.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolicoBIT.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolicoBIT.TabIndex = 11
        Me.lblSimbolicoBIT.Values.Image = CType(resources.GetObject("lblSimbolicoBIT.Values.Image"), System.Drawing.Image)
        Me.lblSimbolicoBIT.Values.Text = "Simbolico BIT : "
        '
        'btnScriviSimbBIT
        '
        Me.btnScriviSimbBIT.Location = New System.Drawing.Point(438, 38)
        Me.btnScriviSimbBIT.Name = "btnScriviSimbBIT"
        Me.btnScriviSimbBIT.Size = New System.Drawing.Size(169, 24)
        Me.btnScriviSimbBIT.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimbBIT.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbBIT.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbBIT.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbBIT.TabIndex = 16
        Me.btnScriviSimbBIT.Values.Image = CType(resources.GetObject("btnScriviSimbBIT.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimbBIT.Values.Text = "Scrivi Simbolico BIT [F8]"
        '
        'lblCommentoBIT
        '
        Me.lblCommentoBIT.AutoSize = False
        Me.lblCommentoBIT.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCommentoBIT.Location = New System.Drawing.Point(14, 69)
        Me.lblCommentoBIT.Name = "lblCommentoBIT"
        Me.lblCommentoBIT.Size = New System.Drawing.Size(126, 21)
        Me.lblCommentoBIT.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCommentoBIT.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommentoBIT.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommentoBIT.TabIndex = 13
        Me.lblCommentoBIT.Values.Image = CType(resources.GetObject("lblCommentoBIT.Values.Image"), System.Drawing.Image)
        Me.lblCommentoBIT.Values.Text = "Commento BIT : "
        '
        'txtCommentoBIT
        '
        Me.txtCommentoBIT.Location = New System.Drawing.Point(146, 69)
        Me.txtCommentoBIT.MaxLength = 40
        Me.txtCommentoBIT.Name = "txtCommentoBIT"
        Me.txtCommentoBIT.Size = New System.Drawing.Size(286, 20)
        Me.txtCommentoBIT.TabIndex = 14
        Me.txtCommentoBIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimbBIT
        '
        Me.txtNomeSimbBIT.Location = New System.Drawing.Point(146, 40)
        Me.txtNomeSimbBIT.MaxLength = 12
        Me.txtNomeSimbBIT.Name = "txtNomeSimbBIT"
        Me.txtNomeSimbBIT.Size = New System.Drawing.Size(286, 20)
        Me.txtNomeSimbBIT.TabIndex = 12
        Me.txtNomeSimbBIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPageBitVariabile
        '
        Me.TabPageBitVariabile.BackColor = System.Drawing.Color.NavajoWhite
        Me.TabPageBitVariabile.Controls.Add(Me.lblVarFB_1)
        Me.TabPageBitVariabile.Controls.Add(Me.lblDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.btnSalvaCommDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.btnScriviSimbDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.btnSfogliaDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.txtIndirizzoDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.txtCommentoDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.txtNomeSimbDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.lblCommentoDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.lblIndirizzoDataBit)
        Me.TabPageBitVariabile.Controls.Add(Me.lblSimbolicoDataBit)
        Me.TabPageBitVariabile.Location = New System.Drawing.Point(4, 27)
        Me.TabPageBitVariabile.Name = "TabPageBitVariabile"
        Me.TabPageBitVariabile.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBitVariabile.Size = New System.Drawing.Size(621, 98)
        Me.TabPageBitVariabile.TabIndex = 1
        Me.TabPageBitVariabile.Text = "BIT Variabile"
        '
        'lblVarFB_1
        '
        Me.lblVarFB_1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblVarFB_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarFB_1.ForeColor = System.Drawing.Color.Black
        Me.lblVarFB_1.Location = New System.Drawing.Point(438, 7)
        Me.lblVarFB_1.Name = "lblVarFB_1"
        Me.lblVarFB_1.Size = New System.Drawing.Size(169, 28)
        Me.lblVarFB_1.TabIndex = 60
        Me.lblVarFB_1.Tag = "0"
        Me.lblVarFB_1.Text = "Var.FB"
        Me.lblVarFB_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarFB_1.Visible = False
        '
        'lblDataBit
        '
        Me.lblDataBit.AutoSize = False
        Me.lblDataBit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblDataBit.Location = New System.Drawing.Point(93, 11)
        Me.lblDataBit.Name = "lblDataBit"
        Me.lblDataBit.Size = New System.Drawing.Size(47, 21)
        Me.lblDataBit.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblDataBit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblDataBit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataBit.TabIndex = 38
        Me.lblDataBit.Values.Text = "DATA"
        '
        'btnSalvaCommDataBit
        '
        Me.btnSalvaCommDataBit.Location = New System.Drawing.Point(438, 67)
        Me.btnSalvaCommDataBit.Name = "btnSalvaCommDataBit"
        Me.btnSalvaCommDataBit.Size = New System.Drawing.Size(169, 24)
        Me.btnSalvaCommDataBit.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaCommDataBit.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommDataBit.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommDataBit.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaCommDataBit.TabIndex = 37
        Me.btnSalvaCommDataBit.Tag = ""
        Me.btnSalvaCommDataBit.Values.Image = CType(resources.GetObject("btnSalvaCommDataBit.Values.Image"), System.Drawing.Image)
        Me.btnSalvaCommDataBit.Values.Text = "Salva Commento [F2]"
        '
        'btnScriviSimbDataBit
        '
        Me.btnScriviSimbDataBit.Location = New System.Drawing.Point(438, 38)
        Me.btnScriviSimbDataBit.Name = "btnScriviSimbDataBit"
        Me.btnScriviSimbDataBit.Size = New System.Drawing.Size(169, 24)
        Me.btnScriviSimbDataBit.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimbDataBit.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbDataBit.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbDataBit.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimbDataBit.TabIndex = 36
        Me.btnScriviSimbDataBit.Tag = ""
        Me.btnScriviSimbDataBit.Values.Image = CType(resources.GetObject("btnScriviSimbDataBit.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimbDataBit.Values.Text = "Scrivi Simbolico [F1]"
        '
        'btnSfogliaDataBit
        '
        Me.btnSfogliaDataBit.Location = New System.Drawing.Point(256, 9)
        Me.btnSfogliaDataBit.Name = "btnSfogliaDataBit"
        Me.btnSfogliaDataBit.Size = New System.Drawing.Size(176, 24)
        Me.btnSfogliaDataBit.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDataBit.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDataBit.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDataBit.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDataBit.TabIndex = 35
        Me.btnSfogliaDataBit.Tag = ""
        Me.btnSfogliaDataBit.Values.Image = CType(resources.GetObject("btnSfogliaDataBit.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDataBit.Values.Text = "Sfoglia DATA... [F10]"
        '
        'txtIndirizzoDataBit
        '
        Me.txtIndirizzoDataBit.Location = New System.Drawing.Point(146, 11)
        Me.txtIndirizzoDataBit.MaxLength = 5
        Me.txtIndirizzoDataBit.Name = "txtIndirizzoDataBit"
        Me.txtIndirizzoDataBit.Size = New System.Drawing.Size(93, 20)
        Me.txtIndirizzoDataBit.TabIndex = 32
        Me.txtIndirizzoDataBit.Tag = "1"
        Me.txtIndirizzoDataBit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommentoDataBit
        '
        Me.txtCommentoDataBit.Location = New System.Drawing.Point(146, 69)
        Me.txtCommentoDataBit.MaxLength = 40
        Me.txtCommentoDataBit.Name = "txtCommentoDataBit"
        Me.txtCommentoDataBit.Size = New System.Drawing.Size(286, 20)
        Me.txtCommentoDataBit.TabIndex = 34
        Me.txtCommentoDataBit.Tag = ""
        Me.txtCommentoDataBit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimbDataBit
        '
        Me.txtNomeSimbDataBit.Location = New System.Drawing.Point(146, 40)
        Me.txtNomeSimbDataBit.MaxLength = 12
        Me.txtNomeSimbDataBit.Name = "txtNomeSimbDataBit"
        Me.txtNomeSimbDataBit.Size = New System.Drawing.Size(286, 20)
        Me.txtNomeSimbDataBit.TabIndex = 33
        Me.txtNomeSimbDataBit.Tag = ""
        Me.txtNomeSimbDataBit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCommentoDataBit
        '
        Me.lblCommentoDataBit.AutoSize = False
        Me.lblCommentoDataBit.Location = New System.Drawing.Point(14, 69)
        Me.lblCommentoDataBit.Name = "lblCommentoDataBit"
        Me.lblCommentoDataBit.Size = New System.Drawing.Size(126, 21)
        Me.lblCommentoDataBit.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCommentoDataBit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommentoDataBit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommentoDataBit.TabIndex = 31
        Me.lblCommentoDataBit.Values.Image = CType(resources.GetObject("lblCommentoDataBit.Values.Image"), System.Drawing.Image)
        Me.lblCommentoDataBit.Values.Text = "Commento : "
        '
        'lblIndirizzoDataBit
        '
        Me.lblIndirizzoDataBit.AutoSize = False
        Me.lblIndirizzoDataBit.Location = New System.Drawing.Point(14, 11)
        Me.lblIndirizzoDataBit.Name = "lblIndirizzoDataBit"
        Me.lblIndirizzoDataBit.Size = New System.Drawing.Size(85, 21)
        Me.lblIndirizzoDataBit.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblIndirizzoDataBit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzoDataBit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzoDataBit.TabIndex = 29
        Me.lblIndirizzoDataBit.Values.Image = CType(resources.GetObject("lblIndirizzoDataBit.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzoDataBit.Values.Text = "Indirizzo :"
        '
        'lblSimbolicoDataBit
        '
        Me.lblSimbolicoDataBit.AutoSize = False
        Me.lblSimbolicoDataBit.Location = New System.Drawing.Point(14, 40)
        Me.lblSimbolicoDataBit.Name = "lblSimbolicoDataBit"
        Me.lblSimbolicoDataBit.Size = New System.Drawing.Size(126, 21)
        Me.lblSimbolicoDataBit.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblSimbolicoDataBit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolicoDataBit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolicoDataBit.TabIndex = 30
        Me.lblSimbolicoDataBit.Values.Image = CType(resources.GetObject("lblSimbolicoDataBit.Values.Image"), System.Drawing.Image)
        Me.lblSimbolicoDataBit.Values.Text = "Simbolico :"
        '
        'TabPageOther
        '
        Me.TabPageOther.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabPageOther.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPageOther.Controls.Add(Me.lblVarFB)
        Me.TabPageOther.Controls.Add(Me.lblHelp)
        Me.TabPageOther.Controls.Add(Me.btnSfoglia)
        Me.TabPageOther.Controls.Add(Me.lblIndirizzo)
        Me.TabPageOther.Controls.Add(Me.txtIndirizzo)
        Me.TabPageOther.Location = New System.Drawing.Point(4, 30)
        Me.TabPageOther.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageOther.Name = "TabPageOther"
        Me.TabPageOther.Size = New System.Drawing.Size(639, 172)
        Me.TabPageOther.TabIndex = 1
        Me.TabPageOther.Text = "          Altri Operandi          "
        Me.TabPageOther.UseVisualStyleBackColor = True
        '
        'lblVarFB
        '
        Me.lblVarFB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblVarFB.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarFB.ForeColor = System.Drawing.Color.Black
        Me.lblVarFB.Location = New System.Drawing.Point(153, 131)
        Me.lblVarFB.Name = "lblVarFB"
        Me.lblVarFB.Size = New System.Drawing.Size(286, 28)
        Me.lblVarFB.TabIndex = 66
        Me.lblVarFB.Tag = "0"
        Me.lblVarFB.Text = "Var.FB"
        Me.lblVarFB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVarFB.Visible = False
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.FloralWhite
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Black
        Me.lblHelp.Image = CType(resources.GetObject("lblHelp.Image"), System.Drawing.Image)
        Me.lblHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelp.Location = New System.Drawing.Point(153, 44)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(461, 36)
        Me.lblHelp.TabIndex = 65
        Me.lblHelp.Text = "Gli operandi disponibili sono i seguenti : INP, TIM, CNT, FLAG, KEY, SYS"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Location = New System.Drawing.Point(445, 93)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(169, 24)
        Me.btnSfoglia.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfoglia.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfoglia.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfoglia.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfoglia.TabIndex = 12
        Me.btnSfoglia.Values.Image = CType(resources.GetObject("btnSfoglia.Values.Image"), System.Drawing.Image)
        Me.btnSfoglia.Values.Text = "Sfoglia... [F3]"
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblIndirizzo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndirizzo.ForeColor = System.Drawing.Color.Black
        Me.lblIndirizzo.Image = CType(resources.GetObject("lblIndirizzo.Image"), System.Drawing.Image)
        Me.lblIndirizzo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIndirizzo.Location = New System.Drawing.Point(21, 84)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(126, 42)
        Me.lblIndirizzo.TabIndex = 10
        Me.lblIndirizzo.Text = "Indirizzo : "
        Me.lblIndirizzo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Location = New System.Drawing.Point(153, 95)
        Me.txtIndirizzo.MaxLength = 12
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Size = New System.Drawing.Size(286, 20)
        Me.txtIndirizzo.TabIndex = 6
        Me.txtIndirizzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxFronte
        '
        Me.GroupBoxFronte.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxFronte.Cursor = System.Windows.Forms.Cursors.Default
        Me.GroupBoxFronte.Location = New System.Drawing.Point(36, 325)
        Me.GroupBoxFronte.Name = "GroupBoxFronte"
        '
        'GroupBoxFronte.Panel
        '
        Me.GroupBoxFronte.Panel.Controls.Add(Me.lblAvviso)
        Me.GroupBoxFronte.Panel.Controls.Add(Me.rbDiscesa)
        Me.GroupBoxFronte.Panel.Controls.Add(Me.rbSalita)
        Me.GroupBoxFronte.Panel.Controls.Add(Me.rbNormale)
        Me.GroupBoxFronte.Size = New System.Drawing.Size(418, 104)
        Me.GroupBoxFronte.TabIndex = 8
        Me.GroupBoxFronte.Text = "Fronte"
        Me.GroupBoxFronte.Values.Heading = "Fronte"
        '
        'lblAvviso
        '
        Me.lblAvviso.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblAvviso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAvviso.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvviso.ForeColor = System.Drawing.Color.Black
        Me.lblAvviso.Image = CType(resources.GetObject("lblAvviso.Image"), System.Drawing.Image)
        Me.lblAvviso.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblAvviso.Location = New System.Drawing.Point(154, 4)
        Me.lblAvviso.Name = "lblAvviso"
        Me.lblAvviso.Size = New System.Drawing.Size(257, 73)
        Me.lblAvviso.TabIndex = 219
        Me.lblAvviso.Text = "Non si possono mettere i fronti (di Salita e di Discesa) su : TIM, CNT e SYS !"
        Me.lblAvviso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbDiscesa
        '
        Me.rbDiscesa.AutoSize = False
        Me.rbDiscesa.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbDiscesa.Location = New System.Drawing.Point(10, 55)
        Me.rbDiscesa.Name = "rbDiscesa"
        Me.rbDiscesa.Size = New System.Drawing.Size(131, 23)
        Me.rbDiscesa.TabIndex = 2
        Me.rbDiscesa.Values.Text = "Fronte di Discesa"
        '
        'rbSalita
        '
        Me.rbSalita.AutoSize = False
        Me.rbSalita.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbSalita.Location = New System.Drawing.Point(10, 30)
        Me.rbSalita.Name = "rbSalita"
        Me.rbSalita.Size = New System.Drawing.Size(131, 23)
        Me.rbSalita.TabIndex = 1
        Me.rbSalita.Values.Text = "Fronte di Salita"
        '
        'rbNormale
        '
        Me.rbNormale.AutoSize = False
        Me.rbNormale.Checked = True
        Me.rbNormale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbNormale.Location = New System.Drawing.Point(10, 5)
        Me.rbNormale.Name = "rbNormale"
        Me.rbNormale.Size = New System.Drawing.Size(131, 23)
        Me.rbNormale.TabIndex = 0
        Me.rbNormale.Values.Text = "Normale"
        '
        'txtCommento
        '
        Me.txtCommento.Location = New System.Drawing.Point(168, 307)
        Me.txtCommento.MaxLength = 40
        Me.txtCommento.Name = "txtCommento"
        Me.txtCommento.Size = New System.Drawing.Size(286, 20)
        Me.txtCommento.TabIndex = 6
        Me.txtCommento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb
        '
        Me.txtNomeSimb.Location = New System.Drawing.Point(168, 279)
        Me.txtNomeSimb.MaxLength = 12
        Me.txtNomeSimb.Name = "txtNomeSimb"
        Me.txtNomeSimb.Size = New System.Drawing.Size(286, 20)
        Me.txtNomeSimb.TabIndex = 4
        Me.txtNomeSimb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCommento
        '
        Me.lblCommento.AutoSize = False
        Me.lblCommento.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCommento.Location = New System.Drawing.Point(36, 307)
        Me.lblCommento.Name = "lblCommento"
        Me.lblCommento.Size = New System.Drawing.Size(126, 21)
        Me.lblCommento.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento.TabIndex = 5
        Me.lblCommento.Values.Image = CType(resources.GetObject("lblCommento.Values.Image"), System.Drawing.Image)
        Me.lblCommento.Values.Text = "Commento : "
        '
        'lblSimbolico
        '
        Me.lblSimbolico.AutoSize = False
        Me.lblSimbolico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSimbolico.Location = New System.Drawing.Point(36, 279)
        Me.lblSimbolico.Name = "lblSimbolico"
        Me.lblSimbolico.Size = New System.Drawing.Size(126, 21)
        Me.lblSimbolico.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico.TabIndex = 3
        Me.lblSimbolico.Values.Image = CType(resources.GetObject("lblSimbolico.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico.Values.Text = "Simbolico : "
        '
        'frmInsertComp
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(665, 441)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelInsertComp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsertComp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni Componente"
        CType(Me.PanelInsertComp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInsertComp.ResumeLayout(False)
        Me.PanelInsertComp.PerformLayout()
        Me.TabIndirizzo.ResumeLayout(False)
        Me.TabPageBIT.ResumeLayout(False)
        Me.TabPageBIT.PerformLayout()
        Me.TabBit.ResumeLayout(False)
        Me.TabPageBitFisso.ResumeLayout(False)
        Me.TabPageBitFisso.PerformLayout()
        Me.TabPageBitVariabile.ResumeLayout(False)
        Me.TabPageBitVariabile.PerformLayout()
        Me.TabPageOther.ResumeLayout(False)
        Me.TabPageOther.PerformLayout()
        CType(Me.GroupBoxFronte.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFronte.Panel.ResumeLayout(False)
        CType(Me.GroupBoxFronte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFronte.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelInsertComp As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkMascherato As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtCommento As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBoxFronte As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbDiscesa As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSalita As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbNormale As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents TabIndirizzo As System.Windows.Forms.TabControl
    Friend WithEvents TabPageBIT As System.Windows.Forms.TabPage
    Friend WithEvents lblBit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtData As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TabPageOther As System.Windows.Forms.TabPage
    Friend WithEvents txtIndirizzo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtBit As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents lblIndData As System.Windows.Forms.Label
    Private WithEvents lblIndirizzo As System.Windows.Forms.Label
    Friend WithEvents btnSfogliaBit As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtCommentoBIT As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimbBIT As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommentoBIT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolicoBIT As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnScriviSimb As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSalvaComm As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfoglia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfogliaData As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSalvaCommBIT As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimbBIT As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents TabBit As System.Windows.Forms.TabControl
    Friend WithEvents TabPageBitFisso As System.Windows.Forms.TabPage
    Friend WithEvents TabPageBitVariabile As System.Windows.Forms.TabPage
    Friend WithEvents lblDataBit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnSalvaCommDataBit As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimbDataBit As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfogliaDataBit As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzoDataBit As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommentoDataBit As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimbDataBit As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommentoDataBit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzoDataBit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolicoDataBit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblAvviso As System.Windows.Forms.Label
    Friend WithEvents lblVarFB As System.Windows.Forms.Label
    Friend WithEvents lblVarFB_0 As System.Windows.Forms.Label
    Friend WithEvents lblVarFB_1 As System.Windows.Forms.Label
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Private WithEvents lblHelpF12 As System.Windows.Forms.Label
End Class
