Imports System.Drawing.Imaging
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Serialization

Imports System.Windows.Forms.ListViewItem
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class MDIMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblKeyOff.TabIndex = 12
        Me.lblKeyOff.Values.Text = "[ F2 ]"
        Me.rbDebugOFF.AutoSize = False
        Me.rbDebugOFF.Checked = True
        Me.rbDebugOFF.Images.CheckedNormal = CType(resources.GetObject("rbDebugOFF.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDebugOFF.Images.CheckedPressed = CType(resources.GetObject("rbDebugOFF.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDebugOFF.Images.CheckedTracking = CType(resources.GetObject("rbDebugOFF.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedNormal = CType(resources.GetObject("rbDebugOFF.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedPressed = CType(resources.GetObject("rbDebugOFF.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedTracking = CType(resources.GetObject("rbDebugOFF.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDebugOFF.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbDebugOFF.Location = New System.Drawing.Point(7, 26)
        Me.rbDebugOFF.Name = "rbDebugOFF"
        Me.rbDebugOFF.Size = New System.Drawing.Size(81, 24)
        Me.rbDebugOFF.TabIndex = 0
        Me.rbDebugOFF.Values.Text = "OFF"
        Me.lblVelocitaScrittura.AutoSize = False
        Me.lblVelocitaScrittura.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblVelocitaScrittura.Location = New System.Drawing.Point(9, 147)
        Me.lblVelocitaScrittura.Name = "lblVelocitaScrittura"
        Me.lblVelocitaScrittura.Size = New System.Drawing.Size(125, 17)
        Me.lblVelocitaScrittura.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVelocitaScrittura.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVelocitaScrittura.TabIndex = 4
        Me.lblVelocitaScrittura.Values.Text = "Velocita [ msec ] :"
        Me.rbDebugON.AutoSize = False
        Me.rbDebugON.Images.CheckedNormal = CType(resources.GetObject("rbDebugON.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDebugON.Images.CheckedPressed = CType(resources.GetObject("rbDebugON.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDebugON.Images.CheckedTracking = CType(resources.GetObject("rbDebugON.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedNormal = CType(resources.GetObject("rbDebugON.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedPressed = CType(resources.GetObject("rbDebugON.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedTracking = CType(resources.GetObject("rbDebugON.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDebugON.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbDebugON.Location = New System.Drawing.Point(94, 26)
        Me.rbDebugON.Name = "rbDebugON"
        Me.rbDebugON.Size = New System.Drawing.Size(81, 24)
        Me.rbDebugON.TabIndex = 1
        Me.rbDebugON.Values.Text = "ON"
        Me.btnExpand.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnExpand.Location = New System.Drawing.Point(0, 0)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(180, 26)
        Me.btnExpand.TabIndex = 5
        Me.btnExpand.Values.Image = CType(resources.GetObject("btnExpand.Values.Image"), System.Drawing.Image)
        Me.btnExpand.Values.Text = "Espandi"
        Me.btnCancellaDebug.Location = New System.Drawing.Point(91, 95)
        Me.btnCancellaDebug.Name = "btnCancellaDebug"
        Me.btnCancellaDebug.Size = New System.Drawing.Size(81, 32)
        Me.btnCancellaDebug.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaDebug.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaDebug.StateCommon.Content.LongText.ColorAlign = ComponentFactory.Krypton.Toolkit.PaletteRectangleAlign.Form
        Me.btnCancellaDebug.TabIndex = 3
        Me.btnCancellaDebug.Values.Image = CType(resources.GetObject("btnCancellaDebug.Values.Image"), System.Drawing.Image)
        Me.btnCancellaDebug.Values.Text = "Cancella"
        Me.btnAggiungiDebug.Location = New System.Drawing.Point(6, 95)
        Me.btnAggiungiDebug.Name = "btnAggiungiDebug"
        Me.btnAggiungiDebug.Size = New System.Drawing.Size(81, 32)
        Me.btnAggiungiDebug.TabIndex = 2
        Me.btnAggiungiDebug.Values.Image = CType(resources.GetObject("btnAggiungiDebug.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiDebug.Values.Text = "Aggiungi"
        Me.chkScriviFileLog.AutoSize = False
        Me.chkScriviFileLog.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkScriviFileLog.Images.CheckedNormal = My.Resources.Resources.Check16
        Me.chkScriviFileLog.Images.CheckedPressed = My.Resources.Resources.Check16
        Me.chkScriviFileLog.Images.CheckedTracking = My.Resources.Resources.Check16
        Me.chkScriviFileLog.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkScriviFileLog.Location = New System.Drawing.Point(-1, 127)
        Me.chkScriviFileLog.Name = "chkScriviFileLog"
        Me.chkScriviFileLog.Size = New System.Drawing.Size(180, 17)
        Me.chkScriviFileLog.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkScriviFileLog.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkScriviFileLog.TabIndex = 10
        Me.chkScriviFileLog.Text = "Scrivi File di Log"
        Me.chkScriviFileLog.Values.Image = CType(resources.GetObject("chkScriviFileLog.Values.Image"), System.Drawing.Image)
        Me.chkScriviFileLog.Values.Text = "Scrivi File di Log"
        Me.dgvDebugger.AllowUserToAddRows = False
        Me.dgvDebugger.AllowUserToDeleteRows = False
        Me.dgvDebugger.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDebugger.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDebugger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDebugger.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColModifica, Me.ColAddr, Me.ColSimbolico, Me.ColTipo, Me.ColDimensione, Me.ColValoreAttuale, Me.ColScriviValore})
        Me.dgvDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDebugger.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvDebugger.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvDebugger.GridStyles.StyleColumn = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.dgvDebugger.HideOuterBorders = True
        Me.dgvDebugger.Location = New System.Drawing.Point(0, 0)
        Me.dgvDebugger.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvDebugger.MultiSelect = False
        Me.dgvDebugger.Name = "dgvDebugger"
        Me.dgvDebugger.RowHeadersWidth = 30
        Me.dgvDebugger.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvDebugger.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDebugger.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDebugger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDebugger.Size = New System.Drawing.Size(845, 236)
        Me.dgvDebugger.TabIndex = 0
        Me.ColModifica.HeaderText = "Modifica"
        Me.ColModifica.Name = "ColModifica"
        Me.ColModifica.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColAddr.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColAddr.HeaderText = "Indirizzo"
        Me.ColAddr.MaxInputLength = 5
        Me.ColAddr.Name = "ColAddr"
        Me.ColAddr.ReadOnly = True
        Me.ColAddr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAddr.Width = 150
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSimbolico.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColSimbolico.HeaderText = "Simbolico"
        Me.ColSimbolico.MaxInputLength = 12
        Me.ColSimbolico.Name = "ColSimbolico"
        Me.ColSimbolico.ReadOnly = True
        Me.ColSimbolico.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColSimbolico.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColTipo.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColTipo.HeaderText = "Tipo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.ReadOnly = True
        Me.ColTipo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColTipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColDimensione.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColDimensione.HeaderText = "Dimensione"
        Me.ColDimensione.Name = "ColDimensione"
        Me.ColDimensione.ReadOnly = True
        Me.ColDimensione.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColDimensione.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Yellow
        Me.ColValoreAttuale.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColValoreAttuale.HeaderText = "Valore"
        Me.ColValoreAttuale.MaxInputLength = 9
        Me.ColValoreAttuale.Name = "ColValoreAttuale"
        Me.ColValoreAttuale.ReadOnly = True
        Me.ColValoreAttuale.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColValoreAttuale.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColScriviValore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColScriviValore.HeaderText = "Scrivi"
        Me.ColScriviValore.Name = "ColScriviValore"
        Me.ColScriviValore.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColScriviValore.Text = "Nuovo Valore"
        Me.PanelVarPagina.Controls.Add(Me.KryptonSplitContainerVarPag)
        Me.PanelVarPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVarPagina.Location = New System.Drawing.Point(1, 1)
        Me.PanelVarPagina.Name = "PanelVarPagina"
        Me.PanelVarPagina.Size = New System.Drawing.Size(1027, 236)
        Me.PanelVarPagina.TabIndex = 4
        Me.KryptonSplitContainerVarPag.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainerVarPag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainerVarPag.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainerVarPag.IsSplitterFixed = True
        Me.KryptonSplitContainerVarPag.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainerVarPag.Name = "KryptonSplitContainerVarPag"
        '
        'KryptonSplitContainerVarPag.Panel1
        '
        Me.KryptonSplitContainerVarPag.Panel1.Controls.Add(Me.lblHelpVarPagina)
        Me.KryptonSplitContainerVarPag.Panel1.Controls.Add(Me.btnVarUP)
        Me.KryptonSplitContainerVarPag.Panel1.Controls.Add(Me.btnVarDOWN)
        Me.KryptonSplitContainerVarPag.Panel1MinSize = 0
        '
        'KryptonSplitContainerVarPag.Panel2
        '
        Me.KryptonSplitContainerVarPag.Panel2.Controls.Add(Me.lwVarPagina)
        Me.KryptonSplitContainerVarPag.Size = New System.Drawing.Size(1027, 236)
        Me.KryptonSplitContainerVarPag.SplitterDistance = 135
        Me.KryptonSplitContainerVarPag.SplitterWidth = 2
        Me.KryptonSplitContainerVarPag.TabIndex = 219
        Me.lblHelpVarPagina.BackColor = System.Drawing.Color.LightYellow
        Me.lblHelpVarPagina.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHelpVarPagina.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpVarPagina.ForeColor = System.Drawing.Color.Black
        Me.lblHelpVarPagina.Image = CType(resources.GetObject("lblHelpVarPagina.Image"), System.Drawing.Image)
        Me.lblHelpVarPagina.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHelpVarPagina.Location = New System.Drawing.Point(0, 0)
        Me.lblHelpVarPagina.Name = "lblHelpVarPagina"
        Me.lblHelpVarPagina.Size = New System.Drawing.Size(135, 76)
        Me.lblHelpVarPagina.TabIndex = 219
        Me.lblHelpVarPagina.Text = "Questi 2 pulsanti cambiano l'ordine d'impostazione delle Variabili ENA"
        Me.lblHelpVarPagina.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnVarUP.Location = New System.Drawing.Point(6, 88)
        Me.btnVarUP.Name = "btnVarUP"
        Me.btnVarUP.Size = New System.Drawing.Size(123, 44)
        Me.btnVarUP.TabIndex = 218
        Me.btnVarUP.Values.Image = CType(resources.GetObject("btnVarUP.Values.Image"), System.Drawing.Image)
        Me.btnVarUP.Values.Text = "Sposta Su"
        Me.btnVarDOWN.Location = New System.Drawing.Point(5, 138)
        Me.btnVarDOWN.Name = "btnVarDOWN"
        Me.btnVarDOWN.Size = New System.Drawing.Size(123, 44)
        Me.btnVarDOWN.TabIndex = 217
        Me.btnVarDOWN.Values.Image = CType(resources.GetObject("btnVarDOWN.Values.Image"), System.Drawing.Image)
        Me.btnVarDOWN.Values.Text = "Sposta Giu"
        Me.lwVarPagina.Activation = System.Windows.Forms.ItemActivation.TwoClick
        Me.lwVarPagina.AllowDrop = True
        Me.lwVarPagina.BackColor = System.Drawing.Color.Silver
        Me.lwVarPagina.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColHeaderIdVarP, Me.ColHeaderNomeVarP, Me.ColHeaderTipoVarP, Me.ColHeaderAddrVarP, Me.ColHeaderSimbVarP, Me.ColHeaderVarExt, Me.ColHeaderMinVarP, Me.ColHeaderMaxVarP, Me.ColHeaderDimVarP, Me.ColHeaderDigVarP, Me.ColHeaderDecVarP, Me.ColHeaderGrandVarP, Me.ColHeaderXVarP, Me.ColHeaderYVarP})
        Me.lwVarPagina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lwVarPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lwVarPagina.ForeColor = System.Drawing.Color.Black
        Me.lwVarPagina.FullRowSelect = True
        Me.lwVarPagina.GridLines = True
        Me.lwVarPagina.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lwVarPagina.Location = New System.Drawing.Point(0, 0)
        Me.lwVarPagina.MultiSelect = False
        Me.lwVarPagina.Name = "lwVarPagina"
        Me.lwVarPagina.Size = New System.Drawing.Size(890, 236)
        Me.lwVarPagina.TabIndex = 150
        Me.lwVarPagina.UseCompatibleStateImageBehavior = False
        Me.lwVarPagina.View = System.Windows.Forms.View.Details
        Me.ColHeaderIdVarP.Text = "Id"
        Me.ColHeaderIdVarP.Width = 50
        Me.ColHeaderNomeVarP.Text = "Nome Variabile"
        Me.ColHeaderNomeVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderNomeVarP.Width = 110
        Me.ColHeaderTipoVarP.Text = "Tipo Variabile"
        Me.ColHeaderTipoVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderTipoVarP.Width = 110
        Me.ColHeaderAddrVarP.Text = "Indirizzo"
        Me.ColHeaderAddrVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderAddrVarP.Width = 110
        Me.ColHeaderSimbVarP.Text = "Simbolico"
        Me.ColHeaderSimbVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderSimbVarP.Width = 110
        Me.ColHeaderVarExt.Text = "Variabile Esterna"
        Me.ColHeaderVarExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderVarExt.Width = 120
        Me.ColHeaderMinVarP.Text = "Minimo"
        Me.ColHeaderMinVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderMinVarP.Width = 85
        Me.ColHeaderMaxVarP.Text = "Massimo"
        Me.ColHeaderMaxVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderMaxVarP.Width = 85
        Me.ColHeaderDimVarP.Text = "Dimensione"
        Me.ColHeaderDimVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDimVarP.Width = 90
        Me.ColHeaderDigVarP.Text = "DIG"
        Me.ColHeaderDigVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDigVarP.Width = 50
        Me.ColHeaderDecVarP.Text = "DEC"
        Me.ColHeaderDecVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderDecVarP.Width = 50
        Me.ColHeaderGrandVarP.Text = "Grandezza"
        Me.ColHeaderGrandVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderGrandVarP.Width = 50
        Me.ColHeaderXVarP.Text = "X"
        Me.ColHeaderXVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderXVarP.Width = 50
        Me.ColHeaderYVarP.Text = "Y"
        Me.ColHeaderYVarP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColHeaderYVarP.Width = 50
        Me.PanelStrumenti.Controls.Add(Me.HScrollBarStrumenti)
        Me.PanelStrumenti.Controls.Add(Me.PanelStrumentiInside)
        Me.PanelStrumenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelStrumenti.Location = New System.Drawing.Point(1, 1)
        Me.PanelStrumenti.Name = "PanelStrumenti"
        Me.PanelStrumenti.Size = New System.Drawing.Size(1027, 236)
        Me.PanelStrumenti.TabIndex = 3
        Me.HScrollBarStrumenti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBarStrumenti.Enabled = False
        Me.HScrollBarStrumenti.Location = New System.Drawing.Point(0, 222)
        Me.HScrollBarStrumenti.Name = "HScrollBarStrumenti"
        Me.HScrollBarStrumenti.Size = New System.Drawing.Size(1027, 14)
        Me.HScrollBarStrumenti.TabIndex = 23
        Me.PanelStrumentiInside.Controls.Add(Me.PanelSeparator4)
        Me.PanelStrumentiInside.Controls.Add(Me.PanelSeparator5)
        Me.PanelStrumentiInside.Controls.Add(Me.PanelSeparator3)
        Me.PanelStrumentiInside.Controls.Add(Me.PanelSeparator2)
        Me.PanelStrumentiInside.Controls.Add(Me.PanelSeparator1)
        Me.PanelStrumentiInside.Controls.Add(Me.gbColori)
        Me.PanelStrumentiInside.Controls.Add(Me.rbCerchio)
        Me.PanelStrumentiInside.Controls.Add(Me.rbLinea)
        Me.PanelStrumentiInside.Controls.Add(Me.rbPulsante)
        Me.PanelStrumentiInside.Controls.Add(Me.rbTesto)
        Me.PanelStrumentiInside.Controls.Add(Me.rbCursore)
        Me.PanelStrumentiInside.Controls.Add(Me.rbCancella)
        Me.PanelStrumentiInside.Controls.Add(Me.rbRettangolo)
        Me.PanelStrumentiInside.Controls.Add(Me.rbRettangoloPieno)
        Me.PanelStrumentiInside.Controls.Add(Me.rbCerchioPieno)
        Me.PanelStrumentiInside.Controls.Add(Me.rbRettangoloArr)
        Me.PanelStrumentiInside.Controls.Add(Me.rbRettangoloArrPieno)
        Me.PanelStrumentiInside.Controls.Add(Me.rbSlide)
        Me.PanelStrumentiInside.Controls.Add(Me.rbCornice)
        Me.PanelStrumentiInside.Controls.Add(Me.rbTachimetro)
        Me.PanelStrumentiInside.Controls.Add(Me.rbVariabile)
        Me.PanelStrumentiInside.Controls.Add(Me.rbGrafico)
        Me.PanelStrumentiInside.Controls.Add(Me.rbImmagine)
        Me.PanelStrumentiInside.Controls.Add(Me.rbImageList)
        Me.PanelStrumentiInside.Controls.Add(Me.rbHIsto)
        Me.PanelStrumentiInside.Controls.Add(Me.rbQuadrante)
        Me.PanelStrumentiInside.Controls.Add(Me.rbMenu)
        Me.PanelStrumentiInside.Controls.Add(Me.rbVIsto)
        Me.PanelStrumentiInside.Controls.Add(Me.gbFormaPulsanteTouch)
        Me.PanelStrumentiInside.Controls.Add(Me.rbMenuTendina)
        Me.PanelStrumentiInside.Location = New System.Drawing.Point(0, 0)
        Me.PanelStrumentiInside.Name = "PanelStrumentiInside"
        Me.PanelStrumentiInside.Size = New System.Drawing.Size(944, 160)
        Me.PanelStrumentiInside.TabIndex = 24
        Me.PanelSeparator4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.PanelSeparator4.BackColor = System.Drawing.Color.Orange
        Me.PanelSeparator4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSeparator4.Location = New System.Drawing.Point(750, 0)
        Me.PanelSeparator4.Name = "PanelSeparator4"
        Me.PanelSeparator4.Size = New System.Drawing.Size(4, 150)
        Me.PanelSeparator4.TabIndex = 29
        Me.PanelSeparator5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.PanelSeparator5.BackColor = System.Drawing.Color.Orange
        Me.PanelSeparator5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSeparator5.Location = New System.Drawing.Point(847, 0)
        Me.PanelSeparator5.Name = "PanelSeparator5"
        Me.PanelSeparator5.Size = New System.Drawing.Size(4, 35)
        Me.PanelSeparator5.TabIndex = 30
        Me.PanelSeparator3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.PanelSeparator3.BackColor = System.Drawing.Color.Orange
        Me.PanelSeparator3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSeparator3.Location = New System.Drawing.Point(607, 0)
        Me.PanelSeparator3.Name = "PanelSeparator3"
        Me.PanelSeparator3.Size = New System.Drawing.Size(4, 150)
        Me.PanelSeparator3.TabIndex = 28
        Me.PanelSeparator2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.PanelSeparator2.BackColor = System.Drawing.Color.Orange
        Me.PanelSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSeparator2.Location = New System.Drawing.Point(464, 0)
        Me.PanelSeparator2.Name = "PanelSeparator2"
        Me.PanelSeparator2.Size = New System.Drawing.Size(4, 150)
        Me.PanelSeparator2.TabIndex = 27
        Me.PanelSeparator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.PanelSeparator1.BackColor = System.Drawing.Color.Orange
        Me.PanelSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSeparator1.Location = New System.Drawing.Point(304, 0)
        Me.PanelSeparator1.Name = "PanelSeparator1"
        Me.PanelSeparator1.Size = New System.Drawing.Size(4, 150)
        Me.PanelSeparator1.TabIndex = 26
        Me.gbColori.Location = New System.Drawing.Point(7, 3)
        Me.gbColori.Name = "gbColori"
        '
        'gbColori.Panel
        '
        Me.gbColori.Panel.Controls.Add(Me.lblInfoColor)
        Me.gbColori.Panel.Controls.Add(Me.lblBackColor)
        Me.gbColori.Panel.Controls.Add(Me.lblForeColor)
        Me.gbColori.Panel.Controls.Add(Me.chkInGriglia)
        Me.gbColori.Panel.Controls.Add(Me.lblTextForeColor)
        Me.gbColori.Panel.Controls.Add(Me.lblTextBackColor)
        Me.gbColori.Size = New System.Drawing.Size(175, 140)
        Me.gbColori.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbColori.TabIndex = 0
        Me.gbColori.Text = "Colori SELEZIONATI"
        Me.gbColori.Values.Heading = "Colori SELEZIONATI"
        Me.lblInfoColor.BackColor = System.Drawing.Color.LightYellow
        Me.lblInfoColor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoColor.ForeColor = System.Drawing.Color.Black
        Me.lblInfoColor.Image = CType(resources.GetObject("lblInfoColor.Image"), System.Drawing.Image)
        Me.lblInfoColor.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblInfoColor.Location = New System.Drawing.Point(3, 0)
        Me.lblInfoColor.Name = "lblInfoColor"
        Me.lblInfoColor.Size = New System.Drawing.Size(162, 33)
        Me.lblInfoColor.TabIndex = 7
        Me.lblInfoColor.Text = "Usati nella visualizzazione a display"
        Me.lblInfoColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInfoColor.Visible = False
        Me.lblBackColor.BackColor = System.Drawing.Color.White
        Me.lblBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackColor.Location = New System.Drawing.Point(123, 56)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(42, 22)
        Me.lblBackColor.TabIndex = 4
        Me.lblForeColor.BackColor = System.Drawing.Color.Black
        Me.lblForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForeColor.Location = New System.Drawing.Point(123, 34)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(42, 22)
        Me.lblForeColor.TabIndex = 1
        Me.chkInGriglia.AutoSize = False
        Me.chkInGriglia.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
        Me.chkInGriglia.Images.CheckedNormal = My.Resources.Resources.Unlock16
        Me.chkInGriglia.Images.CheckedPressed = My.Resources.Resources.Unlock16
        Me.chkInGriglia.Images.CheckedTracking = My.Resources.Resources.Unlock16
        Me.chkInGriglia.Images.UncheckedNormal = My.Resources.Resources.Lock16
        Me.chkInGriglia.Images.UncheckedPressed = My.Resources.Resources.Lock16
        Me.chkInGriglia.Images.UncheckedTracking = My.Resources.Resources.Lock16
        Me.chkInGriglia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.chkInGriglia.Location = New System.Drawing.Point(3, 77)
        Me.chkInGriglia.Name = "chkInGriglia"
        Me.chkInGriglia.Size = New System.Drawing.Size(156, 47)
        Me.chkInGriglia.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkInGriglia.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkInGriglia.TabIndex = 3
        Me.chkInGriglia.Text = "Spostamenti in Griglia"
        Me.chkInGriglia.Values.Text = "Spostamenti in Griglia"
        Me.lblTextForeColor.AutoSize = False
        Me.lblTextForeColor.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTextForeColor.Location = New System.Drawing.Point(3, 34)
        Me.lblTextForeColor.Name = "lblTextForeColor"
        Me.lblTextForeColor.Size = New System.Drawing.Size(114, 22)
        Me.lblTextForeColor.TabIndex = 6
        Me.lblTextForeColor.Values.Text = "Colore Principale :"
        Me.lblTextBackColor.AutoSize = False
        Me.lblTextBackColor.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTextBackColor.Location = New System.Drawing.Point(3, 56)
        Me.lblTextBackColor.Name = "lblTextBackColor"
        Me.lblTextBackColor.Size = New System.Drawing.Size(114, 22)
        Me.lblTextBackColor.TabIndex = 5
        Me.lblTextBackColor.Values.Text = "Colore Sfondo : "
        Me.rbCerchio.AutoSize = False
        Me.rbCerchio.Images.CheckedNormal = CType(resources.GetObject("rbCerchio.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbCerchio.Images.CheckedPressed = CType(resources.GetObject("rbCerchio.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbCerchio.Images.CheckedTracking = CType(resources.GetObject("rbCerchio.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbCerchio.Images.UncheckedNormal = CType(resources.GetObject("rbCerchio.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbCerchio.Images.UncheckedPressed = CType(resources.GetObject("rbCerchio.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbCerchio.Images.UncheckedTracking = CType(resources.GetObject("rbCerchio.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbCerchio.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbCerchio.Location = New System.Drawing.Point(188, 119)
        Me.rbCerchio.Name = "rbCerchio"
        Me.rbCerchio.Size = New System.Drawing.Size(116, 29)
        Me.rbCerchio.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbCerchio.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbCerchio.TabIndex = 3
        Me.rbCerchio.Tag = "4"
        Me.rbCerchio.Values.Image = CType(resources.GetObject("rbCerchio.Values.Image"), System.Drawing.Image)
        Me.rbCerchio.Values.Text = "Cerchio"
        Me.rbLinea.AutoSize = False
        Me.rbLinea.Images.CheckedNormal = CType(resources.GetObject("rbLinea.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbLinea.Images.CheckedPressed = CType(resources.GetObject("rbLinea.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbLinea.Images.CheckedTracking = CType(resources.GetObject("rbLinea.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbLinea.Images.UncheckedNormal = CType(resources.GetObject("rbLinea.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbLinea.Images.UncheckedPressed = CType(resources.GetObject("rbLinea.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbLinea.Images.UncheckedTracking = CType(resources.GetObject("rbLinea.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbLinea.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbLinea.Location = New System.Drawing.Point(188, 90)
        Me.rbLinea.Name = "rbLinea"
        Me.rbLinea.Size = New System.Drawing.Size(116, 29)
        Me.rbLinea.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbLinea.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbLinea.TabIndex = 0
        Me.rbLinea.Tag = "3"
        Me.rbLinea.Values.Image = CType(resources.GetObject("rbLinea.Values.Image"), System.Drawing.Image)
        Me.rbLinea.Values.Text = "Linea"
        Me.rbPulsante.AutoSize = False
        Me.rbPulsante.Images.CheckedNormal = CType(resources.GetObject("rbPulsante.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbPulsante.Images.CheckedPressed = CType(resources.GetObject("rbPulsante.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbPulsante.Images.CheckedTracking = CType(resources.GetObject("rbPulsante.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbPulsante.Images.UncheckedNormal = CType(resources.GetObject("rbPulsante.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbPulsante.Images.UncheckedPressed = CType(resources.GetObject("rbPulsante.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbPulsante.Images.UncheckedTracking = CType(resources.GetObject("rbPulsante.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbPulsante.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbPulsante.Location = New System.Drawing.Point(607, 119)
        Me.rbPulsante.Name = "rbPulsante"
        Me.rbPulsante.Size = New System.Drawing.Size(143, 29)
        Me.rbPulsante.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbPulsante.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbPulsante.TabIndex = 18
        Me.rbPulsante.Tag = "17"
        Me.rbPulsante.Values.Image = CType(resources.GetObject("rbPulsante.Values.Image"), System.Drawing.Image)
        Me.rbPulsante.Values.Text = "Pulsante"
        Me.rbTesto.AutoSize = False
        Me.rbTesto.Images.CheckedNormal = CType(resources.GetObject("rbTesto.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbTesto.Images.CheckedPressed = CType(resources.GetObject("rbTesto.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbTesto.Images.CheckedTracking = CType(resources.GetObject("rbTesto.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbTesto.Images.UncheckedNormal = CType(resources.GetObject("rbTesto.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbTesto.Images.UncheckedPressed = CType(resources.GetObject("rbTesto.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbTesto.Images.UncheckedTracking = CType(resources.GetObject("rbTesto.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbTesto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbTesto.Location = New System.Drawing.Point(188, 61)
        Me.rbTesto.Name = "rbTesto"
        Me.rbTesto.Size = New System.Drawing.Size(116, 29)
        Me.rbTesto.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbTesto.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbTesto.TabIndex = 1
        Me.rbTesto.Tag = "2"
        Me.rbTesto.Values.Image = CType(resources.GetObject("rbTesto.Values.Image"), System.Drawing.Image)
        Me.rbTesto.Values.Text = "Testo"
        Me.rbCursore.AutoSize = False
        Me.rbCursore.Checked = True
        Me.rbCursore.Images.CheckedNormal = CType(resources.GetObject("rbCursore.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbCursore.Images.CheckedPressed = CType(resources.GetObject("rbCursore.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbCursore.Images.CheckedTracking = CType(resources.GetObject("rbCursore.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbCursore.Images.UncheckedNormal = CType(resources.GetObject("rbCursore.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbCursore.Images.UncheckedPressed = CType(resources.GetObject("rbCursore.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbCursore.Images.UncheckedTracking = CType(resources.GetObject("rbCursore.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbCursore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbCursore.Location = New System.Drawing.Point(188, 3)
        Me.rbCursore.Name = "rbCursore"
        Me.rbCursore.Size = New System.Drawing.Size(116, 29)
        Me.rbCursore.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbCursore.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbCursore.TabIndex = 13
        Me.rbCursore.Tag = "0"
        Me.rbCursore.Values.Image = CType(resources.GetObject("rbCursore.Values.Image"), System.Drawing.Image)
        Me.rbCursore.Values.Text = "Cursore"
        Me.rbCancella.AutoSize = False
        Me.rbCancella.Images.CheckedNormal = CType(resources.GetObject("rbCancella.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbCancella.Images.CheckedPressed = CType(resources.GetObject("rbCancella.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbCancella.Images.CheckedTracking = CType(resources.GetObject("rbCancella.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbCancella.Images.UncheckedNormal = CType(resources.GetObject("rbCancella.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbCancella.Images.UncheckedPressed = CType(resources.GetObject("rbCancella.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbCancella.Images.UncheckedTracking = CType(resources.GetObject("rbCancella.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbCancella.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbCancella.Location = New System.Drawing.Point(188, 32)
        Me.rbCancella.Name = "rbCancella"
        Me.rbCancella.Size = New System.Drawing.Size(116, 29)
        Me.rbCancella.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbCancella.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbCancella.TabIndex = 2
        Me.rbCancella.Tag = "1"
        Me.rbCancella.Values.Image = CType(resources.GetObject("rbCancella.Values.Image"), System.Drawing.Image)
        Me.rbCancella.Values.Text = "Cancella"
        Me.rbRettangolo.AutoSize = False
        Me.rbRettangolo.Images.CheckedNormal = CType(resources.GetObject("rbRettangolo.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbRettangolo.Images.CheckedPressed = CType(resources.GetObject("rbRettangolo.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbRettangolo.Images.CheckedTracking = CType(resources.GetObject("rbRettangolo.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbRettangolo.Images.UncheckedNormal = CType(resources.GetObject("rbRettangolo.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbRettangolo.Images.UncheckedPressed = CType(resources.GetObject("rbRettangolo.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbRettangolo.Images.UncheckedTracking = CType(resources.GetObject("rbRettangolo.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbRettangolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbRettangolo.Location = New System.Drawing.Point(304, 32)
        Me.rbRettangolo.Name = "rbRettangolo"
        Me.rbRettangolo.Size = New System.Drawing.Size(160, 29)
        Me.rbRettangolo.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbRettangolo.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRettangolo.TabIndex = 5
        Me.rbRettangolo.Tag = "6"
        Me.rbRettangolo.Values.Image = CType(resources.GetObject("rbRettangolo.Values.Image"), System.Drawing.Image)
        Me.rbRettangolo.Values.Text = "Rettangolo"
        Me.rbRettangoloPieno.AutoSize = False
        Me.rbRettangoloPieno.Images.CheckedNormal = CType(resources.GetObject("rbRettangoloPieno.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbRettangoloPieno.Images.CheckedPressed = CType(resources.GetObject("rbRettangoloPieno.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbRettangoloPieno.Images.CheckedTracking = CType(resources.GetObject("rbRettangoloPieno.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbRettangoloPieno.Images.UncheckedNormal = CType(resources.GetObject("rbRettangoloPieno.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbRettangoloPieno.Images.UncheckedPressed = CType(resources.GetObject("rbRettangoloPieno.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbRettangoloPieno.Images.UncheckedTracking = CType(resources.GetObject("rbRettangoloPieno.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbRettangoloPieno.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbRettangoloPieno.Location = New System.Drawing.Point(304, 61)
        Me.rbRettangoloPieno.Name = "rbRettangoloPieno"
        Me.rbRettangoloPieno.Size = New System.Drawing.Size(160, 29)
        Me.rbRettangoloPieno.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbRettangoloPieno.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRettangoloPieno.TabIndex = 6
        Me.rbRettangoloPieno.Tag = "7"
        Me.rbRettangoloPieno.Values.Image = CType(resources.GetObject("rbRettangoloPieno.Values.Image"), System.Drawing.Image)
        Me.rbRettangoloPieno.Values.Text = "Rettangolo Pieno"
        Me.rbCerchioPieno.AutoSize = False
        Me.rbCerchioPieno.Images.CheckedNormal = CType(resources.GetObject("rbCerchioPieno.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbCerchioPieno.Images.CheckedPressed = CType(resources.GetObject("rbCerchioPieno.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbCerchioPieno.Images.CheckedTracking = CType(resources.GetObject("rbCerchioPieno.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbCerchioPieno.Images.UncheckedNormal = CType(resources.GetObject("rbCerchioPieno.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbCerchioPieno.Images.UncheckedPressed = CType(resources.GetObject("rbCerchioPieno.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbCerchioPieno.Images.UncheckedTracking = CType(resources.GetObject("rbCerchioPieno.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbCerchioPieno.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbCerchioPieno.Location = New System.Drawing.Point(304, 3)
        Me.rbCerchioPieno.Name = "rbCerchioPieno"
        Me.rbCerchioPieno.Size = New System.Drawing.Size(160, 29)
        Me.rbCerchioPieno.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbCerchioPieno.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbCerchioPieno.TabIndex = 4
        Me.rbCerchioPieno.Tag = "5"
        Me.rbCerchioPieno.Values.Image = CType(resources.GetObject("rbCerchioPieno.Values.Image"), System.Drawing.Image)
        Me.rbCerchioPieno.Values.Text = "Cerchio Pieno"
        Me.rbRettangoloArr.AutoSize = False
        Me.rbRettangoloArr.Images.CheckedNormal = CType(resources.GetObject("rbRettangoloArr.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbRettangoloArr.Images.CheckedPressed = CType(resources.GetObject("rbRettangoloArr.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbRettangoloArr.Images.CheckedTracking = CType(resources.GetObject("rbRettangoloArr.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbRettangoloArr.Images.UncheckedNormal = CType(resources.GetObject("rbRettangoloArr.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbRettangoloArr.Images.UncheckedPressed = CType(resources.GetObject("rbRettangoloArr.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbRettangoloArr.Images.UncheckedTracking = CType(resources.GetObject("rbRettangoloArr.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbRettangoloArr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbRettangoloArr.Location = New System.Drawing.Point(304, 90)
        Me.rbRettangoloArr.Name = "rbRettangoloArr"
        Me.rbRettangoloArr.Size = New System.Drawing.Size(160, 29)
        Me.rbRettangoloArr.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbRettangoloArr.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbRettangoloArr.TabIndex = 7
        Me.rbRettangoloArr.Tag = "8"
        Me.rbRettangoloArr.Values.Image = CType(resources.GetObject("rbRettangoloArr.Values.Image"), System.Drawing.Image)
        Me.rbRettangoloArr.Values.Text = "Rett.Arrotondato"
        Me.rbRettangoloArrPieno.AutoSize = False
        Me.rbRettangoloArrPieno.Images.CheckedNormal = CType(resources.GetObject("rbRettangoloArrPieno.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbRettangoloArrPieno.Images.CheckedPressed = CType(resources.GetObject("rbRettangoloArrPieno.Images.CheckedPressed"), System.Drawing.Image)
    End Sub

#End Region

End Class
