<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmConfiguraEspansioni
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguraEspansioni))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelEspansioni = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.gbExtraInputs = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.chkDisplay = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkLettoreEsterno = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkLettoreInterno = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.dgvConfigEspansioni = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.ColNumExpa = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
        Me.ColTipoExpa = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ColEnaExpa = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ColIndNodo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColDataAnalog = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PanelEspansioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEspansioni.SuspendLayout()
        CType(Me.gbExtraInputs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbExtraInputs.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbExtraInputs.Panel.SuspendLayout()
        Me.gbExtraInputs.SuspendLayout()
        CType(Me.dgvConfigEspansioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEspansioni
        '
        Me.PanelEspansioni.Controls.Add(Me.gbExtraInputs)
        Me.PanelEspansioni.Controls.Add(Me.btnAnnulla)
        Me.PanelEspansioni.Controls.Add(Me.btnOK)
        Me.PanelEspansioni.Controls.Add(Me.dgvConfigEspansioni)
        Me.PanelEspansioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEspansioni.Location = New System.Drawing.Point(0, 0)
        Me.PanelEspansioni.Name = "PanelEspansioni"
        Me.PanelEspansioni.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelEspansioni.Size = New System.Drawing.Size(626, 317)
        Me.PanelEspansioni.TabIndex = 0
        '
        'gbExtraInputs
        '
        Me.gbExtraInputs.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.gbExtraInputs.Location = New System.Drawing.Point(12, 184)
        Me.gbExtraInputs.Name = "gbExtraInputs"
        '
        'gbExtraInputs.Panel
        '
        Me.gbExtraInputs.Panel.Controls.Add(Me.chkDisplay)
        Me.gbExtraInputs.Panel.Controls.Add(Me.chkLettoreEsterno)
        Me.gbExtraInputs.Panel.Controls.Add(Me.chkLettoreInterno)
        Me.gbExtraInputs.Size = New System.Drawing.Size(401, 121)
        Me.gbExtraInputs.TabIndex = 1
        Me.gbExtraInputs.Text = "Ingressi Extra"
        Me.gbExtraInputs.Values.Heading = "Ingressi Extra"
        '
        'chkDisplay
        '
        Me.chkDisplay.AutoSize = False
        Me.chkDisplay.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkDisplay.Location = New System.Drawing.Point(3, 13)
        Me.chkDisplay.Name = "chkDisplay"
        Me.chkDisplay.Size = New System.Drawing.Size(384, 20)
        Me.chkDisplay.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.chkDisplay.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkDisplay.TabIndex = 0
        Me.chkDisplay.Text = "Display : locazione fissa 29d (1D h) definizione fissa 06 h"
        Me.chkDisplay.Values.Text = "Display : locazione fissa 29d (1D h) definizione fissa 06 h"
        '
        'chkLettoreEsterno
        '
        Me.chkLettoreEsterno.AutoSize = False
        Me.chkLettoreEsterno.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkLettoreEsterno.Location = New System.Drawing.Point(3, 65)
        Me.chkLettoreEsterno.Name = "chkLettoreEsterno"
        Me.chkLettoreEsterno.Size = New System.Drawing.Size(384, 20)
        Me.chkLettoreEsterno.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.chkLettoreEsterno.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkLettoreEsterno.TabIndex = 2
        Me.chkLettoreEsterno.Text = "Lettore Esterno : locazione fissa 31d (1F h) definizione fissa 05 h"
        Me.chkLettoreEsterno.Values.Text = "Lettore Esterno : locazione fissa 31d (1F h) definizione fissa 05 h"
        '
        'chkLettoreInterno
        '
        Me.chkLettoreInterno.AutoSize = False
        Me.chkLettoreInterno.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkLettoreInterno.Location = New System.Drawing.Point(3, 39)
        Me.chkLettoreInterno.Name = "chkLettoreInterno"
        Me.chkLettoreInterno.Size = New System.Drawing.Size(384, 20)
        Me.chkLettoreInterno.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.chkLettoreInterno.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkLettoreInterno.TabIndex = 1
        Me.chkLettoreInterno.Text = "Lettore Interno : locazione fissa 30d (1E h) definizione fissa 04 h"
        Me.chkLettoreInterno.Values.Text = "Lettore Interno : locazione fissa 30d (1E h) definizione fissa 04 h"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(520, 261)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(420, 261)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'dgvConfigEspansioni
        '
        Me.dgvConfigEspansioni.AllowUserToAddRows = False
        Me.dgvConfigEspansioni.AllowUserToDeleteRows = False
        Me.dgvConfigEspansioni.AllowUserToResizeColumns = False
        Me.dgvConfigEspansioni.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvConfigEspansioni.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvConfigEspansioni.ColumnHeadersHeight = 40
        Me.dgvConfigEspansioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvConfigEspansioni.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNumExpa, Me.ColTipoExpa, Me.ColEnaExpa, Me.ColIndNodo, Me.ColDataAnalog})
        Me.dgvConfigEspansioni.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvConfigEspansioni.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvConfigEspansioni.Location = New System.Drawing.Point(12, 3)
        Me.dgvConfigEspansioni.MultiSelect = False
        Me.dgvConfigEspansioni.Name = "dgvConfigEspansioni"
        Me.dgvConfigEspansioni.RowHeadersVisible = False
        Me.dgvConfigEspansioni.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvConfigEspansioni.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvConfigEspansioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvConfigEspansioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvConfigEspansioni.Size = New System.Drawing.Size(602, 175)
        Me.dgvConfigEspansioni.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvConfigEspansioni.StateCommon.DataCell.Border.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.dgvConfigEspansioni.StateCommon.DataCell.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.dgvConfigEspansioni.TabIndex = 0
        '
        'ColNumExpa
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColNumExpa.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColNumExpa.Frozen = True
        Me.ColNumExpa.HeaderText = "Id Esp."
        Me.ColNumExpa.MaxInputLength = 5
        Me.ColNumExpa.Name = "ColNumExpa"
        Me.ColNumExpa.ReadOnly = True
        Me.ColNumExpa.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColNumExpa.Width = 50
        '
        'ColTipoExpa
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColTipoExpa.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColTipoExpa.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ColTipoExpa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColTipoExpa.Frozen = True
        Me.ColTipoExpa.HeaderText = "Tipo di Espansione"
        Me.ColTipoExpa.Name = "ColTipoExpa"
        Me.ColTipoExpa.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColTipoExpa.Width = 140
        '
        'ColEnaExpa
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColEnaExpa.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColEnaExpa.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ColEnaExpa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColEnaExpa.Frozen = True
        Me.ColEnaExpa.HeaderText = "Abilitazione"
        Me.ColEnaExpa.Name = "ColEnaExpa"
        Me.ColEnaExpa.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColEnaExpa.Width = 80
        '
        'ColIndNodo
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIndNodo.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColIndNodo.HeaderText = "Indirizzo di Nodo"
        Me.ColIndNodo.MaxInputLength = 4
        Me.ColIndNodo.Name = "ColIndNodo"
        Me.ColIndNodo.ReadOnly = True
        Me.ColIndNodo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColIndNodo.Width = 120
        '
        'ColDataAnalog
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColDataAnalog.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColDataAnalog.HeaderText = "Data Ini. Var Analog."
        Me.ColDataAnalog.MaxInputLength = 5
        Me.ColDataAnalog.Name = "ColDataAnalog"
        Me.ColDataAnalog.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColDataAnalog.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColDataAnalog.Width = 150
        '
        'frmConfiguraEspansioni
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(626, 317)
        Me.Controls.Add(Me.PanelEspansioni)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfiguraEspansioni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configura Espansioni"
        CType(Me.PanelEspansioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEspansioni.ResumeLayout(False)
        CType(Me.gbExtraInputs.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbExtraInputs.Panel.ResumeLayout(False)
        CType(Me.gbExtraInputs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbExtraInputs.ResumeLayout(False)
        CType(Me.dgvConfigEspansioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEspansioni As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents dgvConfigEspansioni As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents chkLettoreEsterno As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkLettoreInterno As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkDisplay As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents gbExtraInputs As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents ColNumExpa As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents ColTipoExpa As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColEnaExpa As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColIndNodo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDataAnalog As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
