<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditorStringhe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditorStringhe))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelStringhe = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnTastCirillico = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SplitContainerEditStringhe = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.dgvStringhe = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColIdStr = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.lwCaratteriSpeciali = New System.Windows.Forms.ListView()
        Me.lblCaratteriSpeciali = New System.Windows.Forms.Label()
        Me.picAnteprima = New System.Windows.Forms.PictureBox()
        Me.ToolStripModifiche = New System.Windows.Forms.ToolStrip()
        Me.tsbTaglia = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopia = New System.Windows.Forms.ToolStripButton()
        Me.tsbIncolla = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslAnteprima = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripEditStr = New System.Windows.Forms.ToolStrip()
        Me.tsbAnnulla = New System.Windows.Forms.ToolStripButton()
        Me.tsbSalva = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrima = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrecedente = New System.Windows.Forms.ToolStripButton()
        Me.tsbSuccessiva = New System.Windows.Forms.ToolStripButton()
        Me.tsbUltima = New System.Windows.Forms.ToolStripButton()
        Me.ssbTastiera = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PanelStringhe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStringhe.SuspendLayout()
        CType(Me.SplitContainerEditStringhe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerEditStringhe.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerEditStringhe.Panel1.SuspendLayout()
        CType(Me.SplitContainerEditStringhe.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerEditStringhe.Panel2.SuspendLayout()
        Me.SplitContainerEditStringhe.SuspendLayout()
        CType(Me.dgvStringhe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnteprima, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripModifiche.SuspendLayout()
        Me.ToolStripEditStr.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelStringhe
        '
        Me.PanelStringhe.Controls.Add(Me.btnTastCirillico)
        Me.PanelStringhe.Controls.Add(Me.SplitContainerEditStringhe)
        Me.PanelStringhe.Controls.Add(Me.lblCaratteriSpeciali)
        Me.PanelStringhe.Controls.Add(Me.picAnteprima)
        Me.PanelStringhe.Controls.Add(Me.ToolStripModifiche)
        Me.PanelStringhe.Controls.Add(Me.ToolStripEditStr)
        Me.PanelStringhe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelStringhe.Location = New System.Drawing.Point(0, 0)
        Me.PanelStringhe.Name = "PanelStringhe"
        Me.PanelStringhe.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelStringhe.Size = New System.Drawing.Size(892, 350)
        Me.PanelStringhe.TabIndex = 0
        '
        'btnTastCirillico
        '
        Me.btnTastCirillico.Location = New System.Drawing.Point(715, 3)
        Me.btnTastCirillico.Name = "btnTastCirillico"
        Me.btnTastCirillico.Size = New System.Drawing.Size(62, 44)
        Me.btnTastCirillico.TabIndex = 14
        Me.btnTastCirillico.Values.Image = CType(resources.GetObject("btnTastCirillico.Values.Image"), System.Drawing.Image)
        Me.btnTastCirillico.Values.Text = ""
        '
        'SplitContainerEditStringhe
        '
        Me.SplitContainerEditStringhe.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerEditStringhe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerEditStringhe.Location = New System.Drawing.Point(0, 50)
        Me.SplitContainerEditStringhe.Name = "SplitContainerEditStringhe"
        '
        'SplitContainerEditStringhe.Panel1
        '
        Me.SplitContainerEditStringhe.Panel1.Controls.Add(Me.dgvStringhe)
        Me.SplitContainerEditStringhe.Panel1MinSize = 250
        '
        'SplitContainerEditStringhe.Panel2
        '
        Me.SplitContainerEditStringhe.Panel2.Controls.Add(Me.lwCaratteriSpeciali)
        Me.SplitContainerEditStringhe.Panel2MinSize = 165
        Me.SplitContainerEditStringhe.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.SplitContainerEditStringhe.Size = New System.Drawing.Size(892, 261)
        Me.SplitContainerEditStringhe.SplitterDistance = 710
        Me.SplitContainerEditStringhe.TabIndex = 150
        '
        'dgvStringhe
        '
        Me.dgvStringhe.AllowUserToAddRows = False
        Me.dgvStringhe.AllowUserToDeleteRows = False
        Me.dgvStringhe.AllowUserToResizeColumns = False
        Me.dgvStringhe.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvStringhe.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvStringhe.ColumnHeadersHeight = 40
        Me.dgvStringhe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdStr})
        Me.dgvStringhe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStringhe.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvStringhe.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvStringhe.HideOuterBorders = True
        Me.dgvStringhe.Location = New System.Drawing.Point(0, 0)
        Me.dgvStringhe.Name = "dgvStringhe"
        Me.dgvStringhe.RowHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvStringhe.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvStringhe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvStringhe.Size = New System.Drawing.Size(710, 261)
        Me.dgvStringhe.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvStringhe.StateCommon.DataCell.Border.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.dgvStringhe.StateCommon.DataCell.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.dgvStringhe.TabIndex = 1
        '
        'ColIdStr
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIdStr.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColIdStr.HeaderText = "Id Str."
        Me.ColIdStr.Name = "ColIdStr"
        Me.ColIdStr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColIdStr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColIdStr.Width = 50
        '
        'lwCaratteriSpeciali
        '
        Me.lwCaratteriSpeciali.BackColor = System.Drawing.Color.White
        Me.lwCaratteriSpeciali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lwCaratteriSpeciali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lwCaratteriSpeciali.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lwCaratteriSpeciali.ForeColor = System.Drawing.Color.Black
        Me.lwCaratteriSpeciali.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lwCaratteriSpeciali.Location = New System.Drawing.Point(0, 0)
        Me.lwCaratteriSpeciali.MultiSelect = False
        Me.lwCaratteriSpeciali.Name = "lwCaratteriSpeciali"
        Me.lwCaratteriSpeciali.Size = New System.Drawing.Size(177, 261)
        Me.lwCaratteriSpeciali.TabIndex = 2
        Me.lwCaratteriSpeciali.UseCompatibleStateImageBehavior = False
        '
        'lblCaratteriSpeciali
        '
        Me.lblCaratteriSpeciali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCaratteriSpeciali.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblCaratteriSpeciali.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCaratteriSpeciali.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaratteriSpeciali.ForeColor = System.Drawing.Color.Black
        Me.lblCaratteriSpeciali.Image = CType(resources.GetObject("lblCaratteriSpeciali.Image"), System.Drawing.Image)
        Me.lblCaratteriSpeciali.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaratteriSpeciali.Location = New System.Drawing.Point(783, 0)
        Me.lblCaratteriSpeciali.Name = "lblCaratteriSpeciali"
        Me.lblCaratteriSpeciali.Size = New System.Drawing.Size(106, 50)
        Me.lblCaratteriSpeciali.TabIndex = 149
        Me.lblCaratteriSpeciali.Text = "Caratteri Speciali"
        Me.lblCaratteriSpeciali.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picAnteprima
        '
        Me.picAnteprima.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnteprima.BackColor = System.Drawing.Color.LemonChiffon
        Me.picAnteprima.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAnteprima.Location = New System.Drawing.Point(582, 319)
        Me.picAnteprima.Name = "picAnteprima"
        Me.picAnteprima.Size = New System.Drawing.Size(298, 24)
        Me.picAnteprima.TabIndex = 148
        Me.picAnteprima.TabStop = False
        '
        'ToolStripModifiche
        '
        Me.ToolStripModifiche.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripModifiche.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripModifiche.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripModifiche.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripModifiche.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbTaglia, Me.tsbCopia, Me.tsbIncolla, Me.ToolStripSeparator3, Me.tslAnteprima})
        Me.ToolStripModifiche.Location = New System.Drawing.Point(0, 311)
        Me.ToolStripModifiche.Name = "ToolStripModifiche"
        Me.ToolStripModifiche.Size = New System.Drawing.Size(892, 39)
        Me.ToolStripModifiche.TabIndex = 3
        Me.ToolStripModifiche.Text = "ToolStrip1"
        '
        'tsbTaglia
        '
        Me.tsbTaglia.Image = CType(resources.GetObject("tsbTaglia.Image"), System.Drawing.Image)
        Me.tsbTaglia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaglia.Name = "tsbTaglia"
        Me.tsbTaglia.Size = New System.Drawing.Size(132, 36)
        Me.tsbTaglia.Text = "Taglia [CTRL + X]"
        '
        'tsbCopia
        '
        Me.tsbCopia.Image = CType(resources.GetObject("tsbCopia.Image"), System.Drawing.Image)
        Me.tsbCopia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopia.Name = "tsbCopia"
        Me.tsbCopia.Size = New System.Drawing.Size(137, 36)
        Me.tsbCopia.Text = "Copia  [CTRL + C]"
        '
        'tsbIncolla
        '
        Me.tsbIncolla.Image = CType(resources.GetObject("tsbIncolla.Image"), System.Drawing.Image)
        Me.tsbIncolla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbIncolla.Name = "tsbIncolla"
        Me.tsbIncolla.Size = New System.Drawing.Size(140, 36)
        Me.tsbIncolla.Text = "Incolla  [CTRL + V]"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'tslAnteprima
        '
        Me.tslAnteprima.Image = CType(resources.GetObject("tslAnteprima.Image"), System.Drawing.Image)
        Me.tslAnteprima.Name = "tslAnteprima"
        Me.tslAnteprima.Size = New System.Drawing.Size(104, 36)
        Me.tslAnteprima.Text = "Anteprima : "
        '
        'ToolStripEditStr
        '
        Me.ToolStripEditStr.AutoSize = False
        Me.ToolStripEditStr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripEditStr.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEditStr.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripEditStr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAnnulla, Me.tsbSalva, Me.ToolStripSeparator1, Me.tsbPrima, Me.tsbPrecedente, Me.tsbSuccessiva, Me.tsbUltima, Me.ssbTastiera})
        Me.ToolStripEditStr.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEditStr.Name = "ToolStripEditStr"
        Me.ToolStripEditStr.Size = New System.Drawing.Size(892, 50)
        Me.ToolStripEditStr.TabIndex = 0
        Me.ToolStripEditStr.Text = "ToolStrip1"
        '
        'tsbAnnulla
        '
        Me.tsbAnnulla.AutoSize = False
        Me.tsbAnnulla.Image = CType(resources.GetObject("tsbAnnulla.Image"), System.Drawing.Image)
        Me.tsbAnnulla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAnnulla.Name = "tsbAnnulla"
        Me.tsbAnnulla.Size = New System.Drawing.Size(80, 48)
        Me.tsbAnnulla.Text = "Annulla [ESC]"
        Me.tsbAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbSalva
        '
        Me.tsbSalva.AutoSize = False
        Me.tsbSalva.Image = CType(resources.GetObject("tsbSalva.Image"), System.Drawing.Image)
        Me.tsbSalva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalva.Name = "tsbSalva"
        Me.tsbSalva.Size = New System.Drawing.Size(100, 48)
        Me.tsbSalva.Text = "Applica [ENTER]"
        Me.tsbSalva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 50)
        '
        'tsbPrima
        '
        Me.tsbPrima.AutoSize = False
        Me.tsbPrima.Image = CType(resources.GetObject("tsbPrima.Image"), System.Drawing.Image)
        Me.tsbPrima.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrima.Name = "tsbPrima"
        Me.tsbPrima.Size = New System.Drawing.Size(80, 48)
        Me.tsbPrima.Text = "Prima [F5]"
        Me.tsbPrima.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbPrecedente
        '
        Me.tsbPrecedente.AutoSize = False
        Me.tsbPrecedente.Image = CType(resources.GetObject("tsbPrecedente.Image"), System.Drawing.Image)
        Me.tsbPrecedente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrecedente.Name = "tsbPrecedente"
        Me.tsbPrecedente.Size = New System.Drawing.Size(100, 48)
        Me.tsbPrecedente.Text = "Precedente  [UP]"
        Me.tsbPrecedente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbSuccessiva
        '
        Me.tsbSuccessiva.AutoSize = False
        Me.tsbSuccessiva.Image = CType(resources.GetObject("tsbSuccessiva.Image"), System.Drawing.Image)
        Me.tsbSuccessiva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSuccessiva.Name = "tsbSuccessiva"
        Me.tsbSuccessiva.Size = New System.Drawing.Size(110, 48)
        Me.tsbSuccessiva.Text = "Successiva [DOWN]"
        Me.tsbSuccessiva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbUltima
        '
        Me.tsbUltima.AutoSize = False
        Me.tsbUltima.Image = CType(resources.GetObject("tsbUltima.Image"), System.Drawing.Image)
        Me.tsbUltima.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUltima.Name = "tsbUltima"
        Me.tsbUltima.Size = New System.Drawing.Size(80, 48)
        Me.tsbUltima.Text = "Ultima  [F6]"
        Me.tsbUltima.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ssbTastiera
        '
        Me.ssbTastiera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ssbTastiera.Items.AddRange(New Object() {"Tastiera : Standard [F1]", "Tastiera : Cirillico [F2]"})
        Me.ssbTastiera.Name = "ssbTastiera"
        Me.ssbTastiera.Size = New System.Drawing.Size(150, 50)
        Me.ssbTastiera.Visible = False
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
        'frmEditorStringhe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 350)
        Me.Controls.Add(Me.PanelStringhe)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(854, 388)
        Me.Name = "frmEditorStringhe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editor Stringhe"
        CType(Me.PanelStringhe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStringhe.ResumeLayout(False)
        Me.PanelStringhe.PerformLayout()
        CType(Me.SplitContainerEditStringhe.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerEditStringhe.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerEditStringhe.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerEditStringhe.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerEditStringhe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerEditStringhe.ResumeLayout(False)
        CType(Me.dgvStringhe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnteprima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripModifiche.ResumeLayout(False)
        Me.ToolStripModifiche.PerformLayout()
        Me.ToolStripEditStr.ResumeLayout(False)
        Me.ToolStripEditStr.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelStringhe As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ToolStripEditStr As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAnnulla As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrima As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrecedente As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSuccessiva As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUltima As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripModifiche As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbTaglia As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopia As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbIncolla As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslAnteprima As System.Windows.Forms.ToolStripLabel
    Friend WithEvents picAnteprima As System.Windows.Forms.PictureBox
    Friend WithEvents lwCaratteriSpeciali As System.Windows.Forms.ListView
    Friend WithEvents dgvStringhe As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ColIdStr As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Private WithEvents lblCaratteriSpeciali As System.Windows.Forms.Label
    Friend WithEvents SplitContainerEditStringhe As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents ssbTastiera As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnTastCirillico As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
