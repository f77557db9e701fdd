<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditObj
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditObj))
        Me.PanelEditObj = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxProprieta = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnRight = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.rbBit1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbBit0 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnLeft = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblBitSelezionato = New System.Windows.Forms.Label()
        Me.cmbAltezza = New System.Windows.Forms.ComboBox()
        Me.cmbLarghezza = New System.Windows.Forms.ComboBox()
        Me.txtIndImg = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtTotImg = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblAltezza = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblLarghezza = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIndImg = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTotImg = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxObj = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblAvviso = New System.Windows.Forms.Label()
        Me.PicTmp = New System.Windows.Forms.PictureBox()
        Me.PicImmagini = New System.Windows.Forms.PictureBox()
        Me.lblIniDim = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.ToolStripEditObj = New System.Windows.Forms.ToolStrip()
        Me.tsbAnnulla = New System.Windows.Forms.ToolStripButton()
        Me.tsbApplica = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbInserisci = New System.Windows.Forms.ToolStripButton()
        Me.tsbAggiungi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSostituisci = New System.Windows.Forms.ToolStripButton()
        Me.tsbRimuovi = New System.Windows.Forms.ToolStripButton()
        Me.tsbEstrai = New System.Windows.Forms.ToolStripButton()
        CType(Me.PanelEditObj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEditObj.SuspendLayout()
        CType(Me.GroupBoxProprieta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxProprieta.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxProprieta.Panel.SuspendLayout()
        Me.GroupBoxProprieta.SuspendLayout()
        CType(Me.GroupBoxObj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxObj.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxObj.Panel.SuspendLayout()
        Me.GroupBoxObj.SuspendLayout()
        CType(Me.PicTmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImmagini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEditObj.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEditObj
        '
        Me.PanelEditObj.Controls.Add(Me.lblTitolo)
        Me.PanelEditObj.Controls.Add(Me.GroupBoxProprieta)
        Me.PanelEditObj.Controls.Add(Me.GroupBoxObj)
        Me.PanelEditObj.Controls.Add(Me.lblIniDim)
        Me.PanelEditObj.Controls.Add(Me.lblHelp)
        Me.PanelEditObj.Controls.Add(Me.ToolStripEditObj)
        Me.PanelEditObj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEditObj.Location = New System.Drawing.Point(0, 0)
        Me.PanelEditObj.Name = "PanelEditObj"
        Me.PanelEditObj.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelEditObj.Size = New System.Drawing.Size(628, 505)
        Me.PanelEditObj.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblTitolo.Location = New System.Drawing.Point(231, 3)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(385, 21)
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 37
        Me.lblTitolo.Values.Text = "Editor Immagini"
        '
        'GroupBoxProprieta
        '
        Me.GroupBoxProprieta.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.GroupBoxProprieta.Location = New System.Drawing.Point(231, 29)
        Me.GroupBoxProprieta.Name = "GroupBoxProprieta"
        '
        'GroupBoxProprieta.Panel
        '
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.btnRight)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.rbBit1)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.rbBit0)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.btnLeft)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.lblBitSelezionato)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.cmbAltezza)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.cmbLarghezza)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.txtIndImg)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.txtTotImg)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.lblAltezza)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.lblLarghezza)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.lblIndImg)
        Me.GroupBoxProprieta.Panel.Controls.Add(Me.lblTotImg)
        Me.GroupBoxProprieta.Size = New System.Drawing.Size(385, 151)
        Me.GroupBoxProprieta.TabIndex = 3
        Me.GroupBoxProprieta.Text = "Proprieta"
        Me.GroupBoxProprieta.Values.Heading = "Proprieta"
        Me.GroupBoxProprieta.Values.Image = CType(resources.GetObject("GroupBoxProprieta.Values.Image"), System.Drawing.Image)
        '
        'btnRight
        '
        Me.btnRight.Location = New System.Drawing.Point(193, 83)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(184, 38)
        Me.btnRight.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnRight.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnRight.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnRight.TabIndex = 1
        Me.btnRight.Values.Image = CType(resources.GetObject("btnRight.Values.Image"), System.Drawing.Image)
        Me.btnRight.Values.Text = "Immagine Successiva [F9]"
        '
        'rbBit1
        '
        Me.rbBit1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.rbBit1.Location = New System.Drawing.Point(50, 57)
        Me.rbBit1.Name = "rbBit1"
        Me.rbBit1.Size = New System.Drawing.Size(116, 20)
        Me.rbBit1.TabIndex = 10
        Me.rbBit1.Values.Text = "Immagini BIT = 1"
        '
        'rbBit0
        '
        Me.rbBit0.Checked = True
        Me.rbBit0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.rbBit0.Location = New System.Drawing.Point(50, 35)
        Me.rbBit0.Name = "rbBit0"
        Me.rbBit0.Size = New System.Drawing.Size(116, 20)
        Me.rbBit0.TabIndex = 9
        Me.rbBit0.Values.Text = "Immagini BIT = 0"
        '
        'btnLeft
        '
        Me.btnLeft.Location = New System.Drawing.Point(3, 83)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(184, 38)
        Me.btnLeft.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnLeft.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnLeft.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnLeft.TabIndex = 0
        Me.btnLeft.Values.Image = CType(resources.GetObject("btnLeft.Values.Image"), System.Drawing.Image)
        Me.btnLeft.Values.Text = "Immagine Precedente [F8]"
        '
        'lblBitSelezionato
        '
        Me.lblBitSelezionato.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblBitSelezionato.ForeColor = System.Drawing.Color.Black
        Me.lblBitSelezionato.Location = New System.Drawing.Point(7, 8)
        Me.lblBitSelezionato.Name = "lblBitSelezionato"
        Me.lblBitSelezionato.Size = New System.Drawing.Size(200, 25)
        Me.lblBitSelezionato.TabIndex = 4
        Me.lblBitSelezionato.Text = "Bit Selezionato : 0"
        Me.lblBitSelezionato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbAltezza
        '
        Me.cmbAltezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAltezza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAltezza.FormattingEnabled = True
        Me.cmbAltezza.Location = New System.Drawing.Point(298, 39)
        Me.cmbAltezza.Name = "cmbAltezza"
        Me.cmbAltezza.Size = New System.Drawing.Size(80, 21)
        Me.cmbAltezza.TabIndex = 8
        '
        'cmbLarghezza
        '
        Me.cmbLarghezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLarghezza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbLarghezza.FormattingEnabled = True
        Me.cmbLarghezza.Location = New System.Drawing.Point(298, 12)
        Me.cmbLarghezza.Name = "cmbLarghezza"
        Me.cmbLarghezza.Size = New System.Drawing.Size(80, 21)
        Me.cmbLarghezza.TabIndex = 7
        '
        'txtIndImg
        '
        Me.txtIndImg.Location = New System.Drawing.Point(127, 35)
        Me.txtIndImg.MaxLength = 40
        Me.txtIndImg.Name = "txtIndImg"
        Me.txtIndImg.Size = New System.Drawing.Size(80, 20)
        Me.txtIndImg.TabIndex = 6
        Me.txtIndImg.Text = "0"
        Me.txtIndImg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotImg
        '
        Me.txtTotImg.Location = New System.Drawing.Point(127, 8)
        Me.txtTotImg.MaxLength = 40
        Me.txtTotImg.Name = "txtTotImg"
        Me.txtTotImg.ReadOnly = True
        Me.txtTotImg.Size = New System.Drawing.Size(80, 20)
        Me.txtTotImg.TabIndex = 5
        Me.txtTotImg.Text = "0"
        Me.txtTotImg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAltezza
        '
        Me.lblAltezza.AutoSize = False
        Me.lblAltezza.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblAltezza.Location = New System.Drawing.Point(213, 39)
        Me.lblAltezza.Name = "lblAltezza"
        Me.lblAltezza.Size = New System.Drawing.Size(85, 21)
        Me.lblAltezza.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAltezza.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAltezza.TabIndex = 3
        Me.lblAltezza.Values.Text = "Versione : "
        '
        'lblLarghezza
        '
        Me.lblLarghezza.AutoSize = False
        Me.lblLarghezza.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblLarghezza.Location = New System.Drawing.Point(213, 12)
        Me.lblLarghezza.Name = "lblLarghezza"
        Me.lblLarghezza.Size = New System.Drawing.Size(85, 21)
        Me.lblLarghezza.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLarghezza.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLarghezza.TabIndex = 2
        Me.lblLarghezza.Values.Text = "Larghezza :"
        '
        'lblIndImg
        '
        Me.lblIndImg.AutoSize = False
        Me.lblIndImg.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblIndImg.Location = New System.Drawing.Point(3, 35)
        Me.lblIndImg.Name = "lblIndImg"
        Me.lblIndImg.Size = New System.Drawing.Size(118, 21)
        Me.lblIndImg.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIndImg.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIndImg.TabIndex = 1
        Me.lblIndImg.Values.Text = "Indice Immagine :"
        '
        'lblTotImg
        '
        Me.lblTotImg.AutoSize = False
        Me.lblTotImg.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblTotImg.Location = New System.Drawing.Point(3, 8)
        Me.lblTotImg.Name = "lblTotImg"
        Me.lblTotImg.Size = New System.Drawing.Size(118, 21)
        Me.lblTotImg.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTotImg.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTotImg.TabIndex = 0
        Me.lblTotImg.Values.Text = "Totale Immagini :"
        '
        'GroupBoxObj
        '
        Me.GroupBoxObj.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.GroupBoxObj.Location = New System.Drawing.Point(231, 186)
        Me.GroupBoxObj.Name = "GroupBoxObj"
        '
        'GroupBoxObj.Panel
        '
        Me.GroupBoxObj.Panel.Controls.Add(Me.lblAvviso)
        Me.GroupBoxObj.Panel.Controls.Add(Me.PicTmp)
        Me.GroupBoxObj.Panel.Controls.Add(Me.PicImmagini)
        Me.GroupBoxObj.Size = New System.Drawing.Size(385, 307)
        Me.GroupBoxObj.TabIndex = 2
        Me.GroupBoxObj.Text = "Immagini"
        Me.GroupBoxObj.Values.Heading = "Immagini"
        Me.GroupBoxObj.Values.Image = CType(resources.GetObject("GroupBoxObj.Values.Image"), System.Drawing.Image)
        '
        'lblAvviso
        '
        Me.lblAvviso.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAvviso.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblAvviso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAvviso.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvviso.ForeColor = System.Drawing.Color.Black
        Me.lblAvviso.Image = CType(resources.GetObject("lblAvviso.Image"), System.Drawing.Image)
        Me.lblAvviso.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAvviso.Location = New System.Drawing.Point(79, 69)
        Me.lblAvviso.Name = "lblAvviso"
        Me.lblAvviso.Size = New System.Drawing.Size(219, 112)
        Me.lblAvviso.TabIndex = 2
        Me.lblAvviso.Text = "Nessuna Immagine caricata!"
        Me.lblAvviso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAvviso.Visible = False
        '
        'PicTmp
        '
        Me.PicTmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicTmp.Location = New System.Drawing.Point(16, 330)
        Me.PicTmp.Name = "PicTmp"
        Me.PicTmp.Size = New System.Drawing.Size(50, 54)
        Me.PicTmp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTmp.TabIndex = 27
        Me.PicTmp.TabStop = False
        Me.PicTmp.Visible = False
        '
        'PicImmagini
        '
        Me.PicImmagini.BackColor = System.Drawing.Color.Gainsboro
        Me.PicImmagini.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicImmagini.Location = New System.Drawing.Point(16, 3)
        Me.PicImmagini.Name = "PicImmagini"
        Me.PicImmagini.Size = New System.Drawing.Size(348, 277)
        Me.PicImmagini.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicImmagini.TabIndex = 4
        Me.PicImmagini.TabStop = False
        '
        'lblIniDim
        '
        Me.lblIniDim.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblIniDim.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIniDim.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIniDim.ForeColor = System.Drawing.Color.Black
        Me.lblIniDim.Image = CType(resources.GetObject("lblIniDim.Image"), System.Drawing.Image)
        Me.lblIniDim.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblIniDim.Location = New System.Drawing.Point(12, 379)
        Me.lblIniDim.Name = "lblIniDim"
        Me.lblIniDim.Size = New System.Drawing.Size(179, 70)
        Me.lblIniDim.TabIndex = 36
        Me.lblIniDim.Text = "N.B.: Inizialmente, verranno impostate le dimensioni della PRIMA IMMAGINE INSERIT" & _
            "A!"
        Me.lblIniDim.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblIniDim.Visible = False
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Black
        Me.lblHelp.Image = CType(resources.GetObject("lblHelp.Image"), System.Drawing.Image)
        Me.lblHelp.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHelp.Location = New System.Drawing.Point(12, 449)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(179, 44)
        Me.lblHelp.TabIndex = 1
        Me.lblHelp.Text = "Immagine visualizzata con lo Zoom : 100 % !"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHelp.Visible = False
        '
        'ToolStripEditObj
        '
        Me.ToolStripEditObj.AutoSize = False
        Me.ToolStripEditObj.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStripEditObj.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripEditObj.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEditObj.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripEditObj.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAnnulla, Me.tsbApplica, Me.ToolStripSeparator1, Me.tsbInserisci, Me.tsbAggiungi, Me.ToolStripSeparator2, Me.tsbSostituisci, Me.tsbRimuovi, Me.tsbEstrai})
        Me.ToolStripEditObj.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEditObj.Name = "ToolStripEditObj"
        Me.ToolStripEditObj.Size = New System.Drawing.Size(204, 505)
        Me.ToolStripEditObj.TabIndex = 0
        '
        'tsbAnnulla
        '
        Me.tsbAnnulla.AutoSize = False
        Me.tsbAnnulla.Image = CType(resources.GetObject("tsbAnnulla.Image"), System.Drawing.Image)
        Me.tsbAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbAnnulla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAnnulla.Name = "tsbAnnulla"
        Me.tsbAnnulla.Size = New System.Drawing.Size(210, 48)
        Me.tsbAnnulla.Text = "Annulla [ESC]"
        '
        'tsbApplica
        '
        Me.tsbApplica.AutoSize = False
        Me.tsbApplica.Image = CType(resources.GetObject("tsbApplica.Image"), System.Drawing.Image)
        Me.tsbApplica.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbApplica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbApplica.Name = "tsbApplica"
        Me.tsbApplica.Size = New System.Drawing.Size(210, 48)
        Me.tsbApplica.Text = "Applica [ENTER]"
        Me.tsbApplica.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(227, 6)
        '
        'tsbInserisci
        '
        Me.tsbInserisci.AutoSize = False
        Me.tsbInserisci.Image = CType(resources.GetObject("tsbInserisci.Image"), System.Drawing.Image)
        Me.tsbInserisci.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbInserisci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInserisci.Name = "tsbInserisci"
        Me.tsbInserisci.Size = New System.Drawing.Size(210, 48)
        Me.tsbInserisci.Text = "Inserisci Immagine [F3]"
        '
        'tsbAggiungi
        '
        Me.tsbAggiungi.AutoSize = False
        Me.tsbAggiungi.Image = CType(resources.GetObject("tsbAggiungi.Image"), System.Drawing.Image)
        Me.tsbAggiungi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbAggiungi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAggiungi.Name = "tsbAggiungi"
        Me.tsbAggiungi.Size = New System.Drawing.Size(210, 48)
        Me.tsbAggiungi.Text = "Aggiungi Immagine  [F4]"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(227, 6)
        '
        'tsbSostituisci
        '
        Me.tsbSostituisci.AutoSize = False
        Me.tsbSostituisci.Image = CType(resources.GetObject("tsbSostituisci.Image"), System.Drawing.Image)
        Me.tsbSostituisci.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbSostituisci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSostituisci.Name = "tsbSostituisci"
        Me.tsbSostituisci.Size = New System.Drawing.Size(210, 48)
        Me.tsbSostituisci.Text = "Sostituisci Immagine [F5]"
        '
        'tsbRimuovi
        '
        Me.tsbRimuovi.AutoSize = False
        Me.tsbRimuovi.Image = CType(resources.GetObject("tsbRimuovi.Image"), System.Drawing.Image)
        Me.tsbRimuovi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbRimuovi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRimuovi.Name = "tsbRimuovi"
        Me.tsbRimuovi.Size = New System.Drawing.Size(210, 48)
        Me.tsbRimuovi.Text = "Rimuovi Immagine [F6]"
        '
        'tsbEstrai
        '
        Me.tsbEstrai.AutoSize = False
        Me.tsbEstrai.Image = CType(resources.GetObject("tsbEstrai.Image"), System.Drawing.Image)
        Me.tsbEstrai.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbEstrai.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEstrai.Name = "tsbEstrai"
        Me.tsbEstrai.Size = New System.Drawing.Size(210, 48)
        Me.tsbEstrai.Text = "Estrai Immagine [F7]"
        '
        'frmEditObj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 505)
        Me.Controls.Add(Me.PanelEditObj)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditObj"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editor Immagini"
        CType(Me.PanelEditObj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEditObj.ResumeLayout(False)
        CType(Me.GroupBoxProprieta.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxProprieta.Panel.ResumeLayout(False)
        Me.GroupBoxProprieta.Panel.PerformLayout()
        CType(Me.GroupBoxProprieta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxProprieta.ResumeLayout(False)
        CType(Me.GroupBoxObj.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxObj.Panel.ResumeLayout(False)
        CType(Me.GroupBoxObj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxObj.ResumeLayout(False)
        CType(Me.PicTmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImmagini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEditObj.ResumeLayout(False)
        Me.ToolStripEditObj.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEditObj As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' Questa chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub
    Friend WithEvents ToolStripEditObj As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAnnulla As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbApplica As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbInserisci As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAggiungi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSostituisci As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRimuovi As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEstrai As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBoxObj As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents PicImmagini As System.Windows.Forms.PictureBox
    Friend WithEvents PicTmp As System.Windows.Forms.PictureBox
    Friend WithEvents btnLeft As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblAvviso As System.Windows.Forms.Label
    Friend WithEvents btnRight As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBoxProprieta As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Private WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents txtIndImg As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtTotImg As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblAltezza As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLarghezza As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIndImg As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTotImg As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbBit0 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbBit1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblBitSelezionato As System.Windows.Forms.Label
    Friend WithEvents cmbAltezza As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLarghezza As System.Windows.Forms.ComboBox
    Private WithEvents lblIniDim As System.Windows.Forms.Label
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
