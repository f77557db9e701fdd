<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScelta65536Colori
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScelta65536Colori))
        Me.Panel65535Colori = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.dgvColoriSmall = New System.Windows.Forms.DataGridView()
        Me.dgvColori = New System.Windows.Forms.DataGridView()
        Me.btnMoreColors = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblColorSelect = New System.Windows.Forms.Label()
        Me.lblAnteprima = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.Panel65535Colori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel65535Colori.SuspendLayout()
        CType(Me.dgvColoriSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvColori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel65535Colori
        '
        Me.Panel65535Colori.Controls.Add(Me.dgvColoriSmall)
        Me.Panel65535Colori.Controls.Add(Me.dgvColori)
        Me.Panel65535Colori.Controls.Add(Me.btnMoreColors)
        Me.Panel65535Colori.Controls.Add(Me.lblColorSelect)
        Me.Panel65535Colori.Controls.Add(Me.lblAnteprima)
        Me.Panel65535Colori.Controls.Add(Me.btnAnnulla)
        Me.Panel65535Colori.Controls.Add(Me.btnOK)
        Me.Panel65535Colori.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel65535Colori.Location = New System.Drawing.Point(0, 0)
        Me.Panel65535Colori.Name = "Panel65535Colori"
        Me.Panel65535Colori.Size = New System.Drawing.Size(682, 329)
        Me.Panel65535Colori.TabIndex = 0
        '
        'dgvColoriSmall
        '
        Me.dgvColoriSmall.AllowUserToAddRows = False
        Me.dgvColoriSmall.AllowUserToDeleteRows = False
        Me.dgvColoriSmall.AllowUserToResizeColumns = False
        Me.dgvColoriSmall.AllowUserToResizeRows = False
        Me.dgvColoriSmall.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvColoriSmall.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvColoriSmall.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvColoriSmall.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvColoriSmall.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvColoriSmall.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvColoriSmall.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvColoriSmall.Location = New System.Drawing.Point(12, 12)
        Me.dgvColoriSmall.MultiSelect = False
        Me.dgvColoriSmall.Name = "dgvColoriSmall"
        Me.dgvColoriSmall.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvColoriSmall.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvColoriSmall.RowHeadersVisible = False
        Me.dgvColoriSmall.RowHeadersWidth = 5
        Me.dgvColoriSmall.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvColoriSmall.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvColoriSmall.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvColoriSmall.Size = New System.Drawing.Size(180, 120)
        Me.dgvColoriSmall.TabIndex = 19
        Me.dgvColoriSmall.Visible = False
        '
        'dgvColori
        '
        Me.dgvColori.AllowUserToAddRows = False
        Me.dgvColori.AllowUserToDeleteRows = False
        Me.dgvColori.AllowUserToResizeColumns = False
        Me.dgvColori.AllowUserToResizeRows = False
        Me.dgvColori.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvColori.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvColori.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvColori.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvColori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvColori.ColumnHeadersVisible = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvColori.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvColori.Location = New System.Drawing.Point(12, 12)
        Me.dgvColori.MultiSelect = False
        Me.dgvColori.Name = "dgvColori"
        Me.dgvColori.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvColori.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvColori.RowHeadersVisible = False
        Me.dgvColori.RowHeadersWidth = 5
        Me.dgvColori.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvColori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvColori.Size = New System.Drawing.Size(540, 300)
        Me.dgvColori.TabIndex = 18
        '
        'btnMoreColors
        '
        Me.btnMoreColors.Location = New System.Drawing.Point(556, 112)
        Me.btnMoreColors.Name = "btnMoreColors"
        Me.btnMoreColors.Size = New System.Drawing.Size(114, 44)
        Me.btnMoreColors.TabIndex = 17
        Me.btnMoreColors.Values.Image = CType(resources.GetObject("btnMoreColors.Values.Image"), System.Drawing.Image)
        Me.btnMoreColors.Values.Text = "Colori Base"
        '
        'lblColorSelect
        '
        Me.lblColorSelect.Location = New System.Drawing.Point(556, 208)
        Me.lblColorSelect.Name = "lblColorSelect"
        Me.lblColorSelect.Size = New System.Drawing.Size(114, 104)
        Me.lblColorSelect.TabIndex = 16
        '
        'lblAnteprima
        '
        Me.lblAnteprima.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblAnteprima.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnteprima.Image = CType(resources.GetObject("lblAnteprima.Image"), System.Drawing.Image)
        Me.lblAnteprima.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAnteprima.Location = New System.Drawing.Point(556, 159)
        Me.lblAnteprima.Name = "lblAnteprima"
        Me.lblAnteprima.Size = New System.Drawing.Size(114, 49)
        Me.lblAnteprima.TabIndex = 15
        Me.lblAnteprima.Text = "Colore : 0x00"
        Me.lblAnteprima.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(556, 62)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(114, 44)
        Me.btnAnnulla.TabIndex = 14
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(556, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(114, 44)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmScelta65536Colori
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(682, 329)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel65535Colori)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScelta65536Colori"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Colori"
        CType(Me.Panel65535Colori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel65535Colori.ResumeLayout(False)
        CType(Me.dgvColoriSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvColori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel65535Colori As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnMoreColors As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblColorSelect As System.Windows.Forms.Label
    Friend WithEvents lblAnteprima As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents dgvColoriSmall As System.Windows.Forms.DataGridView
    Friend WithEvents dgvColori As System.Windows.Forms.DataGridView
End Class
