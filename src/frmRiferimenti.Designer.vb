<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRiferimenti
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRiferimenti))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelRiferimenti = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonSplitContainerRif = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.chkNVDATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkDATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnChiudi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxCerca = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblTipoOp = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCerca = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnCerca = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnView = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkSYS = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.rbPLC = New System.Windows.Forms.RadioButton()
        Me.chkLED = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.rbPagine = New System.Windows.Forms.RadioButton()
        Me.btnAggiorna = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkKEY = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkFRZ = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkRTF = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkALL = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkINPUT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkCNT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkOUTPUT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkBLINK = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkFLAG = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkTIM = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.dgvRiferimenti = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColIndirizzo = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColCommento = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColNome = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColPagina = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColTipo = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColRowCol = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColIdPLC = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColVarKey = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.ColId = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.CheckSetRiferimenti = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.ImageListPLC = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PanelRiferimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRiferimenti.SuspendLayout()
        CType(Me.KryptonSplitContainerRif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainerRif.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainerRif.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainerRif.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainerRif.Panel2.SuspendLayout()
        Me.KryptonSplitContainerRif.SuspendLayout()
        CType(Me.GroupBoxCerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCerca.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCerca.Panel.SuspendLayout()
        Me.GroupBoxCerca.SuspendLayout()
        CType(Me.dgvRiferimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckSetRiferimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelRiferimenti
        '
        Me.PanelRiferimenti.Controls.Add(Me.KryptonSplitContainerRif)
        Me.PanelRiferimenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRiferimenti.Location = New System.Drawing.Point(0, 0)
        Me.PanelRiferimenti.Name = "PanelRiferimenti"
        Me.PanelRiferimenti.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundCustom1
        Me.PanelRiferimenti.Size = New System.Drawing.Size(884, 391)
        Me.PanelRiferimenti.TabIndex = 0
        '
        'KryptonSplitContainerRif
        '
        Me.KryptonSplitContainerRif.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainerRif.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainerRif.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainerRif.IsSplitterFixed = True
        Me.KryptonSplitContainerRif.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainerRif.Name = "KryptonSplitContainerRif"
        '
        'KryptonSplitContainerRif.Panel1
        '
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkNVDATA)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkDATA)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.btnChiudi)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.GroupBoxCerca)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.btnView)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkSYS)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.rbPLC)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkLED)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.rbPagine)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.btnAggiorna)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkKEY)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkFRZ)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkRTF)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkALL)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkINPUT)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkCNT)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkOUTPUT)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkBLINK)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkFLAG)
        Me.KryptonSplitContainerRif.Panel1.Controls.Add(Me.chkTIM)
        '
        'KryptonSplitContainerRif.Panel2
        '
        Me.KryptonSplitContainerRif.Panel2.Controls.Add(Me.dgvRiferimenti)
        Me.KryptonSplitContainerRif.Size = New System.Drawing.Size(884, 391)
        Me.KryptonSplitContainerRif.SplitterDistance = 254
        Me.KryptonSplitContainerRif.TabIndex = 0
        '
        'chkNVDATA
        '
        Me.chkNVDATA.Location = New System.Drawing.Point(3, 139)
        Me.chkNVDATA.Name = "chkNVDATA"
        Me.chkNVDATA.Size = New System.Drawing.Size(115, 28)
        Me.chkNVDATA.TabIndex = 12
        Me.chkNVDATA.Tag = "NVDATA"
        Me.chkNVDATA.Values.Text = "NVDATA"
        '
        'chkDATA
        '
        Me.chkDATA.Location = New System.Drawing.Point(3, 3)
        Me.chkDATA.Name = "chkDATA"
        Me.chkDATA.Size = New System.Drawing.Size(77, 28)
        Me.chkDATA.TabIndex = 0
        Me.chkDATA.Tag = "DATA"
        Me.chkDATA.Values.Text = "DATA"
        '
        'btnChiudi
        '
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(129, 339)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(122, 44)
        Me.btnChiudi.TabIndex = 19
        Me.btnChiudi.Values.Image = CType(resources.GetObject("btnChiudi.Values.Image"), System.Drawing.Image)
        Me.btnChiudi.Values.Text = "Chiudi"
        '
        'GroupBoxCerca
        '
        Me.GroupBoxCerca.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxCerca.Location = New System.Drawing.Point(3, 207)
        Me.GroupBoxCerca.Name = "GroupBoxCerca"
        '
        'GroupBoxCerca.Panel
        '
        Me.GroupBoxCerca.Panel.Controls.Add(Me.lblTipoOp)
        Me.GroupBoxCerca.Panel.Controls.Add(Me.txtCerca)
        Me.GroupBoxCerca.Panel.Controls.Add(Me.btnCerca)
        Me.GroupBoxCerca.Size = New System.Drawing.Size(243, 76)
        Me.GroupBoxCerca.TabIndex = 15
        Me.GroupBoxCerca.Text = "Cerca Indirizzo"
        Me.GroupBoxCerca.Values.Heading = "Cerca Indirizzo"
        Me.GroupBoxCerca.Values.Image = CType(resources.GetObject("GroupBoxCerca.Values.Image"), System.Drawing.Image)
        '
        'lblTipoOp
        '
        Me.lblTipoOp.AutoSize = False
        Me.lblTipoOp.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTipoOp.Location = New System.Drawing.Point(7, 5)
        Me.lblTipoOp.Name = "lblTipoOp"
        Me.lblTipoOp.Size = New System.Drawing.Size(106, 21)
        Me.lblTipoOp.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTipoOp.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTipoOp.TabIndex = 0
        Me.lblTipoOp.Values.Text = "DATA."
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(7, 30)
        Me.txtCerca.MaxLength = 5
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(106, 20)
        Me.txtCerca.TabIndex = 1
        Me.txtCerca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCerca
        '
        Me.btnCerca.Location = New System.Drawing.Point(126, 5)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(110, 44)
        Me.btnCerca.TabIndex = 2
        Me.btnCerca.Values.Image = CType(resources.GetObject("btnCerca.Values.Image"), System.Drawing.Image)
        Me.btnCerca.Values.Text = "Cerca"
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(3, 339)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(122, 44)
        Me.btnView.TabIndex = 18
        Me.btnView.Values.Image = CType(resources.GetObject("btnView.Values.Image"), System.Drawing.Image)
        Me.btnView.Values.Text = "Visualizza [F1]"
        '
        'chkSYS
        '
        Me.chkSYS.Location = New System.Drawing.Point(3, 105)
        Me.chkSYS.Name = "chkSYS"
        Me.chkSYS.Size = New System.Drawing.Size(77, 28)
        Me.chkSYS.TabIndex = 9
        Me.chkSYS.Tag = "SYS"
        Me.chkSYS.Values.Text = "SYS"
        '
        'rbPLC
        '
        Me.rbPLC.BackColor = System.Drawing.Color.LemonChiffon
        Me.rbPLC.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPLC.ForeColor = System.Drawing.Color.Black
        Me.rbPLC.Image = CType(resources.GetObject("rbPLC.Image"), System.Drawing.Image)
        Me.rbPLC.Location = New System.Drawing.Point(129, 289)
        Me.rbPLC.Name = "rbPLC"
        Me.rbPLC.Size = New System.Drawing.Size(122, 44)
        Me.rbPLC.TabIndex = 17
        Me.rbPLC.TabStop = True
        Me.rbPLC.Text = "PLC"
        Me.rbPLC.UseVisualStyleBackColor = False
        '
        'chkLED
        '
        Me.chkLED.Location = New System.Drawing.Point(169, 71)
        Me.chkLED.Name = "chkLED"
        Me.chkLED.Size = New System.Drawing.Size(77, 28)
        Me.chkLED.TabIndex = 8
        Me.chkLED.Tag = "LED"
        Me.chkLED.Values.Text = "LED"
        '
        'rbPagine
        '
        Me.rbPagine.BackColor = System.Drawing.Color.LemonChiffon
        Me.rbPagine.Checked = True
        Me.rbPagine.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPagine.ForeColor = System.Drawing.Color.Black
        Me.rbPagine.Image = CType(resources.GetObject("rbPagine.Image"), System.Drawing.Image)
        Me.rbPagine.Location = New System.Drawing.Point(3, 289)
        Me.rbPagine.Name = "rbPagine"
        Me.rbPagine.Size = New System.Drawing.Size(122, 44)
        Me.rbPagine.TabIndex = 16
        Me.rbPagine.TabStop = True
        Me.rbPagine.Text = "Pagine"
        Me.rbPagine.UseVisualStyleBackColor = False
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Location = New System.Drawing.Point(131, 139)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(115, 62)
        Me.btnAggiorna.TabIndex = 13
        Me.btnAggiorna.Values.Image = CType(resources.GetObject("btnAggiorna.Values.Image"), System.Drawing.Image)
        Me.btnAggiorna.Values.Text = "Aggiorna"
        '
        'chkKEY
        '
        Me.chkKEY.Location = New System.Drawing.Point(3, 71)
        Me.chkKEY.Name = "chkKEY"
        Me.chkKEY.Size = New System.Drawing.Size(77, 28)
        Me.chkKEY.TabIndex = 6
        Me.chkKEY.Tag = "KEY"
        Me.chkKEY.Values.Text = "KEY"
        '
        'chkFRZ
        '
        Me.chkFRZ.Location = New System.Drawing.Point(169, 37)
        Me.chkFRZ.Name = "chkFRZ"
        Me.chkFRZ.Size = New System.Drawing.Size(77, 28)
        Me.chkFRZ.TabIndex = 5
        Me.chkFRZ.Tag = "FRZ"
        Me.chkFRZ.Values.Text = "FRZ"
        '
        'chkRTF
        '
        Me.chkRTF.Location = New System.Drawing.Point(169, 3)
        Me.chkRTF.Name = "chkRTF"
        Me.chkRTF.Size = New System.Drawing.Size(77, 28)
        Me.chkRTF.TabIndex = 2
        Me.chkRTF.Tag = "RTF"
        Me.chkRTF.Values.Text = "RTF"
        '
        'chkALL
        '
        Me.chkALL.Checked = True
        Me.chkALL.Location = New System.Drawing.Point(3, 173)
        Me.chkALL.Name = "chkALL"
        Me.chkALL.Size = New System.Drawing.Size(115, 28)
        Me.chkALL.TabIndex = 14
        Me.chkALL.Tag = ""
        Me.chkALL.Values.Text = "TUTTI"
        '
        'chkINPUT
        '
        Me.chkINPUT.Location = New System.Drawing.Point(86, 3)
        Me.chkINPUT.Name = "chkINPUT"
        Me.chkINPUT.Size = New System.Drawing.Size(77, 28)
        Me.chkINPUT.TabIndex = 1
        Me.chkINPUT.Tag = "INP"
        Me.chkINPUT.Values.Text = "INPUT"
        '
        'chkCNT
        '
        Me.chkCNT.Location = New System.Drawing.Point(86, 105)
        Me.chkCNT.Name = "chkCNT"
        Me.chkCNT.Size = New System.Drawing.Size(77, 28)
        Me.chkCNT.TabIndex = 10
        Me.chkCNT.Tag = "CNT"
        Me.chkCNT.Values.Text = "CNT"
        '
        'chkOUTPUT
        '
        Me.chkOUTPUT.Location = New System.Drawing.Point(86, 37)
        Me.chkOUTPUT.Name = "chkOUTPUT"
        Me.chkOUTPUT.Size = New System.Drawing.Size(77, 28)
        Me.chkOUTPUT.TabIndex = 4
        Me.chkOUTPUT.Tag = "OUT"
        Me.chkOUTPUT.Values.Text = "OUTPUT"
        '
        'chkBLINK
        '
        Me.chkBLINK.Location = New System.Drawing.Point(169, 105)
        Me.chkBLINK.Name = "chkBLINK"
        Me.chkBLINK.Size = New System.Drawing.Size(77, 28)
        Me.chkBLINK.TabIndex = 11
        Me.chkBLINK.Tag = "BLINK"
        Me.chkBLINK.Values.Text = "BLINK"
        '
        'chkFLAG
        '
        Me.chkFLAG.Location = New System.Drawing.Point(3, 37)
        Me.chkFLAG.Name = "chkFLAG"
        Me.chkFLAG.Size = New System.Drawing.Size(77, 28)
        Me.chkFLAG.TabIndex = 3
        Me.chkFLAG.Tag = "FLAG"
        Me.chkFLAG.Values.Text = "FLAG"
        '
        'chkTIM
        '
        Me.chkTIM.Location = New System.Drawing.Point(86, 71)
        Me.chkTIM.Name = "chkTIM"
        Me.chkTIM.Size = New System.Drawing.Size(77, 28)
        Me.chkTIM.TabIndex = 7
        Me.chkTIM.Tag = "TIM"
        Me.chkTIM.Values.Text = "TIM"
        '
        'dgvRiferimenti
        '
        Me.dgvRiferimenti.AllowUserToAddRows = False
        Me.dgvRiferimenti.AllowUserToDeleteRows = False
        Me.dgvRiferimenti.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvRiferimenti.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRiferimenti.ColumnHeadersHeight = 30
        Me.dgvRiferimenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRiferimenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIndirizzo, Me.ColSimbolico, Me.ColCommento, Me.ColNome, Me.ColPagina, Me.ColTipo, Me.ColRowCol, Me.ColIdPLC, Me.ColVarKey, Me.ColId})
        Me.dgvRiferimenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvRiferimenti.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvRiferimenti.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvRiferimenti.HideOuterBorders = True
        Me.dgvRiferimenti.Location = New System.Drawing.Point(0, 0)
        Me.dgvRiferimenti.MultiSelect = False
        Me.dgvRiferimenti.Name = "dgvRiferimenti"
        Me.dgvRiferimenti.RowHeadersVisible = False
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvRiferimenti.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvRiferimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRiferimenti.Size = New System.Drawing.Size(625, 391)
        Me.dgvRiferimenti.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvRiferimenti.StateCommon.DataCell.Border.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.dgvRiferimenti.StateCommon.DataCell.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.dgvRiferimenti.TabIndex = 0
        '
        'ColIndirizzo
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIndirizzo.DefaultCellStyle = DataGridViewCellStyle17
        Me.ColIndirizzo.HeaderText = "Indirizzo"
        Me.ColIndirizzo.Name = "ColIndirizzo"
        Me.ColIndirizzo.ReadOnly = True
        Me.ColIndirizzo.Width = 100
        '
        'ColSimbolico
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSimbolico.DefaultCellStyle = DataGridViewCellStyle18
        Me.ColSimbolico.HeaderText = "Simbolico"
        Me.ColSimbolico.Name = "ColSimbolico"
        Me.ColSimbolico.ReadOnly = True
        Me.ColSimbolico.Width = 120
        '
        'ColCommento
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColCommento.DefaultCellStyle = DataGridViewCellStyle19
        Me.ColCommento.HeaderText = "Commento"
        Me.ColCommento.Name = "ColCommento"
        Me.ColCommento.ReadOnly = True
        Me.ColCommento.Width = 300
        '
        'ColNome
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColNome.DefaultCellStyle = DataGridViewCellStyle20
        Me.ColNome.HeaderText = "Nome"
        Me.ColNome.Name = "ColNome"
        Me.ColNome.ReadOnly = True
        Me.ColNome.Width = 100
        '
        'ColPagina
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColPagina.DefaultCellStyle = DataGridViewCellStyle21
        Me.ColPagina.HeaderText = "Pagina"
        Me.ColPagina.Name = "ColPagina"
        Me.ColPagina.ReadOnly = True
        Me.ColPagina.Width = 60
        '
        'ColTipo
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColTipo.DefaultCellStyle = DataGridViewCellStyle22
        Me.ColTipo.HeaderText = "Tipo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.ReadOnly = True
        Me.ColTipo.Width = 100
        '
        'ColRowCol
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColRowCol.DefaultCellStyle = DataGridViewCellStyle23
        Me.ColRowCol.HeaderText = "Row / Col"
        Me.ColRowCol.Name = "ColRowCol"
        Me.ColRowCol.ReadOnly = True
        Me.ColRowCol.Width = 80
        '
        'ColIdPLC
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIdPLC.DefaultCellStyle = DataGridViewCellStyle24
        Me.ColIdPLC.HeaderText = "Col / Id.PLC"
        Me.ColIdPLC.Name = "ColIdPLC"
        Me.ColIdPLC.ReadOnly = True
        Me.ColIdPLC.Width = 80
        '
        'ColVarKey
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColVarKey.DefaultCellStyle = DataGridViewCellStyle25
        Me.ColVarKey.HeaderText = "Variabile / Pulsante"
        Me.ColVarKey.Name = "ColVarKey"
        Me.ColVarKey.ReadOnly = True
        Me.ColVarKey.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColVarKey.Width = 120
        '
        'ColId
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColId.DefaultCellStyle = DataGridViewCellStyle26
        Me.ColId.HeaderText = "Id"
        Me.ColId.Name = "ColId"
        Me.ColId.ReadOnly = True
        Me.ColId.Width = 60
        '
        'CheckSetRiferimenti
        '
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkBLINK)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkCNT)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkTIM)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkOUTPUT)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkINPUT)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkLED)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkSYS)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkKEY)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkFLAG)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkDATA)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkFRZ)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkRTF)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkALL)
        Me.CheckSetRiferimenti.CheckButtons.Add(Me.chkNVDATA)
        Me.CheckSetRiferimenti.CheckedButton = Me.chkALL
        '
        'ImageListPLC
        '
        Me.ImageListPLC.ImageStream = CType(resources.GetObject("ImageListPLC.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPLC.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPLC.Images.SetKeyName(0, "ListaIstruzioni32.png")
        Me.ImageListPLC.Images.SetKeyName(1, "Ladder32.png")
        '
        'frmRiferimenti
        '
        Me.AcceptButton = Me.btnCerca
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(884, 391)
        Me.Controls.Add(Me.PanelRiferimenti)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(500, 425)
        Me.Name = "frmRiferimenti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Riferimenti"
        Me.TopMost = True
        CType(Me.PanelRiferimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRiferimenti.ResumeLayout(False)
        CType(Me.KryptonSplitContainerRif.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerRif.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainerRif.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerRif.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainerRif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerRif.ResumeLayout(False)
        CType(Me.GroupBoxCerca.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCerca.Panel.ResumeLayout(False)
        Me.GroupBoxCerca.Panel.PerformLayout()
        CType(Me.GroupBoxCerca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCerca.ResumeLayout(False)
        CType(Me.dgvRiferimenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckSetRiferimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelRiferimenti As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkFRZ As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents GroupBoxCerca As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtCerca As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnCerca As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents dgvRiferimenti As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents chkBLINK As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkCNT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkTIM As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkOUTPUT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkINPUT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkLED As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkSYS As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkKEY As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkFLAG As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnChiudi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnView As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbPLC As System.Windows.Forms.RadioButton
    Friend WithEvents rbPagine As System.Windows.Forms.RadioButton
    Friend WithEvents lblTipoOp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAggiorna As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CheckSetRiferimenti As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents chkRTF As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents ImageListPLC As System.Windows.Forms.ImageList
    Friend WithEvents chkALL As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents KryptonSplitContainerRif As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents ColIndirizzo As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColSimbolico As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColCommento As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColNome As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColPagina As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColTipo As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColRowCol As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColIdPLC As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColVarKey As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColId As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents chkNVDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton

End Class
