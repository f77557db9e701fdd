<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimCnt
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimCnt))
        Me.PanelTimCnt = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblHelpF12 = New System.Windows.Forms.Label()
        Me.lblAvviso = New System.Windows.Forms.Label()
        Me.TabValore = New System.Windows.Forms.TabControl()
        Me.TabPageDATA = New System.Windows.Forms.TabPage()
        Me.lblData = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnSalvaComm_1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScriviSimb_1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfogliaDati_1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtIndirizzo_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommento_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndirizzo_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolico_1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TabPageConst = New System.Windows.Forms.TabPage()
        Me.dudSegno = New System.Windows.Forms.DomainUpDown()
        Me.PanelSegno = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbConSegno = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbSenzaSegno = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblDECHEX = New System.Windows.Forms.Label()
        Me.rbHEX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbDEC = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.txtCostante = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCostante = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxPrincipale = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblFunzionamento = New System.Windows.Forms.Label()
        Me.lblTimCnt = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnSalvaComm_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScriviSimb_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfogliaDati_0 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtIndirizzo_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommento_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolico_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndirizzo_0 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxReset = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblReset = New System.Windows.Forms.Label()
        Me.btnSalvaComm_2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnScriviSimb_2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfogliaDati_2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtIndirizzo_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblCommento_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSimbolico_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndirizzo_2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkMascherato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.PanelTimCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTimCnt.SuspendLayout()
        Me.TabValore.SuspendLayout()
        Me.TabPageDATA.SuspendLayout()
        Me.TabPageConst.SuspendLayout()
        CType(Me.PanelSegno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegno.SuspendLayout()
        CType(Me.GroupBoxPrincipale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPrincipale.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPrincipale.Panel.SuspendLayout()
        Me.GroupBoxPrincipale.SuspendLayout()
        CType(Me.GroupBoxReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxReset.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxReset.Panel.SuspendLayout()
        Me.GroupBoxReset.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTimCnt
        '
        Me.PanelTimCnt.Controls.Add(Me.lblHelpF12)
        Me.PanelTimCnt.Controls.Add(Me.lblAvviso)
        Me.PanelTimCnt.Controls.Add(Me.TabValore)
        Me.PanelTimCnt.Controls.Add(Me.GroupBoxPrincipale)
        Me.PanelTimCnt.Controls.Add(Me.btnAnnulla)
        Me.PanelTimCnt.Controls.Add(Me.btnOK)
        Me.PanelTimCnt.Controls.Add(Me.GroupBoxReset)
        Me.PanelTimCnt.Controls.Add(Me.chkMascherato)
        Me.PanelTimCnt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTimCnt.Location = New System.Drawing.Point(0, 0)
        Me.PanelTimCnt.Name = "PanelTimCnt"
        Me.PanelTimCnt.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelTimCnt.Size = New System.Drawing.Size(480, 549)
        Me.PanelTimCnt.TabIndex = 0
        '
        'lblHelpF12
        '
        Me.lblHelpF12.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblHelpF12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelpF12.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHelpF12.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpF12.ForeColor = System.Drawing.Color.Black
        Me.lblHelpF12.Image = CType(resources.GetObject("lblHelpF12.Image"), System.Drawing.Image)
        Me.lblHelpF12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpF12.Location = New System.Drawing.Point(0, 0)
        Me.lblHelpF12.Name = "lblHelpF12"
        Me.lblHelpF12.Size = New System.Drawing.Size(480, 21)
        Me.lblHelpF12.TabIndex = 223
        Me.lblHelpF12.Text = "Premere F12 per visualizzare l'Help direttamente alla pagina corrispondente"
        Me.lblHelpF12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAvviso
        '
        Me.lblAvviso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAvviso.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvviso.ForeColor = System.Drawing.Color.Black
        Me.lblAvviso.Image = CType(resources.GetObject("lblAvviso.Image"), System.Drawing.Image)
        Me.lblAvviso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAvviso.Location = New System.Drawing.Point(12, 319)
        Me.lblAvviso.Name = "lblAvviso"
        Me.lblAvviso.Size = New System.Drawing.Size(456, 20)
        Me.lblAvviso.TabIndex = 218
        Me.lblAvviso.Text = "Valore espresso in centesimi di secondo (1 / 100 sec.)"
        Me.lblAvviso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAvviso.Visible = False
        '
        'TabValore
        '
        Me.TabValore.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabValore.Controls.Add(Me.TabPageDATA)
        Me.TabValore.Controls.Add(Me.TabPageConst)
        Me.TabValore.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabValore.Location = New System.Drawing.Point(12, 173)
        Me.TabValore.Margin = New System.Windows.Forms.Padding(0)
        Me.TabValore.Name = "TabValore"
        Me.TabValore.Padding = New System.Drawing.Point(0, 0)
        Me.TabValore.SelectedIndex = 0
        Me.TabValore.Size = New System.Drawing.Size(456, 146)
        Me.TabValore.TabIndex = 1
        '
        'TabPageDATA
        '
        Me.TabPageDATA.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabPageDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPageDATA.Controls.Add(Me.lblData)
        Me.TabPageDATA.Controls.Add(Me.btnSalvaComm_1)
        Me.TabPageDATA.Controls.Add(Me.btnScriviSimb_1)
        Me.TabPageDATA.Controls.Add(Me.btnSfogliaDati_1)
        Me.TabPageDATA.Controls.Add(Me.txtIndirizzo_1)
        Me.TabPageDATA.Controls.Add(Me.txtCommento_1)
        Me.TabPageDATA.Controls.Add(Me.txtNomeSimb_1)
        Me.TabPageDATA.Controls.Add(Me.lblCommento_1)
        Me.TabPageDATA.Controls.Add(Me.lblIndirizzo_1)
        Me.TabPageDATA.Controls.Add(Me.lblSimbolico_1)
        Me.TabPageDATA.Location = New System.Drawing.Point(4, 30)
        Me.TabPageDATA.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageDATA.Name = "TabPageDATA"
        Me.TabPageDATA.Size = New System.Drawing.Size(448, 112)
        Me.TabPageDATA.TabIndex = 0
        Me.TabPageDATA.Text = "Valore = DATA"
        Me.TabPageDATA.UseVisualStyleBackColor = True
        '
        'lblData
        '
        Me.lblData.AutoSize = False
        Me.lblData.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblData.Location = New System.Drawing.Point(132, 4)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(51, 21)
        Me.lblData.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblData.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblData.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData.TabIndex = 1
        Me.lblData.Values.Text = "DATA"
        '
        'btnSalvaComm_1
        '
        Me.btnSalvaComm_1.Location = New System.Drawing.Point(260, 84)
        Me.btnSalvaComm_1.Name = "btnSalvaComm_1"
        Me.btnSalvaComm_1.Size = New System.Drawing.Size(176, 24)
        Me.btnSalvaComm_1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm_1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_1.TabIndex = 0
        Me.btnSalvaComm_1.Tag = "1"
        Me.btnSalvaComm_1.Values.Image = CType(resources.GetObject("btnSalvaComm_1.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm_1.Values.Text = "Salva Commento [F6]"
        '
        'btnScriviSimb_1
        '
        Me.btnScriviSimb_1.Location = New System.Drawing.Point(260, 31)
        Me.btnScriviSimb_1.Name = "btnScriviSimb_1"
        Me.btnScriviSimb_1.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimb_1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb_1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_1.TabIndex = 7
        Me.btnScriviSimb_1.Tag = "1"
        Me.btnScriviSimb_1.Values.Image = CType(resources.GetObject("btnScriviSimb_1.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb_1.Values.Text = "Scrivi Simbolico [F5]"
        '
        'btnSfogliaDati_1
        '
        Me.btnSfogliaDati_1.Location = New System.Drawing.Point(260, 2)
        Me.btnSfogliaDati_1.Name = "btnSfogliaDati_1"
        Me.btnSfogliaDati_1.Size = New System.Drawing.Size(176, 24)
        Me.btnSfogliaDati_1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDati_1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_1.TabIndex = 3
        Me.btnSfogliaDati_1.Tag = "1"
        Me.btnSfogliaDati_1.Values.Image = CType(resources.GetObject("btnSfogliaDati_1.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDati_1.Values.Text = "Sfoglia... [F4]"
        '
        'txtIndirizzo_1
        '
        Me.txtIndirizzo_1.Location = New System.Drawing.Point(189, 4)
        Me.txtIndirizzo_1.MaxLength = 5
        Me.txtIndirizzo_1.Name = "txtIndirizzo_1"
        Me.txtIndirizzo_1.Size = New System.Drawing.Size(62, 20)
        Me.txtIndirizzo_1.TabIndex = 2
        Me.txtIndirizzo_1.Tag = "1"
        Me.txtIndirizzo_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento_1
        '
        Me.txtCommento_1.Location = New System.Drawing.Point(146, 61)
        Me.txtCommento_1.MaxLength = 40
        Me.txtCommento_1.Name = "txtCommento_1"
        Me.txtCommento_1.Size = New System.Drawing.Size(291, 20)
        Me.txtCommento_1.TabIndex = 9
        Me.txtCommento_1.Tag = "1"
        Me.txtCommento_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb_1
        '
        Me.txtNomeSimb_1.Location = New System.Drawing.Point(146, 32)
        Me.txtNomeSimb_1.MaxLength = 12
        Me.txtNomeSimb_1.Name = "txtNomeSimb_1"
        Me.txtNomeSimb_1.Size = New System.Drawing.Size(105, 20)
        Me.txtNomeSimb_1.TabIndex = 5
        Me.txtNomeSimb_1.Tag = "1"
        Me.txtNomeSimb_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.lblCommento_1.TabIndex = 8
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
        Me.lblSimbolico_1.Values.Image = CType(resources.GetObject("lblSimbolico_1.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico_1.Values.Text = "Simbolico :"
        '
        'TabPageConst
        '
        Me.TabPageConst.BackColor = System.Drawing.Color.White
        Me.TabPageConst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPageConst.Controls.Add(Me.dudSegno)
        Me.TabPageConst.Controls.Add(Me.PanelSegno)
        Me.TabPageConst.Controls.Add(Me.lblDECHEX)
        Me.TabPageConst.Controls.Add(Me.rbHEX)
        Me.TabPageConst.Controls.Add(Me.rbDEC)
        Me.TabPageConst.Controls.Add(Me.lblHelp)
        Me.TabPageConst.Controls.Add(Me.txtCostante)
        Me.TabPageConst.Controls.Add(Me.lblCostante)
        Me.TabPageConst.Location = New System.Drawing.Point(4, 30)
        Me.TabPageConst.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPageConst.Name = "TabPageConst"
        Me.TabPageConst.Size = New System.Drawing.Size(448, 112)
        Me.TabPageConst.TabIndex = 1
        Me.TabPageConst.Text = "Valore = Costante"
        '
        'dudSegno
        '
        Me.dudSegno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudSegno.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudSegno.InterceptArrowKeys = False
        Me.dudSegno.Items.Add("+")
        Me.dudSegno.Items.Add("-")
        Me.dudSegno.Location = New System.Drawing.Point(294, 79)
        Me.dudSegno.Name = "dudSegno"
        Me.dudSegno.ReadOnly = True
        Me.dudSegno.Size = New System.Drawing.Size(32, 20)
        Me.dudSegno.TabIndex = 6
        Me.dudSegno.Tag = "0"
        Me.dudSegno.Text = "+"
        Me.dudSegno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dudSegno.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.dudSegno.Visible = False
        '
        'PanelSegno
        '
        Me.PanelSegno.Controls.Add(Me.rbConSegno)
        Me.PanelSegno.Controls.Add(Me.rbSenzaSegno)
        Me.PanelSegno.Location = New System.Drawing.Point(176, 45)
        Me.PanelSegno.Name = "PanelSegno"
        Me.PanelSegno.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelSegno.Size = New System.Drawing.Size(117, 63)
        Me.PanelSegno.StateCommon.Color1 = System.Drawing.Color.PapayaWhip
        Me.PanelSegno.TabIndex = 4
        Me.PanelSegno.Tag = "0"
        '
        'rbConSegno
        '
        Me.rbConSegno.AutoSize = False
        Me.rbConSegno.Checked = True
        Me.rbConSegno.Location = New System.Drawing.Point(5, 8)
        Me.rbConSegno.Name = "rbConSegno"
        Me.rbConSegno.Size = New System.Drawing.Size(107, 20)
        Me.rbConSegno.TabIndex = 0
        Me.rbConSegno.Tag = "0"
        Me.rbConSegno.Values.Text = "CON Segno"
        '
        'rbSenzaSegno
        '
        Me.rbSenzaSegno.AutoSize = False
        Me.rbSenzaSegno.Location = New System.Drawing.Point(5, 34)
        Me.rbSenzaSegno.Name = "rbSenzaSegno"
        Me.rbSenzaSegno.Size = New System.Drawing.Size(107, 20)
        Me.rbSenzaSegno.TabIndex = 1
        Me.rbSenzaSegno.Tag = "0"
        Me.rbSenzaSegno.Values.Text = "SENZA Segno"
        '
        'lblDECHEX
        '
        Me.lblDECHEX.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblDECHEX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDECHEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDECHEX.ForeColor = System.Drawing.Color.Black
        Me.lblDECHEX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDECHEX.Location = New System.Drawing.Point(6, 53)
        Me.lblDECHEX.Name = "lblDECHEX"
        Me.lblDECHEX.Size = New System.Drawing.Size(113, 46)
        Me.lblDECHEX.TabIndex = 1
        Me.lblDECHEX.Tag = "0"
        Me.lblDECHEX.Text = "Scrivi Valore in :"
        Me.lblDECHEX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbHEX
        '
        Me.rbHEX.Location = New System.Drawing.Point(125, 79)
        Me.rbHEX.Name = "rbHEX"
        Me.rbHEX.Size = New System.Drawing.Size(45, 20)
        Me.rbHEX.TabIndex = 3
        Me.rbHEX.Tag = "0"
        Me.rbHEX.Values.Text = "HEX"
        '
        'rbDEC
        '
        Me.rbDEC.Checked = True
        Me.rbDEC.Location = New System.Drawing.Point(125, 53)
        Me.rbDEC.Name = "rbDEC"
        Me.rbDEC.Size = New System.Drawing.Size(45, 20)
        Me.rbDEC.TabIndex = 2
        Me.rbDEC.Tag = "0"
        Me.rbDEC.Values.Text = "DEC"
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Black
        Me.lblHelp.Image = CType(resources.GetObject("lblHelp.Image"), System.Drawing.Image)
        Me.lblHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelp.Location = New System.Drawing.Point(6, 6)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(427, 36)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "Inserire un valore costante da 0 a 65535"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCostante
        '
        Me.txtCostante.Location = New System.Drawing.Point(326, 79)
        Me.txtCostante.MaxLength = 5
        Me.txtCostante.Name = "txtCostante"
        Me.txtCostante.Size = New System.Drawing.Size(107, 20)
        Me.txtCostante.TabIndex = 7
        Me.txtCostante.Tag = "0"
        Me.txtCostante.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCostante
        '
        Me.lblCostante.AutoSize = False
        Me.lblCostante.Location = New System.Drawing.Point(326, 53)
        Me.lblCostante.Name = "lblCostante"
        Me.lblCostante.Size = New System.Drawing.Size(107, 21)
        Me.lblCostante.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.lblCostante.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCostante.TabIndex = 5
        Me.lblCostante.Values.Image = CType(resources.GetObject("lblCostante.Values.Image"), System.Drawing.Image)
        Me.lblCostante.Values.Text = "Valore :"
        '
        'GroupBoxPrincipale
        '
        Me.GroupBoxPrincipale.Location = New System.Drawing.Point(12, 24)
        Me.GroupBoxPrincipale.Name = "GroupBoxPrincipale"
        '
        'GroupBoxPrincipale.Panel
        '
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.lblFunzionamento)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.lblTimCnt)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.btnSalvaComm_0)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.btnScriviSimb_0)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.btnSfogliaDati_0)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.txtIndirizzo_0)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.txtCommento_0)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.txtNomeSimb_0)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.lblCommento_0)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.lblSimbolico_0)
        Me.GroupBoxPrincipale.Panel.Controls.Add(Me.lblIndirizzo_0)
        Me.GroupBoxPrincipale.Size = New System.Drawing.Size(456, 145)
        Me.GroupBoxPrincipale.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxPrincipale.TabIndex = 0
        Me.GroupBoxPrincipale.Text = "Timer - Counter"
        Me.GroupBoxPrincipale.Values.Heading = "Timer - Counter"
        '
        'lblFunzionamento
        '
        Me.lblFunzionamento.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblFunzionamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFunzionamento.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFunzionamento.ForeColor = System.Drawing.Color.Black
        Me.lblFunzionamento.Image = CType(resources.GetObject("lblFunzionamento.Image"), System.Drawing.Image)
        Me.lblFunzionamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFunzionamento.Location = New System.Drawing.Point(10, 87)
        Me.lblFunzionamento.Name = "lblFunzionamento"
        Me.lblFunzionamento.Size = New System.Drawing.Size(244, 24)
        Me.lblFunzionamento.TabIndex = 219
        Me.lblFunzionamento.Text = "Diseccitazione"
        Me.lblFunzionamento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFunzionamento.Visible = False
        '
        'lblTimCnt
        '
        Me.lblTimCnt.AutoSize = False
        Me.lblTimCnt.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTimCnt.Location = New System.Drawing.Point(148, 3)
        Me.lblTimCnt.Name = "lblTimCnt"
        Me.lblTimCnt.Size = New System.Drawing.Size(38, 21)
        Me.lblTimCnt.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTimCnt.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimCnt.TabIndex = 1
        Me.lblTimCnt.Values.Text = "TIM"
        '
        'btnSalvaComm_0
        '
        Me.btnSalvaComm_0.Location = New System.Drawing.Point(261, 87)
        Me.btnSalvaComm_0.Name = "btnSalvaComm_0"
        Me.btnSalvaComm_0.Size = New System.Drawing.Size(176, 24)
        Me.btnSalvaComm_0.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm_0.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_0.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_0.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_0.TabIndex = 10
        Me.btnSalvaComm_0.Tag = "0"
        Me.btnSalvaComm_0.Values.Image = CType(resources.GetObject("btnSalvaComm_0.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm_0.Values.Text = "Salva Commento [F3]"
        '
        'btnScriviSimb_0
        '
        Me.btnScriviSimb_0.Location = New System.Drawing.Point(261, 30)
        Me.btnScriviSimb_0.Name = "btnScriviSimb_0"
        Me.btnScriviSimb_0.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimb_0.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb_0.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_0.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_0.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_0.TabIndex = 6
        Me.btnScriviSimb_0.Tag = "0"
        Me.btnScriviSimb_0.Values.Image = CType(resources.GetObject("btnScriviSimb_0.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb_0.Values.Text = "Scrivi Simbolico [F2]"
        '
        'btnSfogliaDati_0
        '
        Me.btnSfogliaDati_0.Location = New System.Drawing.Point(261, 1)
        Me.btnSfogliaDati_0.Name = "btnSfogliaDati_0"
        Me.btnSfogliaDati_0.Size = New System.Drawing.Size(176, 24)
        Me.btnSfogliaDati_0.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDati_0.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_0.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_0.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_0.TabIndex = 3
        Me.btnSfogliaDati_0.Tag = "0"
        Me.btnSfogliaDati_0.Values.Image = CType(resources.GetObject("btnSfogliaDati_0.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDati_0.Values.Text = "Sfoglia... [F1]"
        '
        'txtIndirizzo_0
        '
        Me.txtIndirizzo_0.Location = New System.Drawing.Point(192, 3)
        Me.txtIndirizzo_0.MaxLength = 3
        Me.txtIndirizzo_0.Name = "txtIndirizzo_0"
        Me.txtIndirizzo_0.Size = New System.Drawing.Size(63, 20)
        Me.txtIndirizzo_0.TabIndex = 2
        Me.txtIndirizzo_0.Tag = "0"
        Me.txtIndirizzo_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento_0
        '
        Me.txtCommento_0.Location = New System.Drawing.Point(148, 61)
        Me.txtCommento_0.MaxLength = 40
        Me.txtCommento_0.Name = "txtCommento_0"
        Me.txtCommento_0.Size = New System.Drawing.Size(289, 20)
        Me.txtCommento_0.TabIndex = 8
        Me.txtCommento_0.Tag = "0"
        Me.txtCommento_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb_0
        '
        Me.txtNomeSimb_0.Location = New System.Drawing.Point(148, 32)
        Me.txtNomeSimb_0.MaxLength = 12
        Me.txtNomeSimb_0.Name = "txtNomeSimb_0"
        Me.txtNomeSimb_0.Size = New System.Drawing.Size(107, 20)
        Me.txtNomeSimb_0.TabIndex = 5
        Me.txtNomeSimb_0.Tag = "0"
        Me.txtNomeSimb_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCommento_0
        '
        Me.lblCommento_0.AutoSize = False
        Me.lblCommento_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCommento_0.Location = New System.Drawing.Point(10, 61)
        Me.lblCommento_0.Name = "lblCommento_0"
        Me.lblCommento_0.Size = New System.Drawing.Size(119, 21)
        Me.lblCommento_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento_0.TabIndex = 7
        Me.lblCommento_0.Values.Image = CType(resources.GetObject("lblCommento_0.Values.Image"), System.Drawing.Image)
        Me.lblCommento_0.Values.Text = "Commento : "
        '
        'lblSimbolico_0
        '
        Me.lblSimbolico_0.AutoSize = False
        Me.lblSimbolico_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSimbolico_0.Location = New System.Drawing.Point(10, 32)
        Me.lblSimbolico_0.Name = "lblSimbolico_0"
        Me.lblSimbolico_0.Size = New System.Drawing.Size(119, 21)
        Me.lblSimbolico_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico_0.TabIndex = 4
        Me.lblSimbolico_0.Values.Image = CType(resources.GetObject("lblSimbolico_0.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico_0.Values.Text = "Simbolico :"
        '
        'lblIndirizzo_0
        '
        Me.lblIndirizzo_0.AutoSize = False
        Me.lblIndirizzo_0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndirizzo_0.Location = New System.Drawing.Point(10, 3)
        Me.lblIndirizzo_0.Name = "lblIndirizzo_0"
        Me.lblIndirizzo_0.Size = New System.Drawing.Size(119, 21)
        Me.lblIndirizzo_0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzo_0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo_0.TabIndex = 0
        Me.lblIndirizzo_0.Values.Image = CType(resources.GetObject("lblIndirizzo_0.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzo_0.Values.Text = "Indirizzo :"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(374, 493)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(274, 493)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'GroupBoxReset
        '
        Me.GroupBoxReset.Location = New System.Drawing.Point(12, 342)
        Me.GroupBoxReset.Name = "GroupBoxReset"
        '
        'GroupBoxReset.Panel
        '
        Me.GroupBoxReset.Panel.Controls.Add(Me.lblReset)
        Me.GroupBoxReset.Panel.Controls.Add(Me.btnSalvaComm_2)
        Me.GroupBoxReset.Panel.Controls.Add(Me.btnScriviSimb_2)
        Me.GroupBoxReset.Panel.Controls.Add(Me.btnSfogliaDati_2)
        Me.GroupBoxReset.Panel.Controls.Add(Me.txtIndirizzo_2)
        Me.GroupBoxReset.Panel.Controls.Add(Me.txtCommento_2)
        Me.GroupBoxReset.Panel.Controls.Add(Me.txtNomeSimb_2)
        Me.GroupBoxReset.Panel.Controls.Add(Me.lblCommento_2)
        Me.GroupBoxReset.Panel.Controls.Add(Me.lblSimbolico_2)
        Me.GroupBoxReset.Panel.Controls.Add(Me.lblIndirizzo_2)
        Me.GroupBoxReset.Size = New System.Drawing.Size(456, 145)
        Me.GroupBoxReset.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxReset.TabIndex = 2
        Me.GroupBoxReset.Text = "Reset"
        Me.GroupBoxReset.Values.Heading = "Reset"
        '
        'lblReset
        '
        Me.lblReset.BackColor = System.Drawing.Color.FloralWhite
        Me.lblReset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReset.ForeColor = System.Drawing.Color.Black
        Me.lblReset.Image = CType(resources.GetObject("lblReset.Image"), System.Drawing.Image)
        Me.lblReset.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblReset.Location = New System.Drawing.Point(10, 85)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(245, 34)
        Me.lblReset.TabIndex = 8
        Me.lblReset.Text = "Gli operandi disponibili sono i seguenti : INP, TIM, CNT, FLAG, KEY, SYS"
        Me.lblReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSalvaComm_2
        '
        Me.btnSalvaComm_2.Location = New System.Drawing.Point(261, 85)
        Me.btnSalvaComm_2.Name = "btnSalvaComm_2"
        Me.btnSalvaComm_2.Size = New System.Drawing.Size(176, 24)
        Me.btnSalvaComm_2.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSalvaComm_2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSalvaComm_2.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSalvaComm_2.TabIndex = 9
        Me.btnSalvaComm_2.Tag = "2"
        Me.btnSalvaComm_2.Values.Image = CType(resources.GetObject("btnSalvaComm_2.Values.Image"), System.Drawing.Image)
        Me.btnSalvaComm_2.Values.Text = "Salva Commento [F9]"
        '
        'btnScriviSimb_2
        '
        Me.btnScriviSimb_2.Location = New System.Drawing.Point(262, 33)
        Me.btnScriviSimb_2.Name = "btnScriviSimb_2"
        Me.btnScriviSimb_2.Size = New System.Drawing.Size(176, 24)
        Me.btnScriviSimb_2.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnScriviSimb_2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnScriviSimb_2.TabIndex = 5
        Me.btnScriviSimb_2.Tag = "2"
        Me.btnScriviSimb_2.Values.Image = CType(resources.GetObject("btnScriviSimb_2.Values.Image"), System.Drawing.Image)
        Me.btnScriviSimb_2.Values.Text = "Scrivi Simbolico [F8]"
        '
        'btnSfogliaDati_2
        '
        Me.btnSfogliaDati_2.Location = New System.Drawing.Point(262, 4)
        Me.btnSfogliaDati_2.Name = "btnSfogliaDati_2"
        Me.btnSfogliaDati_2.Size = New System.Drawing.Size(176, 24)
        Me.btnSfogliaDati_2.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSfogliaDati_2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSfogliaDati_2.TabIndex = 2
        Me.btnSfogliaDati_2.Tag = "2"
        Me.btnSfogliaDati_2.Values.Image = CType(resources.GetObject("btnSfogliaDati_2.Values.Image"), System.Drawing.Image)
        Me.btnSfogliaDati_2.Values.Text = "Sfoglia... [F7]"
        '
        'txtIndirizzo_2
        '
        Me.txtIndirizzo_2.Location = New System.Drawing.Point(148, 6)
        Me.txtIndirizzo_2.MaxLength = 12
        Me.txtIndirizzo_2.Name = "txtIndirizzo_2"
        Me.txtIndirizzo_2.Size = New System.Drawing.Size(107, 20)
        Me.txtIndirizzo_2.TabIndex = 1
        Me.txtIndirizzo_2.Tag = "2"
        Me.txtIndirizzo_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento_2
        '
        Me.txtCommento_2.Location = New System.Drawing.Point(148, 62)
        Me.txtCommento_2.MaxLength = 40
        Me.txtCommento_2.Name = "txtCommento_2"
        Me.txtCommento_2.Size = New System.Drawing.Size(290, 20)
        Me.txtCommento_2.TabIndex = 7
        Me.txtCommento_2.Tag = "2"
        Me.txtCommento_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb_2
        '
        Me.txtNomeSimb_2.Location = New System.Drawing.Point(148, 34)
        Me.txtNomeSimb_2.MaxLength = 12
        Me.txtNomeSimb_2.Name = "txtNomeSimb_2"
        Me.txtNomeSimb_2.Size = New System.Drawing.Size(107, 20)
        Me.txtNomeSimb_2.TabIndex = 4
        Me.txtNomeSimb_2.Tag = "2"
        Me.txtNomeSimb_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCommento_2
        '
        Me.lblCommento_2.AutoSize = False
        Me.lblCommento_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCommento_2.Location = New System.Drawing.Point(10, 61)
        Me.lblCommento_2.Name = "lblCommento_2"
        Me.lblCommento_2.Size = New System.Drawing.Size(119, 21)
        Me.lblCommento_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblCommento_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCommento_2.TabIndex = 6
        Me.lblCommento_2.Values.Image = CType(resources.GetObject("lblCommento_2.Values.Image"), System.Drawing.Image)
        Me.lblCommento_2.Values.Text = "Commento : "
        '
        'lblSimbolico_2
        '
        Me.lblSimbolico_2.AutoSize = False
        Me.lblSimbolico_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSimbolico_2.Location = New System.Drawing.Point(10, 33)
        Me.lblSimbolico_2.Name = "lblSimbolico_2"
        Me.lblSimbolico_2.Size = New System.Drawing.Size(119, 21)
        Me.lblSimbolico_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblSimbolico_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSimbolico_2.TabIndex = 3
        Me.lblSimbolico_2.Values.Image = CType(resources.GetObject("lblSimbolico_2.Values.Image"), System.Drawing.Image)
        Me.lblSimbolico_2.Values.Text = "Simbolico :"
        '
        'lblIndirizzo_2
        '
        Me.lblIndirizzo_2.AutoSize = False
        Me.lblIndirizzo_2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndirizzo_2.Location = New System.Drawing.Point(10, 5)
        Me.lblIndirizzo_2.Name = "lblIndirizzo_2"
        Me.lblIndirizzo_2.Size = New System.Drawing.Size(119, 21)
        Me.lblIndirizzo_2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIndirizzo_2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo_2.TabIndex = 0
        Me.lblIndirizzo_2.Values.Image = CType(resources.GetObject("lblIndirizzo_2.Values.Image"), System.Drawing.Image)
        Me.lblIndirizzo_2.Values.Text = "Indirizzo :"
        '
        'chkMascherato
        '
        Me.chkMascherato.AutoSize = False
        Me.chkMascherato.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.chkMascherato.Images.CheckedNormal = My.Resources.Resources.Check16
        Me.chkMascherato.Images.CheckedPressed = My.Resources.Resources.Check16
        Me.chkMascherato.Images.CheckedTracking = My.Resources.Resources.Check16
        Me.chkMascherato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkMascherato.Location = New System.Drawing.Point(12, 493)
        Me.chkMascherato.Name = "chkMascherato"
        Me.chkMascherato.Size = New System.Drawing.Size(113, 44)
        Me.chkMascherato.StateCommon.Image.Effect = ComponentFactory.Krypton.Toolkit.PaletteImageEffect.LightLight
        Me.chkMascherato.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkMascherato.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkMascherato.StateCommon.ShortText.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.chkMascherato.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkMascherato.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkMascherato.TabIndex = 9
        Me.chkMascherato.Tag = ""
        Me.chkMascherato.Text = "Mascherato"
        Me.chkMascherato.Values.Image = CType(resources.GetObject("chkMascherato.Values.Image"), System.Drawing.Image)
        Me.chkMascherato.Values.Text = "Mascherato"
        '
        'frmTimCnt
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(480, 549)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelTimCnt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTimCnt"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Timer - Counter"
        CType(Me.PanelTimCnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTimCnt.ResumeLayout(False)
        Me.TabValore.ResumeLayout(False)
        Me.TabPageDATA.ResumeLayout(False)
        Me.TabPageDATA.PerformLayout()
        Me.TabPageConst.ResumeLayout(False)
        Me.TabPageConst.PerformLayout()
        CType(Me.PanelSegno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegno.ResumeLayout(False)
        CType(Me.GroupBoxPrincipale.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPrincipale.Panel.ResumeLayout(False)
        Me.GroupBoxPrincipale.Panel.PerformLayout()
        CType(Me.GroupBoxPrincipale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPrincipale.ResumeLayout(False)
        CType(Me.GroupBoxReset.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxReset.Panel.ResumeLayout(False)
        Me.GroupBoxReset.Panel.PerformLayout()
        CType(Me.GroupBoxReset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxReset.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTimCnt As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents GroupBoxPrincipale As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblCommento_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo_0 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnSfogliaDati_0 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnScriviSimb_0 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBoxReset As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnScriviSimb_2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfogliaDati_2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo_2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSalvaComm_0 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSalvaComm_2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkMascherato As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblTimCnt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabValore As System.Windows.Forms.TabControl
    Friend WithEvents TabPageDATA As System.Windows.Forms.TabPage
    Friend WithEvents btnSalvaComm_1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnScriviSimb_1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSfogliaDati_1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIndirizzo_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCommento_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndirizzo_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSimbolico_1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TabPageConst As System.Windows.Forms.TabPage
    Friend WithEvents lblData As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCostante As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblCostante As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblHelp As System.Windows.Forms.Label
    Private WithEvents lblReset As System.Windows.Forms.Label
    Private WithEvents lblDECHEX As System.Windows.Forms.Label
    Friend WithEvents rbHEX As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDEC As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PanelSegno As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbConSegno As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSenzaSegno As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents dudSegno As System.Windows.Forms.DomainUpDown
    Private WithEvents lblAvviso As System.Windows.Forms.Label
    Private WithEvents lblFunzionamento As System.Windows.Forms.Label
    Private WithEvents lblHelpF12 As System.Windows.Forms.Label
End Class
