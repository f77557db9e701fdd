<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabelleMOVT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabelleMOVT))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelTabMOVT = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picFreccia = New System.Windows.Forms.PictureBox()
        Me.dgvValori = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColValore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTabelle = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColNomiTabelle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblValori = New System.Windows.Forms.Label()
        Me.lblTabella = New System.Windows.Forms.Label()
        Me.btnDelValue = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddValue = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnInsValue = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDelTable = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddTable = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelTabMOVT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTabMOVT.SuspendLayout()
        CType(Me.picFreccia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvValori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTabMOVT
        '
        Me.PanelTabMOVT.Controls.Add(Me.lblHelp)
        Me.PanelTabMOVT.Controls.Add(Me.btnAnnulla)
        Me.PanelTabMOVT.Controls.Add(Me.btnOK)
        Me.PanelTabMOVT.Controls.Add(Me.picFreccia)
        Me.PanelTabMOVT.Controls.Add(Me.dgvValori)
        Me.PanelTabMOVT.Controls.Add(Me.dgvTabelle)
        Me.PanelTabMOVT.Controls.Add(Me.lblValori)
        Me.PanelTabMOVT.Controls.Add(Me.lblTabella)
        Me.PanelTabMOVT.Controls.Add(Me.btnDelValue)
        Me.PanelTabMOVT.Controls.Add(Me.btnAddValue)
        Me.PanelTabMOVT.Controls.Add(Me.btnInsValue)
        Me.PanelTabMOVT.Controls.Add(Me.btnDelTable)
        Me.PanelTabMOVT.Controls.Add(Me.btnAddTable)
        Me.PanelTabMOVT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTabMOVT.Location = New System.Drawing.Point(0, 0)
        Me.PanelTabMOVT.Name = "PanelTabMOVT"
        Me.PanelTabMOVT.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundList
        Me.PanelTabMOVT.Size = New System.Drawing.Size(682, 328)
        Me.PanelTabMOVT.TabIndex = 0
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.FloralWhite
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Black
        Me.lblHelp.Image = CType(resources.GetObject("lblHelp.Image"), System.Drawing.Image)
        Me.lblHelp.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHelp.Location = New System.Drawing.Point(12, 274)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(355, 45)
        Me.lblHelp.TabIndex = 11
        Me.lblHelp.Text = "Imposta delle Tabelle di valori che vengono utilizzate nel programma per il PLC tr" & _
            "amite l' istruzioni MOVT !"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(531, 274)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(139, 45)
        Me.btnAnnulla.TabIndex = 10
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(386, 274)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(139, 45)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "Salva ed Esci"
        '
        'picFreccia
        '
        Me.picFreccia.BackColor = System.Drawing.Color.Transparent
        Me.picFreccia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picFreccia.Image = CType(resources.GetObject("picFreccia.Image"), System.Drawing.Image)
        Me.picFreccia.Location = New System.Drawing.Point(315, 58)
        Me.picFreccia.Name = "picFreccia"
        Me.picFreccia.Size = New System.Drawing.Size(52, 40)
        Me.picFreccia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFreccia.TabIndex = 60
        Me.picFreccia.TabStop = False
        '
        'dgvValori
        '
        Me.dgvValori.AllowUserToAddRows = False
        Me.dgvValori.AllowUserToDeleteRows = False
        Me.dgvValori.AllowUserToResizeColumns = False
        Me.dgvValori.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvValori.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvValori.ColumnHeadersHeight = 30
        Me.dgvValori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvValori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId, Me.ColValore})
        Me.dgvValori.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvValori.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvValori.Location = New System.Drawing.Point(373, 58)
        Me.dgvValori.MultiSelect = False
        Me.dgvValori.Name = "dgvValori"
        Me.dgvValori.RowHeadersVisible = False
        Me.dgvValori.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvValori.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvValori.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvValori.RowTemplate.DefaultCellStyle.Format = "N0"
        Me.dgvValori.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.dgvValori.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvValori.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvValori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvValori.Size = New System.Drawing.Size(178, 210)
        Me.dgvValori.TabIndex = 5
        '
        'ColId
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.ColId.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColId.HeaderText = "Id"
        Me.ColId.MaxInputLength = 5
        Me.ColId.Name = "ColId"
        Me.ColId.ReadOnly = True
        Me.ColId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColId.Width = 50
        '
        'ColValore
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.ColValore.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColValore.HeaderText = "Valore"
        Me.ColValore.MaxInputLength = 5
        Me.ColValore.Name = "ColValore"
        Me.ColValore.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColValore.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgvTabelle
        '
        Me.dgvTabelle.AllowUserToAddRows = False
        Me.dgvTabelle.AllowUserToDeleteRows = False
        Me.dgvTabelle.AllowUserToResizeColumns = False
        Me.dgvTabelle.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgvTabelle.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvTabelle.ColumnHeadersHeight = 30
        Me.dgvTabelle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTabelle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNomiTabelle})
        Me.dgvTabelle.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvTabelle.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvTabelle.Location = New System.Drawing.Point(131, 57)
        Me.dgvTabelle.MultiSelect = False
        Me.dgvTabelle.Name = "dgvTabelle"
        Me.dgvTabelle.RowHeadersVisible = False
        Me.dgvTabelle.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvTabelle.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvTabelle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTabelle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTabelle.Size = New System.Drawing.Size(178, 210)
        Me.dgvTabelle.TabIndex = 4
        '
        'ColNomiTabelle
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColNomiTabelle.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColNomiTabelle.HeaderText = "Nomi Tabelle"
        Me.ColNomiTabelle.MaxInputLength = 12
        Me.ColNomiTabelle.Name = "ColNomiTabelle"
        Me.ColNomiTabelle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColNomiTabelle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColNomiTabelle.Width = 150
        '
        'lblValori
        '
        Me.lblValori.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblValori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValori.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValori.ForeColor = System.Drawing.Color.Black
        Me.lblValori.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblValori.Location = New System.Drawing.Point(373, 9)
        Me.lblValori.Name = "lblValori"
        Me.lblValori.Size = New System.Drawing.Size(297, 45)
        Me.lblValori.TabIndex = 1
        Me.lblValori.Text = "Imposta Valori Tabella"
        Me.lblValori.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTabella
        '
        Me.lblTabella.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTabella.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTabella.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabella.ForeColor = System.Drawing.Color.Black
        Me.lblTabella.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTabella.Location = New System.Drawing.Point(12, 9)
        Me.lblTabella.Name = "lblTabella"
        Me.lblTabella.Size = New System.Drawing.Size(297, 45)
        Me.lblTabella.TabIndex = 0
        Me.lblTabella.Text = "Seleziona Tabella"
        Me.lblTabella.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDelValue
        '
        Me.btnDelValue.Location = New System.Drawing.Point(557, 201)
        Me.btnDelValue.Name = "btnDelValue"
        Me.btnDelValue.Size = New System.Drawing.Size(113, 66)
        Me.btnDelValue.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDelValue.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnDelValue.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnDelValue.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDelValue.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDelValue.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDelValue.TabIndex = 8
        Me.btnDelValue.Values.Image = CType(resources.GetObject("btnDelValue.Values.Image"), System.Drawing.Image)
        Me.btnDelValue.Values.Text = "Cancella Valore"
        '
        'btnAddValue
        '
        Me.btnAddValue.Location = New System.Drawing.Point(557, 129)
        Me.btnAddValue.Name = "btnAddValue"
        Me.btnAddValue.Size = New System.Drawing.Size(113, 66)
        Me.btnAddValue.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddValue.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAddValue.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddValue.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAddValue.TabIndex = 7
        Me.btnAddValue.Values.Image = CType(resources.GetObject("btnAddValue.Values.Image"), System.Drawing.Image)
        Me.btnAddValue.Values.Text = "Aggiungi Valore"
        '
        'btnInsValue
        '
        Me.btnInsValue.Location = New System.Drawing.Point(557, 57)
        Me.btnInsValue.Name = "btnInsValue"
        Me.btnInsValue.Size = New System.Drawing.Size(113, 66)
        Me.btnInsValue.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnInsValue.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnInsValue.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnInsValue.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnInsValue.TabIndex = 6
        Me.btnInsValue.Values.Image = CType(resources.GetObject("btnInsValue.Values.Image"), System.Drawing.Image)
        Me.btnInsValue.Values.Text = "Inserisci Valore"
        '
        'btnDelTable
        '
        Me.btnDelTable.Location = New System.Drawing.Point(12, 129)
        Me.btnDelTable.Name = "btnDelTable"
        Me.btnDelTable.Size = New System.Drawing.Size(113, 66)
        Me.btnDelTable.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDelTable.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnDelTable.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDelTable.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDelTable.TabIndex = 3
        Me.btnDelTable.Values.Image = CType(resources.GetObject("btnDelTable.Values.Image"), System.Drawing.Image)
        Me.btnDelTable.Values.Text = "Cancella Tabella"
        '
        'btnAddTable
        '
        Me.btnAddTable.Location = New System.Drawing.Point(12, 57)
        Me.btnAddTable.Name = "btnAddTable"
        Me.btnAddTable.Size = New System.Drawing.Size(113, 66)
        Me.btnAddTable.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddTable.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAddTable.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddTable.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAddTable.TabIndex = 2
        Me.btnAddTable.Values.Image = CType(resources.GetObject("btnAddTable.Values.Image"), System.Drawing.Image)
        Me.btnAddTable.Values.Text = "Aggiungi Tabella"
        '
        'frmTabelleMOVT
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(682, 328)
        Me.Controls.Add(Me.PanelTabMOVT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTabelleMOVT"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Tabelle MOVT"
        CType(Me.PanelTabMOVT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTabMOVT.ResumeLayout(False)
        CType(Me.picFreccia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvValori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTabMOVT As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAddTable As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDelTable As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDelValue As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddValue As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnInsValue As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblValori As System.Windows.Forms.Label
    Private WithEvents lblTabella As System.Windows.Forms.Label
    Friend WithEvents dgvTabelle As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents dgvValori As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents picFreccia As System.Windows.Forms.PictureBox
    Friend WithEvents ColNomiTabelle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColValore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblHelp As System.Windows.Forms.Label
End Class
