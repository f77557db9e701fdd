<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIstruzioni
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIstruzioni))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelLista = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonSplitContainerIstruzioni = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.lblAvviso = New System.Windows.Forms.Label()
        Me.btnSalva = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxCerca = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblNet = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNet = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.btnCerca = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnChiudi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgvIstruzioni = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColIstruzioni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCommenti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PanelLista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLista.SuspendLayout()
        CType(Me.KryptonSplitContainerIstruzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainerIstruzioni.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainerIstruzioni.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainerIstruzioni.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainerIstruzioni.Panel2.SuspendLayout()
        Me.KryptonSplitContainerIstruzioni.SuspendLayout()
        CType(Me.GroupBoxCerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCerca.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCerca.Panel.SuspendLayout()
        Me.GroupBoxCerca.SuspendLayout()
        CType(Me.cmbNet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvIstruzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelLista
        '
        Me.PanelLista.Controls.Add(Me.KryptonSplitContainerIstruzioni)
        Me.PanelLista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLista.Location = New System.Drawing.Point(0, 0)
        Me.PanelLista.Name = "PanelLista"
        Me.PanelLista.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelLista.Size = New System.Drawing.Size(809, 446)
        Me.PanelLista.TabIndex = 0
        '
        'KryptonSplitContainerIstruzioni
        '
        Me.KryptonSplitContainerIstruzioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainerIstruzioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainerIstruzioni.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainerIstruzioni.IsSplitterFixed = True
        Me.KryptonSplitContainerIstruzioni.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainerIstruzioni.Name = "KryptonSplitContainerIstruzioni"
        '
        'KryptonSplitContainerIstruzioni.Panel1
        '
        Me.KryptonSplitContainerIstruzioni.Panel1.Controls.Add(Me.lblAvviso)
        Me.KryptonSplitContainerIstruzioni.Panel1.Controls.Add(Me.btnSalva)
        Me.KryptonSplitContainerIstruzioni.Panel1.Controls.Add(Me.GroupBoxCerca)
        Me.KryptonSplitContainerIstruzioni.Panel1.Controls.Add(Me.btnChiudi)
        '
        'KryptonSplitContainerIstruzioni.Panel2
        '
        Me.KryptonSplitContainerIstruzioni.Panel2.Controls.Add(Me.dgvIstruzioni)
        Me.KryptonSplitContainerIstruzioni.Size = New System.Drawing.Size(809, 446)
        Me.KryptonSplitContainerIstruzioni.SplitterDistance = 209
        Me.KryptonSplitContainerIstruzioni.TabIndex = 90
        '
        'lblAvviso
        '
        Me.lblAvviso.BackColor = System.Drawing.Color.Transparent
        Me.lblAvviso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAvviso.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvviso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAvviso.Location = New System.Drawing.Point(5, 249)
        Me.lblAvviso.Name = "lblAvviso"
        Me.lblAvviso.Size = New System.Drawing.Size(198, 188)
        Me.lblAvviso.TabIndex = 90
        Me.lblAvviso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(12, 152)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(186, 44)
        Me.btnSalva.TabIndex = 18
        Me.btnSalva.Values.Image = CType(resources.GetObject("btnSalva.Values.Image"), System.Drawing.Image)
        Me.btnSalva.Values.Text = "Salva Lista Istruzioni"
        '
        'GroupBoxCerca
        '
        Me.GroupBoxCerca.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternatePanel
        Me.GroupBoxCerca.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxCerca.Name = "GroupBoxCerca"
        '
        'GroupBoxCerca.Panel
        '
        Me.GroupBoxCerca.Panel.Controls.Add(Me.lblNet)
        Me.GroupBoxCerca.Panel.Controls.Add(Me.cmbNet)
        Me.GroupBoxCerca.Panel.Controls.Add(Me.btnCerca)
        Me.GroupBoxCerca.Size = New System.Drawing.Size(200, 143)
        Me.GroupBoxCerca.TabIndex = 89
        Me.GroupBoxCerca.Text = "Vai al Network ..."
        Me.GroupBoxCerca.Values.Heading = "Vai al Network ..."
        Me.GroupBoxCerca.Values.Image = CType(resources.GetObject("GroupBoxCerca.Values.Image"), System.Drawing.Image)
        '
        'lblNet
        '
        Me.lblNet.AutoSize = False
        Me.lblNet.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lblNet.Location = New System.Drawing.Point(59, 11)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Size = New System.Drawing.Size(79, 21)
        Me.lblNet.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNet.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNet.TabIndex = 113
        Me.lblNet.Values.Text = "Network :"
        '
        'cmbNet
        '
        Me.cmbNet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNet.DropDownWidth = 194
        Me.cmbNet.Location = New System.Drawing.Point(3, 38)
        Me.cmbNet.Name = "cmbNet"
        Me.cmbNet.Size = New System.Drawing.Size(190, 21)
        Me.cmbNet.TabIndex = 21
        '
        'btnCerca
        '
        Me.btnCerca.Location = New System.Drawing.Point(39, 65)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(119, 44)
        Me.btnCerca.TabIndex = 1
        Me.btnCerca.Values.Image = CType(resources.GetObject("btnCerca.Values.Image"), System.Drawing.Image)
        Me.btnCerca.Values.Text = "Cerca"
        '
        'btnChiudi
        '
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(12, 202)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(186, 44)
        Me.btnChiudi.TabIndex = 17
        Me.btnChiudi.Values.Image = CType(resources.GetObject("btnChiudi.Values.Image"), System.Drawing.Image)
        Me.btnChiudi.Values.Text = "Chiudi"
        '
        'dgvIstruzioni
        '
        Me.dgvIstruzioni.AllowUserToAddRows = False
        Me.dgvIstruzioni.AllowUserToDeleteRows = False
        Me.dgvIstruzioni.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dgvIstruzioni.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvIstruzioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvIstruzioni.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIstruzioni, Me.ColCommenti})
        Me.dgvIstruzioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIstruzioni.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvIstruzioni.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvIstruzioni.HideOuterBorders = True
        Me.dgvIstruzioni.Location = New System.Drawing.Point(0, 0)
        Me.dgvIstruzioni.MultiSelect = False
        Me.dgvIstruzioni.Name = "dgvIstruzioni"
        Me.dgvIstruzioni.RowHeadersWidth = 50
        Me.dgvIstruzioni.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvIstruzioni.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvIstruzioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvIstruzioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvIstruzioni.Size = New System.Drawing.Size(595, 446)
        Me.dgvIstruzioni.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvIstruzioni.StateCommon.DataCell.Border.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.dgvIstruzioni.StateCommon.DataCell.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.dgvIstruzioni.TabIndex = 19
        '
        'ColIstruzioni
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColIstruzioni.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColIstruzioni.HeaderText = "Istruzioni"
        Me.ColIstruzioni.MaxInputLength = 20
        Me.ColIstruzioni.Name = "ColIstruzioni"
        Me.ColIstruzioni.ReadOnly = True
        Me.ColIstruzioni.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColIstruzioni.Width = 380
        '
        'ColCommenti
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColCommenti.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColCommenti.HeaderText = "Commenti"
        Me.ColCommenti.MaxInputLength = 60
        Me.ColCommenti.Name = "ColCommenti"
        Me.ColCommenti.ReadOnly = True
        Me.ColCommenti.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColCommenti.Width = 350
        '
        'frmIstruzioni
        '
        Me.AcceptButton = Me.btnSalva
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(809, 446)
        Me.Controls.Add(Me.PanelLista)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(480, 285)
        Me.Name = "frmIstruzioni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista Istruzioni"
        Me.TopMost = True
        CType(Me.PanelLista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLista.ResumeLayout(False)
        CType(Me.KryptonSplitContainerIstruzioni.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerIstruzioni.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainerIstruzioni.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerIstruzioni.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainerIstruzioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerIstruzioni.ResumeLayout(False)
        CType(Me.GroupBoxCerca.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCerca.Panel.ResumeLayout(False)
        CType(Me.GroupBoxCerca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCerca.ResumeLayout(False)
        CType(Me.cmbNet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvIstruzioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelLista As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnSalva As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnChiudi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents dgvIstruzioni As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents cmbNet As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents GroupBoxCerca As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblNet As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnCerca As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonSplitContainerIstruzioni As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents ColIstruzioni As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCommenti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblAvviso As System.Windows.Forms.Label
End Class
