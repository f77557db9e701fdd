<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreaPagineHTML
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreaPagineHTML))
        Me.PanelCreaHTML = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblRefresh = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRefresh = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnInfo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxGrafica = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnForeTitoli = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblBackTabella = New System.Windows.Forms.Label()
        Me.lblForeTitoli = New System.Windows.Forms.Label()
        Me.cmbFont = New System.Windows.Forms.ComboBox()
        Me.btnBackTabella = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnFont = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnForeNumeri = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblForeNumeri = New System.Windows.Forms.Label()
        Me.GroupBoxLogo = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.GroupBoxPassword = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkPassword = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblTitoloHTML = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTitoloHTML = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnLogo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDelValue = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddValue = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgvHTML = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColModifica = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSimbolico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDimensione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColValoreAttuale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblTitoloCOL1HTML = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTitoloCOL2HTML = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTitoloCOL3HTML = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTitoloCOL1HTML = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtTitoloCOL2HTML = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtTitoloCOL3HTML = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtSottoTitoloHTML = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.PanelCreaHTML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCreaHTML.SuspendLayout()
        CType(Me.GroupBoxGrafica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxGrafica.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGrafica.Panel.SuspendLayout()
        Me.GroupBoxGrafica.SuspendLayout()
        CType(Me.GroupBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxLogo.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxLogo.Panel.SuspendLayout()
        Me.GroupBoxLogo.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPassword.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPassword.Panel.SuspendLayout()
        Me.GroupBoxPassword.SuspendLayout()
        CType(Me.dgvHTML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCreaHTML
        '
        Me.PanelCreaHTML.Controls.Add(Me.txtSottoTitoloHTML)
        Me.PanelCreaHTML.Controls.Add(Me.txtTitoloCOL3HTML)
        Me.PanelCreaHTML.Controls.Add(Me.txtTitoloCOL2HTML)
        Me.PanelCreaHTML.Controls.Add(Me.txtTitoloCOL1HTML)
        Me.PanelCreaHTML.Controls.Add(Me.lblTitoloCOL3HTML)
        Me.PanelCreaHTML.Controls.Add(Me.lblTitoloCOL2HTML)
        Me.PanelCreaHTML.Controls.Add(Me.lblTitoloCOL1HTML)
        Me.PanelCreaHTML.Controls.Add(Me.lblRefresh)
        Me.PanelCreaHTML.Controls.Add(Me.txtRefresh)
        Me.PanelCreaHTML.Controls.Add(Me.btnInfo)
        Me.PanelCreaHTML.Controls.Add(Me.GroupBoxGrafica)
        Me.PanelCreaHTML.Controls.Add(Me.GroupBoxLogo)
        Me.PanelCreaHTML.Controls.Add(Me.GroupBoxPassword)
        Me.PanelCreaHTML.Controls.Add(Me.lblTitoloHTML)
        Me.PanelCreaHTML.Controls.Add(Me.txtTitoloHTML)
        Me.PanelCreaHTML.Controls.Add(Me.btnLogo)
        Me.PanelCreaHTML.Controls.Add(Me.btnDelValue)
        Me.PanelCreaHTML.Controls.Add(Me.btnAddValue)
        Me.PanelCreaHTML.Controls.Add(Me.dgvHTML)
        Me.PanelCreaHTML.Controls.Add(Me.lblTitolo)
        Me.PanelCreaHTML.Controls.Add(Me.btnEsci)
        Me.PanelCreaHTML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCreaHTML.Location = New System.Drawing.Point(0, 0)
        Me.PanelCreaHTML.Name = "PanelCreaHTML"
        Me.PanelCreaHTML.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundList
        Me.PanelCreaHTML.Size = New System.Drawing.Size(862, 716)
        Me.PanelCreaHTML.TabIndex = 0
        '
        'lblRefresh
        '
        Me.lblRefresh.AutoSize = False
        Me.lblRefresh.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRefresh.Location = New System.Drawing.Point(584, 424)
        Me.lblRefresh.Name = "lblRefresh"
        Me.lblRefresh.Size = New System.Drawing.Size(175, 26)
        Me.lblRefresh.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblRefresh.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRefresh.TabIndex = 234
        Me.lblRefresh.Values.Image = CType(resources.GetObject("lblRefresh.Values.Image"), System.Drawing.Image)
        Me.lblRefresh.Values.Text = "Intervallo Refresh [sec] : "
        '
        'txtRefresh
        '
        Me.txtRefresh.Location = New System.Drawing.Point(765, 427)
        Me.txtRefresh.MaxLength = 4
        Me.txtRefresh.Name = "txtRefresh"
        Me.txtRefresh.Size = New System.Drawing.Size(85, 20)
        Me.txtRefresh.TabIndex = 235
        Me.txtRefresh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(584, 539)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(130, 77)
        Me.btnInfo.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnInfo.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnInfo.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnInfo.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnInfo.TabIndex = 233
        Me.btnInfo.Values.ExtraText = "Info Pagine HTML "
        Me.btnInfo.Values.Image = CType(resources.GetObject("btnInfo.Values.Image"), System.Drawing.Image)
        Me.btnInfo.Values.Text = "[F3]"
        '
        'GroupBoxGrafica
        '
        Me.GroupBoxGrafica.Location = New System.Drawing.Point(12, 408)
        Me.GroupBoxGrafica.Name = "GroupBoxGrafica"
        '
        'GroupBoxGrafica.Panel
        '
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.btnForeTitoli)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblBackTabella)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblForeTitoli)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.cmbFont)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.btnBackTabella)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.btnFont)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.btnForeNumeri)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblForeNumeri)
        Me.GroupBoxGrafica.Size = New System.Drawing.Size(566, 100)
        Me.GroupBoxGrafica.TabIndex = 232
        Me.GroupBoxGrafica.Text = "Impostazioni Grafiche"
        Me.GroupBoxGrafica.Values.Heading = "Impostazioni Grafiche"
        Me.GroupBoxGrafica.Values.Image = CType(resources.GetObject("GroupBoxGrafica.Values.Image"), System.Drawing.Image)
        '
        'btnForeTitoli
        '
        Me.btnForeTitoli.AutoSize = False
        Me.btnForeTitoli.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.btnForeTitoli.Location = New System.Drawing.Point(12, 9)
        Me.btnForeTitoli.Name = "btnForeTitoli"
        Me.btnForeTitoli.Size = New System.Drawing.Size(109, 31)
        Me.btnForeTitoli.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnForeTitoli.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnForeTitoli.TabIndex = 221
        Me.btnForeTitoli.Values.Text = "Colore Titoli :"
        '
        'lblBackTabella
        '
        Me.lblBackTabella.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblBackTabella.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackTabella.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackTabella.ForeColor = System.Drawing.Color.Black
        Me.lblBackTabella.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBackTabella.Location = New System.Drawing.Point(456, 9)
        Me.lblBackTabella.Name = "lblBackTabella"
        Me.lblBackTabella.Size = New System.Drawing.Size(90, 31)
        Me.lblBackTabella.TabIndex = 225
        Me.lblBackTabella.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblForeTitoli
        '
        Me.lblForeTitoli.BackColor = System.Drawing.Color.Blue
        Me.lblForeTitoli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblForeTitoli.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForeTitoli.ForeColor = System.Drawing.Color.Black
        Me.lblForeTitoli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblForeTitoli.Location = New System.Drawing.Point(127, 9)
        Me.lblForeTitoli.Name = "lblForeTitoli"
        Me.lblForeTitoli.Size = New System.Drawing.Size(90, 31)
        Me.lblForeTitoli.TabIndex = 224
        Me.lblForeTitoli.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbFont
        '
        Me.cmbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbFont.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFont.FormattingEnabled = True
        Me.cmbFont.Location = New System.Drawing.Point(356, 43)
        Me.cmbFont.Name = "cmbFont"
        Me.cmbFont.Size = New System.Drawing.Size(190, 24)
        Me.cmbFont.TabIndex = 228
        '
        'btnBackTabella
        '
        Me.btnBackTabella.AutoSize = False
        Me.btnBackTabella.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.btnBackTabella.Location = New System.Drawing.Point(296, 9)
        Me.btnBackTabella.Name = "btnBackTabella"
        Me.btnBackTabella.Size = New System.Drawing.Size(153, 31)
        Me.btnBackTabella.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnBackTabella.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnBackTabella.TabIndex = 222
        Me.btnBackTabella.Values.Text = "Colore Sfondo Tabella :"
        '
        'btnFont
        '
        Me.btnFont.AutoSize = False
        Me.btnFont.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.btnFont.Location = New System.Drawing.Point(296, 40)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(54, 31)
        Me.btnFont.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnFont.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnFont.TabIndex = 227
        Me.btnFont.Values.Text = "Font :"
        '
        'btnForeNumeri
        '
        Me.btnForeNumeri.AutoSize = False
        Me.btnForeNumeri.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.btnForeNumeri.Location = New System.Drawing.Point(12, 40)
        Me.btnForeNumeri.Name = "btnForeNumeri"
        Me.btnForeNumeri.Size = New System.Drawing.Size(109, 31)
        Me.btnForeNumeri.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnForeNumeri.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnForeNumeri.TabIndex = 223
        Me.btnForeNumeri.Values.Text = "Colore Valori :"
        '
        'lblForeNumeri
        '
        Me.lblForeNumeri.BackColor = System.Drawing.Color.Black
        Me.lblForeNumeri.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblForeNumeri.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForeNumeri.ForeColor = System.Drawing.Color.Black
        Me.lblForeNumeri.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblForeNumeri.Location = New System.Drawing.Point(127, 40)
        Me.lblForeNumeri.Name = "lblForeNumeri"
        Me.lblForeNumeri.Size = New System.Drawing.Size(90, 31)
        Me.lblForeNumeri.TabIndex = 226
        Me.lblForeNumeri.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxLogo
        '
        Me.GroupBoxLogo.Location = New System.Drawing.Point(12, 514)
        Me.GroupBoxLogo.Name = "GroupBoxLogo"
        '
        'GroupBoxLogo.Panel
        '
        Me.GroupBoxLogo.Panel.Controls.Add(Me.lblLogo)
        Me.GroupBoxLogo.Panel.Controls.Add(Me.PicLogo)
        Me.GroupBoxLogo.Size = New System.Drawing.Size(566, 190)
        Me.GroupBoxLogo.TabIndex = 231
        Me.GroupBoxLogo.Text = "Logo"
        Me.GroupBoxLogo.Values.Heading = "Logo"
        Me.GroupBoxLogo.Values.Image = CType(resources.GetObject("GroupBoxLogo.Values.Image"), System.Drawing.Image)
        '
        'lblLogo
        '
        Me.lblLogo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo.ForeColor = System.Drawing.Color.Black
        Me.lblLogo.Image = CType(resources.GetObject("lblLogo.Image"), System.Drawing.Image)
        Me.lblLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLogo.Location = New System.Drawing.Point(3, 3)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(556, 26)
        Me.lblLogo.TabIndex = 4
        Me.lblLogo.Text = "Inserire il Logo da visualizzare [dimensioni consigliate = 290 x 110] :"
        Me.lblLogo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicLogo
        '
        Me.PicLogo.BackColor = System.Drawing.Color.White
        Me.PicLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicLogo.Location = New System.Drawing.Point(3, 32)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(556, 131)
        Me.PicLogo.TabIndex = 220
        Me.PicLogo.TabStop = False
        '
        'GroupBoxPassword
        '
        Me.GroupBoxPassword.Location = New System.Drawing.Point(12, 110)
        Me.GroupBoxPassword.Name = "GroupBoxPassword"
        '
        'GroupBoxPassword.Panel
        '
        Me.GroupBoxPassword.Panel.Controls.Add(Me.lblPassword)
        Me.GroupBoxPassword.Panel.Controls.Add(Me.txtPassword)
        Me.GroupBoxPassword.Panel.Controls.Add(Me.chkPassword)
        Me.GroupBoxPassword.Size = New System.Drawing.Size(840, 56)
        Me.GroupBoxPassword.TabIndex = 230
        Me.GroupBoxPassword.Text = "Gestione Password"
        Me.GroupBoxPassword.Values.Heading = "Gestione Password"
        Me.GroupBoxPassword.Values.Image = CType(resources.GetObject("GroupBoxPassword.Values.Image"), System.Drawing.Image)
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = False
        Me.lblPassword.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPassword.Location = New System.Drawing.Point(259, 3)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(226, 26)
        Me.lblPassword.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPassword.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPassword.TabIndex = 3
        Me.lblPassword.Values.Image = CType(resources.GetObject("lblPassword.Values.Image"), System.Drawing.Image)
        Me.lblPassword.Values.Text = "Password [Senza Spazi] : "
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(491, 6)
        Me.txtPassword.MaxLength = 35
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(306, 20)
        Me.txtPassword.TabIndex = 4
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkPassword
        '
        Me.chkPassword.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkPassword.Location = New System.Drawing.Point(12, 6)
        Me.chkPassword.Name = "chkPassword"
        Me.chkPassword.Size = New System.Drawing.Size(180, 20)
        Me.chkPassword.TabIndex = 0
        Me.chkPassword.Text = "Pagina protetta da Password"
        Me.chkPassword.Values.Text = "Pagina protetta da Password"
        '
        'lblTitoloHTML
        '
        Me.lblTitoloHTML.AutoSize = False
        Me.lblTitoloHTML.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitoloHTML.Location = New System.Drawing.Point(26, 35)
        Me.lblTitoloHTML.Name = "lblTitoloHTML"
        Me.lblTitoloHTML.Size = New System.Drawing.Size(169, 26)
        Me.lblTitoloHTML.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTitoloHTML.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitoloHTML.TabIndex = 1
        Me.lblTitoloHTML.Values.Image = CType(resources.GetObject("lblTitoloHTML.Values.Image"), System.Drawing.Image)
        Me.lblTitoloHTML.Values.Text = "Titolo e Sottotitolo : "
        '
        'txtTitoloHTML
        '
        Me.txtTitoloHTML.Location = New System.Drawing.Point(26, 64)
        Me.txtTitoloHTML.MaxLength = 35
        Me.txtTitoloHTML.Name = "txtTitoloHTML"
        Me.txtTitoloHTML.Size = New System.Drawing.Size(306, 20)
        Me.txtTitoloHTML.TabIndex = 2
        Me.txtTitoloHTML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnLogo
        '
        Me.btnLogo.Location = New System.Drawing.Point(720, 539)
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.Size = New System.Drawing.Size(130, 77)
        Me.btnLogo.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnLogo.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnLogo.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnLogo.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnLogo.TabIndex = 7
        Me.btnLogo.Values.ExtraText = "Seleziona"
        Me.btnLogo.Values.Image = CType(resources.GetObject("btnLogo.Values.Image"), System.Drawing.Image)
        Me.btnLogo.Values.Text = "Logo [F4]"
        '
        'btnDelValue
        '
        Me.btnDelValue.Location = New System.Drawing.Point(720, 456)
        Me.btnDelValue.Name = "btnDelValue"
        Me.btnDelValue.Size = New System.Drawing.Size(130, 77)
        Me.btnDelValue.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDelValue.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnDelValue.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnDelValue.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDelValue.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDelValue.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDelValue.TabIndex = 6
        Me.btnDelValue.Values.ExtraText = "Cancella DATA"
        Me.btnDelValue.Values.Image = CType(resources.GetObject("btnDelValue.Values.Image"), System.Drawing.Image)
        Me.btnDelValue.Values.Text = "[F2]"
        '
        'btnAddValue
        '
        Me.btnAddValue.Location = New System.Drawing.Point(584, 456)
        Me.btnAddValue.Name = "btnAddValue"
        Me.btnAddValue.Size = New System.Drawing.Size(130, 77)
        Me.btnAddValue.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddValue.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAddValue.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddValue.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAddValue.TabIndex = 5
        Me.btnAddValue.Values.ExtraText = "Aggiungi DATA"
        Me.btnAddValue.Values.Image = CType(resources.GetObject("btnAddValue.Values.Image"), System.Drawing.Image)
        Me.btnAddValue.Values.Text = "[F1]"
        '
        'dgvHTML
        '
        Me.dgvHTML.AllowUserToAddRows = False
        Me.dgvHTML.AllowUserToDeleteRows = False
        Me.dgvHTML.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvHTML.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvHTML.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHTML.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId, Me.ColModifica, Me.ColAddr, Me.ColSimbolico, Me.ColTipo, Me.ColDimensione, Me.ColValoreAttuale})
        Me.dgvHTML.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvHTML.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvHTML.GridStyles.StyleColumn = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.dgvHTML.Location = New System.Drawing.Point(12, 172)
        Me.dgvHTML.MultiSelect = False
        Me.dgvHTML.Name = "dgvHTML"
        Me.dgvHTML.RowHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvHTML.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvHTML.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHTML.Size = New System.Drawing.Size(840, 230)
        Me.dgvHTML.TabIndex = 3
        '
        'ColId
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColId.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColId.HeaderText = "Id"
        Me.ColId.MaxInputLength = 5
        Me.ColId.Name = "ColId"
        Me.ColId.ReadOnly = True
        Me.ColId.Width = 50
        '
        'ColModifica
        '
        Me.ColModifica.HeaderText = "Modifica"
        Me.ColModifica.Name = "ColModifica"
        Me.ColModifica.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColModifica.Width = 120
        '
        'ColAddr
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColAddr.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColAddr.HeaderText = "Indirizzo"
        Me.ColAddr.MaxInputLength = 5
        Me.ColAddr.Name = "ColAddr"
        Me.ColAddr.ReadOnly = True
        Me.ColAddr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAddr.Width = 120
        '
        'ColSimbolico
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSimbolico.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColSimbolico.HeaderText = "Simbolico"
        Me.ColSimbolico.MaxInputLength = 12
        Me.ColSimbolico.Name = "ColSimbolico"
        Me.ColSimbolico.ReadOnly = True
        Me.ColSimbolico.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColSimbolico.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSimbolico.Width = 150
        '
        'ColTipo
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColTipo.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColTipo.HeaderText = "Testo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.ReadOnly = True
        Me.ColTipo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColTipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColTipo.Width = 150
        '
        'ColDimensione
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColDimensione.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColDimensione.HeaderText = "Dimensione"
        Me.ColDimensione.Name = "ColDimensione"
        Me.ColDimensione.ReadOnly = True
        Me.ColDimensione.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColDimensione.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColDimensione.Width = 120
        '
        'ColValoreAttuale
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Yellow
        Me.ColValoreAttuale.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColValoreAttuale.HeaderText = "Scrittura"
        Me.ColValoreAttuale.MaxInputLength = 9
        Me.ColValoreAttuale.Name = "ColValoreAttuale"
        Me.ColValoreAttuale.ReadOnly = True
        Me.ColValoreAttuale.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColValoreAttuale.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(0, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(862, 26)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Inserire i DATA da visualizzare nella Pagina HTML"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Location = New System.Drawing.Point(756, 660)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(94, 44)
        Me.btnEsci.TabIndex = 9
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "Chiudi"
        '
        'lblTitoloCOL1HTML
        '
        Me.lblTitoloCOL1HTML.AutoSize = False
        Me.lblTitoloCOL1HTML.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitoloCOL1HTML.Location = New System.Drawing.Point(389, 32)
        Me.lblTitoloCOL1HTML.Name = "lblTitoloCOL1HTML"
        Me.lblTitoloCOL1HTML.Size = New System.Drawing.Size(110, 26)
        Me.lblTitoloCOL1HTML.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTitoloCOL1HTML.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitoloCOL1HTML.TabIndex = 236
        Me.lblTitoloCOL1HTML.Values.Image = CType(resources.GetObject("KryptonLabel1.Values.Image"), System.Drawing.Image)
        Me.lblTitoloCOL1HTML.Values.Text = "Titolo COL 1 : "
        '
        'lblTitoloCOL2HTML
        '
        Me.lblTitoloCOL2HTML.AutoSize = False
        Me.lblTitoloCOL2HTML.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitoloCOL2HTML.Location = New System.Drawing.Point(389, 58)
        Me.lblTitoloCOL2HTML.Name = "lblTitoloCOL2HTML"
        Me.lblTitoloCOL2HTML.Size = New System.Drawing.Size(110, 26)
        Me.lblTitoloCOL2HTML.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTitoloCOL2HTML.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitoloCOL2HTML.TabIndex = 237
        Me.lblTitoloCOL2HTML.Values.Image = CType(resources.GetObject("KryptonLabel2.Values.Image"), System.Drawing.Image)
        Me.lblTitoloCOL2HTML.Values.Text = "Titolo COL 2 : "
        '
        'lblTitoloCOL3HTML
        '
        Me.lblTitoloCOL3HTML.AutoSize = False
        Me.lblTitoloCOL3HTML.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblTitoloCOL3HTML.Location = New System.Drawing.Point(389, 84)
        Me.lblTitoloCOL3HTML.Name = "lblTitoloCOL3HTML"
        Me.lblTitoloCOL3HTML.Size = New System.Drawing.Size(110, 26)
        Me.lblTitoloCOL3HTML.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTitoloCOL3HTML.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitoloCOL3HTML.TabIndex = 238
        Me.lblTitoloCOL3HTML.Values.Image = CType(resources.GetObject("KryptonLabel3.Values.Image"), System.Drawing.Image)
        Me.lblTitoloCOL3HTML.Values.Text = "Titolo COL 3 : "
        '
        'txtTitoloCOL1HTML
        '
        Me.txtTitoloCOL1HTML.Location = New System.Drawing.Point(505, 35)
        Me.txtTitoloCOL1HTML.MaxLength = 35
        Me.txtTitoloCOL1HTML.Name = "txtTitoloCOL1HTML"
        Me.txtTitoloCOL1HTML.Size = New System.Drawing.Size(306, 20)
        Me.txtTitoloCOL1HTML.TabIndex = 239
        Me.txtTitoloCOL1HTML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitoloCOL2HTML
        '
        Me.txtTitoloCOL2HTML.Location = New System.Drawing.Point(505, 61)
        Me.txtTitoloCOL2HTML.MaxLength = 35
        Me.txtTitoloCOL2HTML.Name = "txtTitoloCOL2HTML"
        Me.txtTitoloCOL2HTML.Size = New System.Drawing.Size(306, 20)
        Me.txtTitoloCOL2HTML.TabIndex = 240
        Me.txtTitoloCOL2HTML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitoloCOL3HTML
        '
        Me.txtTitoloCOL3HTML.Location = New System.Drawing.Point(505, 87)
        Me.txtTitoloCOL3HTML.MaxLength = 35
        Me.txtTitoloCOL3HTML.Name = "txtTitoloCOL3HTML"
        Me.txtTitoloCOL3HTML.Size = New System.Drawing.Size(306, 20)
        Me.txtTitoloCOL3HTML.TabIndex = 241
        Me.txtTitoloCOL3HTML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSottoTitoloHTML
        '
        Me.txtSottoTitoloHTML.Location = New System.Drawing.Point(26, 87)
        Me.txtSottoTitoloHTML.MaxLength = 35
        Me.txtSottoTitoloHTML.Name = "txtSottoTitoloHTML"
        Me.txtSottoTitoloHTML.Size = New System.Drawing.Size(306, 20)
        Me.txtSottoTitoloHTML.TabIndex = 242
        Me.txtSottoTitoloHTML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmCreaPagineHTML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(862, 716)
        Me.Controls.Add(Me.PanelCreaHTML)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreaPagineHTML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabella n^ x"
        CType(Me.PanelCreaHTML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCreaHTML.ResumeLayout(False)
        Me.PanelCreaHTML.PerformLayout()
        CType(Me.GroupBoxGrafica.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGrafica.Panel.ResumeLayout(False)
        CType(Me.GroupBoxGrafica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGrafica.ResumeLayout(False)
        CType(Me.GroupBoxLogo.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLogo.Panel.ResumeLayout(False)
        CType(Me.GroupBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLogo.ResumeLayout(False)
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxPassword.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPassword.Panel.ResumeLayout(False)
        Me.GroupBoxPassword.Panel.PerformLayout()
        CType(Me.GroupBoxPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPassword.ResumeLayout(False)
        CType(Me.dgvHTML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelCreaHTML As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents dgvHTML As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents btnDelValue As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddValue As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents btnLogo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitoloHTML As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTitoloHTML As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents lblForeNumeri As System.Windows.Forms.Label
    Friend WithEvents btnForeNumeri As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBackTabella As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnForeTitoli As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblForeTitoli As System.Windows.Forms.Label
    Private WithEvents lblBackTabella As System.Windows.Forms.Label
    Friend WithEvents btnFont As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFont As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxPassword As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkPassword As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GroupBoxGrafica As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents GroupBoxLogo As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents ColId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColModifica As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSimbolico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDimensione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColValoreAttuale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblRefresh As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRefresh As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitoloCOL3HTML As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitoloCOL2HTML As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTitoloCOL1HTML As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblTitoloCOL3HTML As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTitoloCOL2HTML As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTitoloCOL1HTML As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSottoTitoloHTML As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
