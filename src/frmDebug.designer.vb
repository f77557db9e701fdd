Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebug))
        Me.PanelDebugger = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.SplitContainerPrincipale = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.SplitContainerDebugger = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.dgvDebugger = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColModifica = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSimbolico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDimensione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColValoreAttuale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColScriviValore = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnDownloadLog = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDataDefault = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCopiaPrimoData = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkDATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkALL = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.txtVelocitaScrittura = New System.Windows.Forms.TextBox()
        Me.PanelSerRem = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbSeriale = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbRemoto = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblKeyOnOff = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkScriviFileLog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblComSettings = New System.Windows.Forms.Label()
        Me.rbDebugON = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbDebugOFF = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblVelocitaScrittura = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnCancellaDebug = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAggiungiDebug = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnChiudi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSfoglia = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblFileLog = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TimerDebug = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckSetDebug = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        CType(Me.PanelDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDebugger.SuspendLayout()
        CType(Me.SplitContainerPrincipale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerPrincipale.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerPrincipale.Panel1.SuspendLayout()
        CType(Me.SplitContainerPrincipale.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerPrincipale.Panel2.SuspendLayout()
        Me.SplitContainerPrincipale.SuspendLayout()
        CType(Me.SplitContainerDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerDebugger.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDebugger.Panel1.SuspendLayout()
        CType(Me.SplitContainerDebugger.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDebugger.Panel2.SuspendLayout()
        Me.SplitContainerDebugger.SuspendLayout()
        CType(Me.dgvDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelSerRem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSerRem.SuspendLayout()
        CType(Me.CheckSetDebug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelDebugger
        '
        Me.PanelDebugger.Controls.Add(Me.SplitContainerPrincipale)
        Me.PanelDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDebugger.Location = New System.Drawing.Point(0, 0)
        Me.PanelDebugger.Name = "PanelDebugger"
        Me.PanelDebugger.Size = New System.Drawing.Size(1215, 601)
        Me.PanelDebugger.TabIndex = 0
        '
        'SplitContainerPrincipale
        '
        Me.SplitContainerPrincipale.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerPrincipale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerPrincipale.IsSplitterFixed = True
        Me.SplitContainerPrincipale.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerPrincipale.Name = "SplitContainerPrincipale"
        Me.SplitContainerPrincipale.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerPrincipale.Panel1
        '
        Me.SplitContainerPrincipale.Panel1.Controls.Add(Me.SplitContainerDebugger)
        '
        'SplitContainerPrincipale.Panel2
        '
        Me.SplitContainerPrincipale.Panel2.Controls.Add(Me.btnSfoglia)
        Me.SplitContainerPrincipale.Panel2.Controls.Add(Me.lblFileLog)
        Me.SplitContainerPrincipale.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.SplitContainerPrincipale.Size = New System.Drawing.Size(1215, 601)
        Me.SplitContainerPrincipale.SplitterDistance = 561
        Me.SplitContainerPrincipale.TabIndex = 0
        '
        'SplitContainerDebugger
        '
        Me.SplitContainerDebugger.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDebugger.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerDebugger.IsSplitterFixed = True
        Me.SplitContainerDebugger.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerDebugger.Name = "SplitContainerDebugger"
        '
        'SplitContainerDebugger.Panel1
        '
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.dgvDebugger)
        '
        'SplitContainerDebugger.Panel2
        '
        Me.SplitContainerDebugger.Panel2.AutoScroll = True
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.btnDownloadLog)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.btnDataDefault)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.btnCopiaPrimoData)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.chkDATA)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.chkALL)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.txtVelocitaScrittura)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.PanelSerRem)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.lblKeyOnOff)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.chkScriviFileLog)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.lblComSettings)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.rbDebugON)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.rbDebugOFF)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.lblVelocitaScrittura)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.btnCancellaDebug)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.btnAggiungiDebug)
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.btnChiudi)
        CType(Me.SplitContainerDebugger.Panel2, ComponentFactory.Krypton.Toolkit.KryptonPanel).PanelBackStyle = CType(53, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        CType(Me.SplitContainerDebugger.Panel2, ComponentFactory.Krypton.Toolkit.KryptonPanel).StateCommon.Image = CType(resources.GetObject("SplitContainerDebugger.Panel2.StateCommon.Image"), System.Drawing.Image)
        CType(Me.SplitContainerDebugger.Panel2, ComponentFactory.Krypton.Toolkit.KryptonPanel).StateCommon.ImageStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteImageStyle)
        Me.SplitContainerDebugger.Panel2MinSize = 180
        Me.SplitContainerDebugger.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.SplitContainerDebugger.Size = New System.Drawing.Size(1215, 561)
        Me.SplitContainerDebugger.SplitterDistance = 1030
        Me.SplitContainerDebugger.TabIndex = 0
        '
        'dgvDebugger
        '
        Me.dgvDebugger.AllowUserToAddRows = False
        Me.dgvDebugger.AllowUserToDeleteRows = False
        Me.dgvDebugger.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDebugger.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDebugger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDebugger.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColModifica, Me.ColAddr, Me.ColSimbolico, Me.ColTipo, Me.ColDimensione, Me.ColValoreAttuale, Me.ColScriviValore})
        Me.dgvDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDebugger.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvDebugger.GridStyles.StyleBackground = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.dgvDebugger.GridStyles.StyleColumn = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.dgvDebugger.Location = New System.Drawing.Point(0, 0)
        Me.dgvDebugger.MultiSelect = False
        Me.dgvDebugger.Name = "dgvDebugger"
        Me.dgvDebugger.RowHeadersVisible = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvDebugger.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvDebugger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDebugger.Size = New System.Drawing.Size(1030, 561)
        Me.dgvDebugger.TabIndex = 0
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColAddr.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColAddr.HeaderText = "Indirizzo"
        Me.ColAddr.MaxInputLength = 5
        Me.ColAddr.Name = "ColAddr"
        Me.ColAddr.ReadOnly = True
        Me.ColAddr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAddr.Width = 180
        '
        'ColSimbolico
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSimbolico.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColTipo.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColTipo.HeaderText = "Tipo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.ReadOnly = True
        Me.ColTipo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColTipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColTipo.Width = 120
        '
        'ColDimensione
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColDimensione.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColDimensione.HeaderText = "Dimensione"
        Me.ColDimensione.Name = "ColDimensione"
        Me.ColDimensione.ReadOnly = True
        Me.ColDimensione.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColDimensione.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColDimensione.Width = 120
        '
        'ColValoreAttuale
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Yellow
        Me.ColValoreAttuale.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColValoreAttuale.HeaderText = "Valore"
        Me.ColValoreAttuale.MaxInputLength = 9
        Me.ColValoreAttuale.Name = "ColValoreAttuale"
        Me.ColValoreAttuale.ReadOnly = True
        Me.ColValoreAttuale.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColValoreAttuale.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColValoreAttuale.Width = 250
        '
        'ColScriviValore
        '
        Me.ColScriviValore.HeaderText = "Scrivi"
        Me.ColScriviValore.Name = "ColScriviValore"
        Me.ColScriviValore.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColScriviValore.Text = "Nuovo Valore"
        Me.ColScriviValore.Width = 120
        '
        'btnDownloadLog
        '
        Me.btnDownloadLog.Location = New System.Drawing.Point(9, 377)
        Me.btnDownloadLog.Name = "btnDownloadLog"
        Me.btnDownloadLog.Size = New System.Drawing.Size(162, 42)
        Me.btnDownloadLog.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDownloadLog.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDownloadLog.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDownloadLog.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnDownloadLog.TabIndex = 15
        Me.btnDownloadLog.Values.ExtraText = "Files di LOG"
        Me.btnDownloadLog.Values.Text = "Scarica"
        Me.btnDownloadLog.Visible = False
        '
        'btnDataDefault
        '
        Me.btnDataDefault.Location = New System.Drawing.Point(9, 425)
        Me.btnDataDefault.Name = "btnDataDefault"
        Me.btnDataDefault.Size = New System.Drawing.Size(162, 42)
        Me.btnDataDefault.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDataDefault.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDataDefault.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDataDefault.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnDataDefault.TabIndex = 12
        Me.btnDataDefault.Values.ExtraText = "A partire dal ..."
        Me.btnDataDefault.Values.Text = "Imposta 170 DATA"
        Me.btnDataDefault.Visible = False
        '
        'btnCopiaPrimoData
        '
        Me.btnCopiaPrimoData.Location = New System.Drawing.Point(9, 473)
        Me.btnCopiaPrimoData.Name = "btnCopiaPrimoData"
        Me.btnCopiaPrimoData.Size = New System.Drawing.Size(162, 42)
        Me.btnCopiaPrimoData.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCopiaPrimoData.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCopiaPrimoData.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCopiaPrimoData.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCopiaPrimoData.TabIndex = 13
        Me.btnCopiaPrimoData.Values.ExtraText = "PRIMO DATA"
        Me.btnCopiaPrimoData.Values.Text = "Copia e Incrementa dal"
        Me.btnCopiaPrimoData.Visible = False
        '
        'chkDATA
        '
        Me.chkDATA.Checked = True
        Me.chkDATA.Location = New System.Drawing.Point(9, 12)
        Me.chkDATA.Name = "chkDATA"
        Me.chkDATA.Size = New System.Drawing.Size(162, 28)
        Me.chkDATA.TabIndex = 0
        Me.chkDATA.Tag = "DATA"
        Me.chkDATA.Values.Text = "DATA Selezionati"
        '
        'chkALL
        '
        Me.chkALL.Location = New System.Drawing.Point(10, 46)
        Me.chkALL.Name = "chkALL"
        Me.chkALL.Size = New System.Drawing.Size(162, 28)
        Me.chkALL.TabIndex = 1
        Me.chkALL.Tag = "ALL"
        Me.chkALL.Values.Text = "Tutti i DATA"
        '
        'txtVelocitaScrittura
        '
        Me.txtVelocitaScrittura.Location = New System.Drawing.Point(138, 343)
        Me.txtVelocitaScrittura.MaxLength = 5
        Me.txtVelocitaScrittura.Name = "txtVelocitaScrittura"
        Me.txtVelocitaScrittura.Size = New System.Drawing.Size(37, 20)
        Me.txtVelocitaScrittura.TabIndex = 10
        Me.txtVelocitaScrittura.Text = "100"
        Me.txtVelocitaScrittura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelSerRem
        '
        Me.PanelSerRem.Controls.Add(Me.rbSeriale)
        Me.PanelSerRem.Controls.Add(Me.rbRemoto)
        Me.PanelSerRem.Location = New System.Drawing.Point(5, 224)
        Me.PanelSerRem.Name = "PanelSerRem"
        Me.PanelSerRem.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelSerRem.Size = New System.Drawing.Size(171, 66)
        Me.PanelSerRem.TabIndex = 11
        '
        'rbSeriale
        '
        Me.rbSeriale.AutoSize = False
        Me.rbSeriale.Checked = True
        Me.rbSeriale.Images.CheckedNormal = CType(resources.GetObject("rbSeriale.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbSeriale.Images.CheckedPressed = CType(resources.GetObject("rbSeriale.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbSeriale.Images.CheckedTracking = CType(resources.GetObject("rbSeriale.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedNormal = CType(resources.GetObject("rbSeriale.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedPressed = CType(resources.GetObject("rbSeriale.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedTracking = CType(resources.GetObject("rbSeriale.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbSeriale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbSeriale.Location = New System.Drawing.Point(0, 4)
        Me.rbSeriale.Name = "rbSeriale"
        Me.rbSeriale.Size = New System.Drawing.Size(177, 29)
        Me.rbSeriale.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbSeriale.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbSeriale.TabIndex = 0
        Me.rbSeriale.Tag = "0"
        Me.rbSeriale.Values.Text = "Seriale : COM 1"
        '
        'rbRemoto
        '
        Me.rbRemoto.AutoSize = False
        Me.rbRemoto.Images.CheckedNormal = CType(resources.GetObject("rbRemoto.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbRemoto.Images.CheckedPressed = CType(resources.GetObject("rbRemoto.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbRemoto.Images.CheckedTracking = CType(resources.GetObject("rbRemoto.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedNormal = CType(resources.GetObject("rbRemoto.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedPressed = CType(resources.GetObject("rbRemoto.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedTracking = CType(resources.GetObject("rbRemoto.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbRemoto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbRemoto.Location = New System.Drawing.Point(0, 33)
        Me.rbRemoto.Name = "rbRemoto"
        Me.rbRemoto.Size = New System.Drawing.Size(177, 29)
        Me.rbRemoto.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbRemoto.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRemoto.TabIndex = 1
        Me.rbRemoto.Tag = "1"
        Me.rbRemoto.Values.Text = "Remoto:192.168.1.120"
        '
        'lblKeyOnOff
        '
        Me.lblKeyOnOff.AutoSize = False
        Me.lblKeyOnOff.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblKeyOnOff.Location = New System.Drawing.Point(7, 112)
        Me.lblKeyOnOff.Name = "lblKeyOnOff"
        Me.lblKeyOnOff.Size = New System.Drawing.Size(161, 25)
        Me.lblKeyOnOff.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblKeyOnOff.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblKeyOnOff.TabIndex = 4
        Me.lblKeyOnOff.Values.Text = "[ F2 ]"
        '
        'chkScriviFileLog
        '
        Me.chkScriviFileLog.AutoSize = False
        Me.chkScriviFileLog.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkScriviFileLog.Images.CheckedNormal = Global.LogicPaint.My.Resources.Resources.Check16
        Me.chkScriviFileLog.Images.CheckedPressed = Global.LogicPaint.My.Resources.Resources.Check16
        Me.chkScriviFileLog.Images.CheckedTracking = Global.LogicPaint.My.Resources.Resources.Check16
        Me.chkScriviFileLog.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkScriviFileLog.Location = New System.Drawing.Point(6, 296)
        Me.chkScriviFileLog.Name = "chkScriviFileLog"
        Me.chkScriviFileLog.Size = New System.Drawing.Size(169, 41)
        Me.chkScriviFileLog.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkScriviFileLog.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkScriviFileLog.TabIndex = 8
        Me.chkScriviFileLog.Text = "Scrivi File di Log"
        Me.chkScriviFileLog.Values.Image = CType(resources.GetObject("chkScriviFileLog.Values.Image"), System.Drawing.Image)
        Me.chkScriviFileLog.Values.Text = "Scrivi File di Log"
        '
        'lblComSettings
        '
        Me.lblComSettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblComSettings.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComSettings.ForeColor = System.Drawing.Color.Black
        Me.lblComSettings.Image = CType(resources.GetObject("lblComSettings.Image"), System.Drawing.Image)
        Me.lblComSettings.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblComSettings.Location = New System.Drawing.Point(2, 187)
        Me.lblComSettings.Name = "lblComSettings"
        Me.lblComSettings.Size = New System.Drawing.Size(177, 34)
        Me.lblComSettings.TabIndex = 7
        Me.lblComSettings.Text = "COM 1 : 19200 , None , 8 , One"
        Me.lblComSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbDebugON
        '
        Me.rbDebugON.AutoSize = False
        Me.rbDebugON.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbDebugON.Images.CheckedNormal = CType(resources.GetObject("rbDebugON.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDebugON.Images.CheckedPressed = CType(resources.GetObject("rbDebugON.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDebugON.Images.CheckedTracking = CType(resources.GetObject("rbDebugON.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedNormal = CType(resources.GetObject("rbDebugON.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedPressed = CType(resources.GetObject("rbDebugON.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedTracking = CType(resources.GetObject("rbDebugON.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDebugON.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbDebugON.Location = New System.Drawing.Point(111, 86)
        Me.rbDebugON.Name = "rbDebugON"
        Me.rbDebugON.Size = New System.Drawing.Size(64, 24)
        Me.rbDebugON.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDebugON.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDebugON.TabIndex = 3
        Me.rbDebugON.Values.Text = "ON"
        '
        'rbDebugOFF
        '
        Me.rbDebugOFF.AutoSize = False
        Me.rbDebugOFF.Checked = True
        Me.rbDebugOFF.Images.CheckedNormal = CType(resources.GetObject("rbDebugOFF.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDebugOFF.Images.CheckedPressed = CType(resources.GetObject("rbDebugOFF.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDebugOFF.Images.CheckedTracking = CType(resources.GetObject("rbDebugOFF.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedNormal = CType(resources.GetObject("rbDebugOFF.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedPressed = CType(resources.GetObject("rbDebugOFF.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedTracking = CType(resources.GetObject("rbDebugOFF.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDebugOFF.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbDebugOFF.Location = New System.Drawing.Point(7, 86)
        Me.rbDebugOFF.Name = "rbDebugOFF"
        Me.rbDebugOFF.Size = New System.Drawing.Size(67, 24)
        Me.rbDebugOFF.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDebugOFF.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbDebugOFF.TabIndex = 2
        Me.rbDebugOFF.Values.Text = "OFF"
        '
        'lblVelocitaScrittura
        '
        Me.lblVelocitaScrittura.AutoSize = False
        Me.lblVelocitaScrittura.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblVelocitaScrittura.Location = New System.Drawing.Point(6, 343)
        Me.lblVelocitaScrittura.Name = "lblVelocitaScrittura"
        Me.lblVelocitaScrittura.Size = New System.Drawing.Size(126, 20)
        Me.lblVelocitaScrittura.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVelocitaScrittura.TabIndex = 9
        Me.lblVelocitaScrittura.Values.Text = "Velocita [ msec ] :"
        '
        'btnCancellaDebug
        '
        Me.btnCancellaDebug.Location = New System.Drawing.Point(94, 143)
        Me.btnCancellaDebug.Name = "btnCancellaDebug"
        Me.btnCancellaDebug.Size = New System.Drawing.Size(81, 41)
        Me.btnCancellaDebug.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaDebug.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaDebug.StateCommon.Content.LongText.ColorAlign = ComponentFactory.Krypton.Toolkit.PaletteRectangleAlign.Form
        Me.btnCancellaDebug.TabIndex = 6
        Me.btnCancellaDebug.Values.Image = CType(resources.GetObject("btnCancellaDebug.Values.Image"), System.Drawing.Image)
        Me.btnCancellaDebug.Values.Text = "Cancella"
        '
        'btnAggiungiDebug
        '
        Me.btnAggiungiDebug.Location = New System.Drawing.Point(7, 143)
        Me.btnAggiungiDebug.Name = "btnAggiungiDebug"
        Me.btnAggiungiDebug.Size = New System.Drawing.Size(81, 41)
        Me.btnAggiungiDebug.TabIndex = 5
        Me.btnAggiungiDebug.Values.Image = CType(resources.GetObject("btnAggiungiDebug.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiDebug.Values.Text = "Aggiungi"
        '
        'btnChiudi
        '
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnChiudi.Location = New System.Drawing.Point(0, 521)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(180, 40)
        Me.btnChiudi.TabIndex = 14
        Me.btnChiudi.Values.Image = CType(resources.GetObject("btnChiudi.Values.Image"), System.Drawing.Image)
        Me.btnChiudi.Values.Text = "Chiudi"
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSfoglia.Location = New System.Drawing.Point(1035, 0)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(180, 35)
        Me.btnSfoglia.TabIndex = 1
        Me.btnSfoglia.Values.Image = CType(resources.GetObject("btnSfoglia.Values.Image"), System.Drawing.Image)
        Me.btnSfoglia.Values.Text = "Sfoglia"
        '
        'lblFileLog
        '
        Me.lblFileLog.AutoSize = False
        Me.lblFileLog.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblFileLog.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblFileLog.Location = New System.Drawing.Point(0, 0)
        Me.lblFileLog.Name = "lblFileLog"
        Me.lblFileLog.Size = New System.Drawing.Size(826, 35)
        Me.lblFileLog.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFileLog.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFileLog.TabIndex = 0
        Me.lblFileLog.Values.Image = CType(resources.GetObject("lblFileLog.Values.Image"), System.Drawing.Image)
        Me.lblFileLog.Values.Text = "File di Log : ..."
        '
        'TimerDebug
        '
        Me.TimerDebug.Interval = 1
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
        'CheckSetDebug
        '
        Me.CheckSetDebug.CheckButtons.Add(Me.chkDATA)
        Me.CheckSetDebug.CheckButtons.Add(Me.chkALL)
        Me.CheckSetDebug.CheckedButton = Me.chkDATA
        '
        'frmDebug
        '
        Me.AcceptButton = Me.btnAggiungiDebug
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(1215, 601)
        Me.Controls.Add(Me.PanelDebugger)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 600)
        Me.Name = "frmDebug"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debugger : ENTER = Conferma Valore ; ESC = Annulla"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelDebugger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDebugger.ResumeLayout(False)
        CType(Me.SplitContainerPrincipale.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerPrincipale.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerPrincipale.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerPrincipale.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerPrincipale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerPrincipale.ResumeLayout(False)
        CType(Me.SplitContainerDebugger.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDebugger.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerDebugger.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDebugger.Panel2.ResumeLayout(False)
        Me.SplitContainerDebugger.Panel2.PerformLayout()
        CType(Me.SplitContainerDebugger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDebugger.ResumeLayout(False)
        CType(Me.dgvDebugger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelSerRem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSerRem.ResumeLayout(False)
        CType(Me.CheckSetDebug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
