Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'txtTimer0
        '
        Me.txtTimer0.Location = New System.Drawing.Point(358, 28)
        Me.txtTimer0.MaxLength = 40
        Me.txtTimer0.Name = "txtTimer0"
        Me.txtTimer0.Size = New System.Drawing.Size(72, 20)
        Me.txtTimer0.TabIndex = 84
        Me.txtTimer0.Text = "0"
        Me.txtTimer0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumber0
        '
        Me.txtNumber0.Location = New System.Drawing.Point(280, 28)
        Me.txtNumber0.MaxLength = 40
        Me.txtNumber0.Name = "txtNumber0"
        Me.txtNumber0.Size = New System.Drawing.Size(72, 20)
        Me.txtNumber0.TabIndex = 83
        Me.txtNumber0.Text = "0"
        Me.txtNumber0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPlc1Start0
        '
        Me.txtPlc1Start0.Location = New System.Drawing.Point(202, 28)
        Me.txtPlc1Start0.MaxLength = 40
        Me.txtPlc1Start0.Name = "txtPlc1Start0"
        Me.txtPlc1Start0.Size = New System.Drawing.Size(72, 20)
        Me.txtPlc1Start0.TabIndex = 82
        Me.txtPlc1Start0.Text = "0"
        Me.txtPlc1Start0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPlc0Start0
        '
        Me.txtPlc0Start0.Location = New System.Drawing.Point(124, 28)
        Me.txtPlc0Start0.MaxLength = 40
        Me.txtPlc0Start0.Name = "txtPlc0Start0"
        Me.txtPlc0Start0.Size = New System.Drawing.Size(72, 20)
        Me.txtPlc0Start0.TabIndex = 81
        Me.txtPlc0Start0.Text = "0"
        Me.txtPlc0Start0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxVarEsterne
        '
        Me.GroupBoxVarEsterne.Location = New System.Drawing.Point(16, 54)
        Me.GroupBoxVarEsterne.Name = "GroupBoxVarEsterne"
        '
        'GroupBoxVarEsterne.Panel
        '
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.btnInserisciVar)
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.btnCancellaXVar)
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.btnAggiungiXVar)
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.dgvVariabiliEsterne)
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.btnCancellaVar)
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.btnAggiungiVar)
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.gbImpVarExt)
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.gbTimerVersioneD)
        Me.GroupBoxVarEsterne.Panel.Controls.Add(Me.gbTimerCAN)
        Me.GroupBoxVarEsterne.Size = New System.Drawing.Size(824, 378)
        Me.GroupBoxVarEsterne.TabIndex = 1
        Me.GroupBoxVarEsterne.Text = "Variabili Esterne"
        Me.GroupBoxVarEsterne.Values.Heading = "Variabili Esterne"
        Me.GroupBoxVarEsterne.Values.Image = CType(resources.GetObject("GroupBoxVarEsterne.Values.Image"), System.Drawing.Image)
        '
        'btnInserisciVar
        '
        Me.btnInserisciVar.Location = New System.Drawing.Point(342, 240)
        Me.btnInserisciVar.Name = "btnInserisciVar"
        Me.btnInserisciVar.Size = New System.Drawing.Size(139, 27)
        Me.btnInserisciVar.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnInserisciVar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnInserisciVar.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnInserisciVar.TabIndex = 152
        Me.btnInserisciVar.Values.Image = CType(resources.GetObject("btnInserisciVar.Values.Image"), System.Drawing.Image)
        Me.btnInserisciVar.Values.Text = "Inserisci Variabile"
        '
        'btnCancellaXVar
        '
        Me.btnCancellaXVar.Enabled = False
        Me.btnCancellaXVar.Location = New System.Drawing.Point(342, 304)
        Me.btnCancellaXVar.Name = "btnCancellaXVar"
        Me.btnCancellaXVar.Size = New System.Drawing.Size(139, 27)
        Me.btnCancellaXVar.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaXVar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaXVar.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaXVar.TabIndex = 151
        Me.btnCancellaXVar.Values.Image = CType(resources.GetObject("btnCancellaXVar.Values.Image"), System.Drawing.Image)
        Me.btnCancellaXVar.Values.Text = "Cancella X Variabili"
        '
        'btnAggiungiXVar
        '
        Me.btnAggiungiXVar.Location = New System.Drawing.Point(342, 208)
        Me.btnAggiungiXVar.Name = "btnAggiungiXVar"
        Me.btnAggiungiXVar.Size = New System.Drawing.Size(139, 27)
        Me.btnAggiungiXVar.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiXVar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiXVar.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiXVar.TabIndex = 150
        Me.btnAggiungiXVar.Values.Image = CType(resources.GetObject("btnAggiungiXVar.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiXVar.Values.Text = "Aggiungi X Variabili"
        '
        'dgvVariabiliEsterne
        '
        Me.dgvVariabiliEsterne.AllowUserToAddRows = False
        Me.dgvVariabiliEsterne.AllowUserToDeleteRows = False
        Me.dgvVariabiliEsterne.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvVariabiliEsterne.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvVariabiliEsterne.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVariabiliEsterne.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.IdCom, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.dgvVariabiliEsterne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvVariabiliEsterne.Location = New System.Drawing.Point(18, 5)
        Me.dgvVariabiliEsterne.MultiSelect = False
        Me.dgvVariabiliEsterne.Name = "dgvVariabiliEsterne"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvVariabiliEsterne.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvVariabiliEsterne.RowHeadersVisible = False
        Me.dgvVariabiliEsterne.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvVariabiliEsterne.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvVariabiliEsterne.Size = New System.Drawing.Size(463, 155)
        Me.dgvVariabiliEsterne.TabIndex = 149
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id Var"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'IdCom
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Yellow
        Me.IdCom.DefaultCellStyle = DataGridViewCellStyle4
        Me.IdCom.HeaderText = "Id COM"
        Me.IdCom.Name = "IdCom"
        Me.IdCom.ReadOnly = True
        Me.IdCom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IdCom.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nome Variabile"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 20
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 175
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn3.HeaderText = "Seriale"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn4.HeaderText = "Indirizzo"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'btnCancellaVar
        '
        Me.btnCancellaVar.Enabled = False
        Me.btnCancellaVar.Location = New System.Drawing.Point(342, 272)
        Me.btnCancellaVar.Name = "btnCancellaVar"
        Me.btnCancellaVar.Size = New System.Drawing.Size(139, 27)
        Me.btnCancellaVar.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaVar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaVar.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaVar.TabIndex = 118
        Me.btnCancellaVar.Values.Image = CType(resources.GetObject("btnCancellaVar.Values.Image"), System.Drawing.Image)
        Me.btnCancellaVar.Values.Text = "Cancella Variabile"
        '
        'btnAggiungiVar
        '
        Me.btnAggiungiVar.Location = New System.Drawing.Point(342, 176)
        Me.btnAggiungiVar.Name = "btnAggiungiVar"
        Me.btnAggiungiVar.Size = New System.Drawing.Size(139, 27)
        Me.btnAggiungiVar.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiVar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiVar.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiVar.TabIndex = 117
        Me.btnAggiungiVar.Values.Image = CType(resources.GetObject("btnAggiungiVar.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiVar.Values.Text = "Aggiungi Variabile"
        '
        'gbImpVarExt
        '
        Me.gbImpVarExt.Location = New System.Drawing.Point(487, 3)
        Me.gbImpVarExt.Name = "gbImpVarExt"
        '
        'gbImpVarExt.Panel
        '
        Me.gbImpVarExt.Panel.Controls.Add(Me.chkFiltraBitVar)
        Me.gbImpVarExt.Panel.Controls.Add(Me.rbInizializzazione)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblHelpDataRead)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnParVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnPosVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnPDOVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnDimVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnSerVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.cmbSeriale)
        Me.gbImpVarExt.Panel.Controls.Add(Me.rbScritturaINDEX)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnSubIVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnDestVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnOrigVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.btnAddrVarExtConsecutivi)
        Me.gbImpVarExt.Panel.Controls.Add(Me.rbLetturaINDEX)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblNumPDO)
        Me.gbImpVarExt.Panel.Controls.Add(Me.cmbNumPDO)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblPosizione)
        Me.gbImpVarExt.Panel.Controls.Add(Me.rbScritturaContinua)
        Me.gbImpVarExt.Panel.Controls.Add(Me.rbLetturaContinua)
        Me.gbImpVarExt.Panel.Controls.Add(Me.rbNessuna)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblData)
        Me.gbImpVarExt.Panel.Controls.Add(Me.txtDataDestinazione)
        Me.gbImpVarExt.Panel.Controls.Add(Me.cmbDimensione)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblDimensione)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblDataDestinazione)
        Me.gbImpVarExt.Panel.Controls.Add(Me.cmbIndirizzo)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblIndOrigine)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblIndirizzo)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblSeriale)
        Me.gbImpVarExt.Panel.Controls.Add(Me.txtIndOrigine)
        Me.gbImpVarExt.Panel.Controls.Add(Me.cmbPosizione)
        Me.gbImpVarExt.Panel.Controls.Add(Me.txtSubIndiceVarExt)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblSubIndiceVarExt)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblNumDataRead)
        Me.gbImpVarExt.Panel.Controls.Add(Me.cmbLongWideForm)
        Me.gbImpVarExt.Panel.Controls.Add(Me.GroupBoxPDOSDO)
        Me.gbImpVarExt.Panel.Controls.Add(Me.GroupBoxReadCMD)
        Me.gbImpVarExt.Panel.Controls.Add(Me.cmbNumDataRead)
        Me.gbImpVarExt.Panel.Controls.Add(Me.lblLongWideForm)
        Me.gbImpVarExt.Panel.Controls.Add(Me.cmbNumFiltriBitVar)
        Me.gbImpVarExt.Size = New System.Drawing.Size(325, 328)
        Me.gbImpVarExt.TabIndex = 1
        Me.gbImpVarExt.Text = "Impostazione Variabili Esterne"
        Me.gbImpVarExt.Values.Heading = "Impostazione Variabili Esterne"
        Me.gbImpVarExt.Values.Image = CType(resources.GetObject("gbImpVarExt.Values.Image"), System.Drawing.Image)
        Me.gbImpVarExt.Visible = False
        '
        'chkFiltraBitVar
        '
        Me.chkFiltraBitVar.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkFiltraBitVar.Location = New System.Drawing.Point(91, 137)
        Me.chkFiltraBitVar.Name = "chkFiltraBitVar"
        Me.chkFiltraBitVar.Size = New System.Drawing.Size(121, 20)
        Me.chkFiltraBitVar.TabIndex = 140
        Me.chkFiltraBitVar.Text = "Filtra BIT Variabile"
        Me.chkFiltraBitVar.Values.Text = "Filtra BIT Variabile"
        '
        'rbInizializzazione
        '
        Me.rbInizializzazione.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbInizializzazione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbInizializzazione.Location = New System.Drawing.Point(6, 203)
        Me.rbInizializzazione.Name = "rbInizializzazione"
        Me.rbInizializzazione.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbInizializzazione.Size = New System.Drawing.Size(103, 20)
        Me.rbInizializzazione.TabIndex = 139
        Me.rbInizializzazione.Values.Text = "Inizializzazione"
        '
        'lblHelpDataRead
        '
        Me.lblHelpDataRead.BackColor = System.Drawing.Color.Yellow
        Me.lblHelpDataRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpDataRead.Image = My.Resources.Resources.Info16
        Me.lblHelpDataRead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHelpDataRead.Location = New System.Drawing.Point(212, 114)
        Me.lblHelpDataRead.Name = "lblHelpDataRead"
        Me.lblHelpDataRead.Size = New System.Drawing.Size(101, 18)
        Me.lblHelpDataRead.TabIndex = 135
        Me.lblHelpDataRead.Text = "x"
        Me.lblHelpDataRead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnParVarExtConsecutivi
        '
        Me.btnParVarExtConsecutivi.Location = New System.Drawing.Point(281, 159)
        Me.btnParVarExtConsecutivi.Name = "btnParVarExtConsecutivi"
        Me.btnParVarExtConsecutivi.Size = New System.Drawing.Size(34, 64)
        Me.btnParVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnParVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnParVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnParVarExtConsecutivi.TabIndex = 134
        Me.btnParVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnParVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnParVarExtConsecutivi.Values.Text = ""
        '
        'btnPosVarExtConsecutivi
        '
        Me.btnPosVarExtConsecutivi.Location = New System.Drawing.Point(122, 238)
        Me.btnPosVarExtConsecutivi.Name = "btnPosVarExtConsecutivi"
        Me.btnPosVarExtConsecutivi.Size = New System.Drawing.Size(38, 22)
        Me.btnPosVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPosVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPosVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnPosVarExtConsecutivi.TabIndex = 133
        Me.btnPosVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnPosVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnPosVarExtConsecutivi.Values.Text = ""
        '
        'btnPDOVarExtConsecutivi
        '
        Me.btnPDOVarExtConsecutivi.Location = New System.Drawing.Point(122, 259)
        Me.btnPDOVarExtConsecutivi.Name = "btnPDOVarExtConsecutivi"
        Me.btnPDOVarExtConsecutivi.Size = New System.Drawing.Size(38, 22)
        Me.btnPDOVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPDOVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPDOVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnPDOVarExtConsecutivi.TabIndex = 132
        Me.btnPDOVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnPDOVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnPDOVarExtConsecutivi.Values.Text = ""
        '
        'btnDimVarExtConsecutivi
        '
        Me.btnDimVarExtConsecutivi.Location = New System.Drawing.Point(8, 91)
        Me.btnDimVarExtConsecutivi.Name = "btnDimVarExtConsecutivi"
        Me.btnDimVarExtConsecutivi.Size = New System.Drawing.Size(38, 22)
        Me.btnDimVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDimVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDimVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDimVarExtConsecutivi.TabIndex = 131
        Me.btnDimVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnDimVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnDimVarExtConsecutivi.Values.Text = ""
        '
        'btnSerVarExtConsecutivi
        '
        Me.btnSerVarExtConsecutivi.Location = New System.Drawing.Point(8, 3)
        Me.btnSerVarExtConsecutivi.Name = "btnSerVarExtConsecutivi"
        Me.btnSerVarExtConsecutivi.Size = New System.Drawing.Size(38, 22)
        Me.btnSerVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSerVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSerVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSerVarExtConsecutivi.TabIndex = 130
        Me.btnSerVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnSerVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnSerVarExtConsecutivi.Values.Text = ""
        '
        'cmbSeriale
        '
        Me.cmbSeriale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeriale.DropDownWidth = 169
        Me.cmbSeriale.Items.AddRange(New Object() {"one", "two", "three", "four", "five", "six"})
        Me.cmbSeriale.Location = New System.Drawing.Point(206, 4)
        Me.cmbSeriale.Name = "cmbSeriale"
        Me.cmbSeriale.Size = New System.Drawing.Size(107, 21)
        Me.cmbSeriale.TabIndex = 129
        '
        'rbScritturaINDEX
        '
        Me.rbScritturaINDEX.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbScritturaINDEX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbScritturaINDEX.Location = New System.Drawing.Point(6, 183)
        Me.rbScritturaINDEX.Name = "rbScritturaINDEX"
        Me.rbScritturaINDEX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbScritturaINDEX.Size = New System.Drawing.Size(106, 20)
        Me.rbScritturaINDEX.TabIndex = 126
        Me.rbScritturaINDEX.Values.Text = "Scrittura INDEX"
        '
        'btnSubIVarExtConsecutivi
        '
        Me.btnSubIVarExtConsecutivi.Location = New System.Drawing.Point(122, 280)
        Me.btnSubIVarExtConsecutivi.Name = "btnSubIVarExtConsecutivi"
        Me.btnSubIVarExtConsecutivi.Size = New System.Drawing.Size(38, 22)
        Me.btnSubIVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSubIVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnSubIVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnSubIVarExtConsecutivi.TabIndex = 125
        Me.btnSubIVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnSubIVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnSubIVarExtConsecutivi.Values.Text = ""
        '
        'btnDestVarExtConsecutivi
        '
        Me.btnDestVarExtConsecutivi.Location = New System.Drawing.Point(8, 69)
        Me.btnDestVarExtConsecutivi.Name = "btnDestVarExtConsecutivi"
        Me.btnDestVarExtConsecutivi.Size = New System.Drawing.Size(38, 22)
        Me.btnDestVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDestVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnDestVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnDestVarExtConsecutivi.TabIndex = 124
        Me.btnDestVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnDestVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnDestVarExtConsecutivi.Values.Text = ""
        '
        'btnOrigVarExtConsecutivi
        '
        Me.btnOrigVarExtConsecutivi.Location = New System.Drawing.Point(8, 47)
        Me.btnOrigVarExtConsecutivi.Name = "btnOrigVarExtConsecutivi"
        Me.btnOrigVarExtConsecutivi.Size = New System.Drawing.Size(38, 22)
        Me.btnOrigVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnOrigVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnOrigVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnOrigVarExtConsecutivi.TabIndex = 123
        Me.btnOrigVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnOrigVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnOrigVarExtConsecutivi.Values.Text = ""
        '
        'btnAddrVarExtConsecutivi
        '
        Me.btnAddrVarExtConsecutivi.Location = New System.Drawing.Point(8, 25)
        Me.btnAddrVarExtConsecutivi.Name = "btnAddrVarExtConsecutivi"
        Me.btnAddrVarExtConsecutivi.Size = New System.Drawing.Size(38, 22)
        Me.btnAddrVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddrVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAddrVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAddrVarExtConsecutivi.TabIndex = 122
        Me.btnAddrVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnAddrVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnAddrVarExtConsecutivi.Values.Text = ""
        '
        'rbLetturaINDEX
        '
        Me.rbLetturaINDEX.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbLetturaINDEX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbLetturaINDEX.Location = New System.Drawing.Point(6, 163)
        Me.rbLetturaINDEX.Name = "rbLetturaINDEX"
        Me.rbLetturaINDEX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbLetturaINDEX.Size = New System.Drawing.Size(99, 20)
        Me.rbLetturaINDEX.TabIndex = 114
        Me.rbLetturaINDEX.Values.Text = "Lettura INDEX"
        Me.rbLetturaINDEX.Visible = False
        '
        'lblNumPDO
        '
        Me.lblNumPDO.AutoSize = False
        Me.lblNumPDO.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumPDO.Location = New System.Drawing.Point(166, 260)
        Me.lblNumPDO.Name = "lblNumPDO"
        Me.lblNumPDO.Size = New System.Drawing.Size(79, 21)
        Me.lblNumPDO.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumPDO.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumPDO.TabIndex = 111
        Me.lblNumPDO.Values.Text = "Num PDO : "
        '
        'cmbNumPDO
        '
        Me.cmbNumPDO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumPDO.DropDownWidth = 194
        Me.cmbNumPDO.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbNumPDO.Location = New System.Drawing.Point(248, 260)
        Me.cmbNumPDO.Name = "cmbNumPDO"
        Me.cmbNumPDO.Size = New System.Drawing.Size(65, 21)
        Me.cmbNumPDO.TabIndex = 110
        '
        'lblPosizione
        '
        Me.lblPosizione.AutoSize = False
        Me.lblPosizione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPosizione.Location = New System.Drawing.Point(166, 239)
        Me.lblPosizione.Name = "lblPosizione"
        Me.lblPosizione.Size = New System.Drawing.Size(79, 21)
        Me.lblPosizione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPosizione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPosizione.TabIndex = 108
        Me.lblPosizione.Values.Text = "Posizione : "
        '
        'rbScritturaContinua
        '
        Me.rbScritturaContinua.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbScritturaContinua.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbScritturaContinua.Location = New System.Drawing.Point(137, 203)
        Me.rbScritturaContinua.Name = "rbScritturaContinua"
        Me.rbScritturaContinua.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbScritturaContinua.Size = New System.Drawing.Size(121, 20)
        Me.rbScritturaContinua.TabIndex = 107
        Me.rbScritturaContinua.Values.Text = "Scrittura Continua"
        '
        'rbLetturaContinua
        '
        Me.rbLetturaContinua.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbLetturaContinua.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbLetturaContinua.Location = New System.Drawing.Point(137, 183)
        Me.rbLetturaContinua.Name = "rbLetturaContinua"
        Me.rbLetturaContinua.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbLetturaContinua.Size = New System.Drawing.Size(113, 20)
        Me.rbLetturaContinua.TabIndex = 106
        Me.rbLetturaContinua.Values.Text = "Lettura Continua"
        '
        'rbNessuna
        '
        Me.rbNessuna.Checked = True
        Me.rbNessuna.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.rbNessuna.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbNessuna.Location = New System.Drawing.Point(137, 163)
        Me.rbNessuna.Name = "rbNessuna"
        Me.rbNessuna.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbNessuna.Size = New System.Drawing.Size(69, 20)
        Me.rbNessuna.TabIndex = 105
        Me.rbNessuna.Values.Text = "Nessuna"
        '
        'lblData
        '
        Me.lblData.AutoSize = False
        Me.lblData.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblData.Location = New System.Drawing.Point(206, 70)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(45, 21)
        Me.lblData.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblData.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblData.TabIndex = 103
        Me.lblData.Values.Text = "DATA"
        '
        'txtDataDestinazione
        '
        Me.txtDataDestinazione.Location = New System.Drawing.Point(266, 70)
        Me.txtDataDestinazione.MaxLength = 40
        Me.txtDataDestinazione.Name = "txtDataDestinazione"
        Me.txtDataDestinazione.Size = New System.Drawing.Size(47, 20)
        Me.txtDataDestinazione.TabIndex = 104
        Me.txtDataDestinazione.Text = "00"
        Me.txtDataDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbDimensione
        '
        Me.cmbDimensione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimensione.DropDownWidth = 194
        Me.cmbDimensione.Location = New System.Drawing.Point(206, 91)
        Me.cmbDimensione.Name = "cmbDimensione"
        Me.cmbDimensione.Size = New System.Drawing.Size(107, 21)
        Me.cmbDimensione.TabIndex = 102
        '
        'lblDimensione
        '
        Me.lblDimensione.AutoSize = False
        Me.lblDimensione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDimensione.Location = New System.Drawing.Point(52, 91)
        Me.lblDimensione.Name = "lblDimensione"
        Me.lblDimensione.Size = New System.Drawing.Size(154, 21)
        Me.lblDimensione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimensione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimensione.TabIndex = 101
        Me.lblDimensione.Values.Text = "Dimensione : "
        '
        'lblDataDestinazione
        '
        Me.lblDataDestinazione.AutoSize = False
        Me.lblDataDestinazione.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDataDestinazione.Location = New System.Drawing.Point(52, 70)
        Me.lblDataDestinazione.Name = "lblDataDestinazione"
        Me.lblDataDestinazione.Size = New System.Drawing.Size(154, 21)
        Me.lblDataDestinazione.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDataDestinazione.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataDestinazione.TabIndex = 100
        Me.lblDataDestinazione.Values.Text = "Data Destinazione : "
        '
        'cmbIndirizzo
        '
        Me.cmbIndirizzo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndirizzo.DropDownWidth = 194
        Me.cmbIndirizzo.Location = New System.Drawing.Point(206, 26)
        Me.cmbIndirizzo.Name = "cmbIndirizzo"
        Me.cmbIndirizzo.Size = New System.Drawing.Size(107, 21)
        Me.cmbIndirizzo.TabIndex = 99
        '
        'lblIndOrigine
        '
        Me.lblIndOrigine.AutoSize = False
        Me.lblIndOrigine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndOrigine.Location = New System.Drawing.Point(52, 48)
        Me.lblIndOrigine.Name = "lblIndOrigine"
        Me.lblIndOrigine.Size = New System.Drawing.Size(154, 21)
        Me.lblIndOrigine.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndOrigine.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndOrigine.TabIndex = 98
        Me.lblIndOrigine.Values.Text = "Indirizzo di Origine : "
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.AutoSize = False
        Me.lblIndirizzo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIndirizzo.Location = New System.Drawing.Point(52, 26)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(154, 21)
        Me.lblIndirizzo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndirizzo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndirizzo.TabIndex = 97
        Me.lblIndirizzo.Values.Text = "Indirizzo di Nodo : "
        '
        'lblSeriale
        '
        Me.lblSeriale.AutoSize = False
        Me.lblSeriale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSeriale.Location = New System.Drawing.Point(52, 4)
        Me.lblSeriale.Name = "lblSeriale"
        Me.lblSeriale.Size = New System.Drawing.Size(154, 21)
        Me.lblSeriale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSeriale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSeriale.TabIndex = 96
        Me.lblSeriale.Values.Text = "Seriale : "
        '
        'txtIndOrigine
        '
        Me.txtIndOrigine.Location = New System.Drawing.Point(206, 48)
        Me.txtIndOrigine.MaxLength = 40
        Me.txtIndOrigine.Name = "txtIndOrigine"
        Me.txtIndOrigine.Size = New System.Drawing.Size(107, 20)
        Me.txtIndOrigine.TabIndex = 81
        Me.txtIndOrigine.Text = "0"
        Me.txtIndOrigine.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbPosizione
        '
        Me.cmbPosizione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosizione.DropDownWidth = 194
        Me.cmbPosizione.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbPosizione.Location = New System.Drawing.Point(248, 239)
        Me.cmbPosizione.Name = "cmbPosizione"
        Me.cmbPosizione.Size = New System.Drawing.Size(65, 21)
        Me.cmbPosizione.TabIndex = 109
        '
        'txtSubIndiceVarExt
        '
        Me.txtSubIndiceVarExt.Location = New System.Drawing.Point(248, 281)
        Me.txtSubIndiceVarExt.MaxLength = 40
        Me.txtSubIndiceVarExt.Name = "txtSubIndiceVarExt"
        Me.txtSubIndiceVarExt.Size = New System.Drawing.Size(65, 20)
        Me.txtSubIndiceVarExt.TabIndex = 92
        Me.txtSubIndiceVarExt.Text = "0"
        Me.txtSubIndiceVarExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSubIndiceVarExt
        '
        Me.lblSubIndiceVarExt.AutoSize = False
        Me.lblSubIndiceVarExt.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSubIndiceVarExt.Location = New System.Drawing.Point(166, 281)
        Me.lblSubIndiceVarExt.Name = "lblSubIndiceVarExt"
        Me.lblSubIndiceVarExt.Size = New System.Drawing.Size(79, 21)
        Me.lblSubIndiceVarExt.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSubIndiceVarExt.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSubIndiceVarExt.TabIndex = 112
        Me.lblSubIndiceVarExt.Values.Text = "Sub Indice : "
        '
        'lblNumDataRead
        '
        Me.lblNumDataRead.AutoSize = False
        Me.lblNumDataRead.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblNumDataRead.Location = New System.Drawing.Point(8, 113)
        Me.lblNumDataRead.Name = "lblNumDataRead"
        Me.lblNumDataRead.Size = New System.Drawing.Size(134, 21)
        Me.lblNumDataRead.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumDataRead.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumDataRead.TabIndex = 127
        Me.lblNumDataRead.Values.Text = "N^ DATA da Leggere : "
        '
        'cmbLongWideForm
        '
        Me.cmbLongWideForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLongWideForm.DropDownWidth = 194
        Me.cmbLongWideForm.Items.AddRange(New Object() {"Norm", "Reve"})
        Me.cmbLongWideForm.Location = New System.Drawing.Point(206, 113)
        Me.cmbLongWideForm.Name = "cmbLongWideForm"
        Me.cmbLongWideForm.Size = New System.Drawing.Size(107, 21)
        Me.cmbLongWideForm.TabIndex = 137
        '
        'GroupBoxPDOSDO
        '
        Me.GroupBoxPDOSDO.Location = New System.Drawing.Point(13, 224)
        Me.GroupBoxPDOSDO.Name = "GroupBoxPDOSDO"
        '
        'GroupBoxPDOSDO.Panel
        '
        Me.GroupBoxPDOSDO.Panel.Controls.Add(Me.btnAttrVarExtConsecutivi)
        Me.GroupBoxPDOSDO.Panel.Controls.Add(Me.rbPDO)
        Me.GroupBoxPDOSDO.Panel.Controls.Add(Me.rbSDO)
        Me.GroupBoxPDOSDO.Size = New System.Drawing.Size(99, 77)
        Me.GroupBoxPDOSDO.TabIndex = 113
        Me.GroupBoxPDOSDO.Text = "Attributo"
        Me.GroupBoxPDOSDO.Values.Heading = "Attributo"
        Me.GroupBoxPDOSDO.Values.Image = CType(resources.GetObject("GroupBoxPDOSDO.Values.Image"), System.Drawing.Image)
    End Sub

End Class
