<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaColore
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaColore))
        Me.PanelColori = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnMoreColors = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgvColoriSmall = New System.Windows.Forms.DataGridView()
        Me.lblColorSelect = New System.Windows.Forms.Label()
        Me.lblAnteprima = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgvColori = New System.Windows.Forms.DataGridView()
        Me.txtNomeSimb_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIndirizzo_0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIndirizzo_1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIndirizzo_2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtNomeSimb_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtCommento_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIndirizzo_3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.PanelColori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelColori.SuspendLayout()
        CType(Me.dgvColoriSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvColori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelColori
        '
        Me.PanelColori.Controls.Add(Me.btnMoreColors)
        Me.PanelColori.Controls.Add(Me.dgvColoriSmall)
        Me.PanelColori.Controls.Add(Me.lblColorSelect)
        Me.PanelColori.Controls.Add(Me.lblAnteprima)
        Me.PanelColori.Controls.Add(Me.btnAnnulla)
        Me.PanelColori.Controls.Add(Me.btnOK)
        Me.PanelColori.Controls.Add(Me.dgvColori)
        Me.PanelColori.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelColori.Location = New System.Drawing.Point(0, 0)
        Me.PanelColori.Name = "PanelColori"
        Me.PanelColori.Size = New System.Drawing.Size(682, 329)
        Me.PanelColori.TabIndex = 0
        '
        'btnMoreColors
        '
        Me.btnMoreColors.Location = New System.Drawing.Point(12, 268)
        Me.btnMoreColors.Name = "btnMoreColors"
        Me.btnMoreColors.Size = New System.Drawing.Size(114, 44)
        Me.btnMoreColors.TabIndex = 3
        Me.btnMoreColors.Values.Image = CType(resources.GetObject("btnMoreColors.Values.Image"), System.Drawing.Image)
        Me.btnMoreColors.Values.Text = "Colori Base [F1]"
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
        Me.dgvColoriSmall.Location = New System.Drawing.Point(11, 12)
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
        Me.dgvColoriSmall.TabIndex = 0
        Me.dgvColoriSmall.Visible = False
        '
        'lblColorSelect
        '
        Me.lblColorSelect.Location = New System.Drawing.Point(556, 72)
        Me.lblColorSelect.Name = "lblColorSelect"
        Me.lblColorSelect.Size = New System.Drawing.Size(114, 104)
        Me.lblColorSelect.TabIndex = 2
        '
        'lblAnteprima
        '
        Me.lblAnteprima.BackColor = System.Drawing.Color.PapayaWhip
        Me.lblAnteprima.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnteprima.ForeColor = System.Drawing.Color.Black
        Me.lblAnteprima.Image = CType(resources.GetObject("lblAnteprima.Image"), System.Drawing.Image)
        Me.lblAnteprima.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAnteprima.Location = New System.Drawing.Point(557, 12)
        Me.lblAnteprima.Name = "lblAnteprima"
        Me.lblAnteprima.Size = New System.Drawing.Size(113, 49)
        Me.lblAnteprima.TabIndex = 1
        Me.lblAnteprima.Text = "Colore : 0x00"
        Me.lblAnteprima.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(576, 268)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 5
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(476, 268)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK [F2]"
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
        Me.dgvColori.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvColori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvColori.Size = New System.Drawing.Size(539, 250)
        Me.dgvColori.TabIndex = 0
        '
        'txtNomeSimb_0
        '
        Me.txtNomeSimb_0.Location = New System.Drawing.Point(0, 0)
        Me.txtNomeSimb_0.MaxLength = 40
        Me.txtNomeSimb_0.Name = "txtNomeSimb_0"
        Me.txtNomeSimb_0.Size = New System.Drawing.Size(117, 20)
        Me.txtNomeSimb_0.TabIndex = 23
        Me.txtNomeSimb_0.Tag = "0"
        Me.txtNomeSimb_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento_0
        '
        Me.txtCommento_0.Location = New System.Drawing.Point(0, 0)
        Me.txtCommento_0.MaxLength = 40
        Me.txtCommento_0.Name = "txtCommento_0"
        Me.txtCommento_0.Size = New System.Drawing.Size(329, 20)
        Me.txtCommento_0.TabIndex = 24
        Me.txtCommento_0.Tag = "0"
        Me.txtCommento_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIndirizzo_0
        '
        Me.txtIndirizzo_0.Location = New System.Drawing.Point(112, 12)
        Me.txtIndirizzo_0.MaxLength = 40
        Me.txtIndirizzo_0.Name = "txtIndirizzo_0"
        Me.txtIndirizzo_0.Size = New System.Drawing.Size(117, 20)
        Me.txtIndirizzo_0.TabIndex = 22
        Me.txtIndirizzo_0.Tag = "0"
        Me.txtIndirizzo_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb_1
        '
        Me.txtNomeSimb_1.Location = New System.Drawing.Point(566, 42)
        Me.txtNomeSimb_1.MaxLength = 40
        Me.txtNomeSimb_1.Name = "txtNomeSimb_1"
        Me.txtNomeSimb_1.Size = New System.Drawing.Size(117, 20)
        Me.txtNomeSimb_1.TabIndex = 32
        Me.txtNomeSimb_1.Tag = "1"
        Me.txtNomeSimb_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento_1
        '
        Me.txtCommento_1.Location = New System.Drawing.Point(566, 72)
        Me.txtCommento_1.MaxLength = 40
        Me.txtCommento_1.Name = "txtCommento_1"
        Me.txtCommento_1.Size = New System.Drawing.Size(329, 20)
        Me.txtCommento_1.TabIndex = 33
        Me.txtCommento_1.Tag = "1"
        Me.txtCommento_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIndirizzo_1
        '
        Me.txtIndirizzo_1.Location = New System.Drawing.Point(566, 12)
        Me.txtIndirizzo_1.MaxLength = 40
        Me.txtIndirizzo_1.Name = "txtIndirizzo_1"
        Me.txtIndirizzo_1.Size = New System.Drawing.Size(117, 20)
        Me.txtIndirizzo_1.TabIndex = 31
        Me.txtIndirizzo_1.Tag = "1"
        Me.txtIndirizzo_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb_2
        '
        Me.txtNomeSimb_2.Location = New System.Drawing.Point(112, 163)
        Me.txtNomeSimb_2.MaxLength = 40
        Me.txtNomeSimb_2.Name = "txtNomeSimb_2"
        Me.txtNomeSimb_2.Size = New System.Drawing.Size(117, 20)
        Me.txtNomeSimb_2.TabIndex = 41
        Me.txtNomeSimb_2.Tag = "2"
        Me.txtNomeSimb_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento_2
        '
        Me.txtCommento_2.Location = New System.Drawing.Point(112, 193)
        Me.txtCommento_2.MaxLength = 40
        Me.txtCommento_2.Name = "txtCommento_2"
        Me.txtCommento_2.Size = New System.Drawing.Size(329, 20)
        Me.txtCommento_2.TabIndex = 42
        Me.txtCommento_2.Tag = "2"
        Me.txtCommento_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIndirizzo_2
        '
        Me.txtIndirizzo_2.Location = New System.Drawing.Point(112, 133)
        Me.txtIndirizzo_2.MaxLength = 40
        Me.txtIndirizzo_2.Name = "txtIndirizzo_2"
        Me.txtIndirizzo_2.Size = New System.Drawing.Size(117, 20)
        Me.txtIndirizzo_2.TabIndex = 40
        Me.txtIndirizzo_2.Tag = "2"
        Me.txtIndirizzo_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeSimb_3
        '
        Me.txtNomeSimb_3.Location = New System.Drawing.Point(566, 163)
        Me.txtNomeSimb_3.MaxLength = 40
        Me.txtNomeSimb_3.Name = "txtNomeSimb_3"
        Me.txtNomeSimb_3.Size = New System.Drawing.Size(117, 20)
        Me.txtNomeSimb_3.TabIndex = 50
        Me.txtNomeSimb_3.Tag = "3"
        Me.txtNomeSimb_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCommento_3
        '
        Me.txtCommento_3.Location = New System.Drawing.Point(566, 193)
        Me.txtCommento_3.MaxLength = 40
        Me.txtCommento_3.Name = "txtCommento_3"
        Me.txtCommento_3.Size = New System.Drawing.Size(329, 20)
        Me.txtCommento_3.TabIndex = 51
        Me.txtCommento_3.Tag = "3"
        Me.txtCommento_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIndirizzo_3
        '
        Me.txtIndirizzo_3.Location = New System.Drawing.Point(566, 133)
        Me.txtIndirizzo_3.MaxLength = 40
        Me.txtIndirizzo_3.Name = "txtIndirizzo_3"
        Me.txtIndirizzo_3.Size = New System.Drawing.Size(117, 20)
        Me.txtIndirizzo_3.TabIndex = 49
        Me.txtIndirizzo_3.Tag = "3"
        Me.txtIndirizzo_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmSceltaColore
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(682, 329)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelColori)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaColore"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Colori"
        CType(Me.PanelColori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelColori.ResumeLayout(False)
        CType(Me.dgvColoriSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvColori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelColori As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtNomeSimb_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIndirizzo_0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIndirizzo_1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIndirizzo_2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtNomeSimb_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtCommento_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIndirizzo_3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents dgvColori As System.Windows.Forms.DataGridView
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblColorSelect As System.Windows.Forms.Label
    Friend WithEvents lblAnteprima As System.Windows.Forms.Label
    Friend WithEvents btnMoreColors As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents dgvColoriSmall As System.Windows.Forms.DataGridView

End Class
