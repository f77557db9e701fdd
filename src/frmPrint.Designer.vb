<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.PanelPrint = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.PicPrint = New System.Windows.Forms.PictureBox
        Me.GroupBoxPlc = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.chkFunctionBlock = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblANet = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbANet = New System.Windows.Forms.ComboBox
        Me.cmbDaNet = New System.Windows.Forms.ComboBox
        Me.lblDaNet = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkPlc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblHelp2 = New System.Windows.Forms.Label
        Me.lblHelp1 = New System.Windows.Forms.Label
        Me.GroupBoxPagine = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblAAlr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDaAlr = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblAPag = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbAAlr = New System.Windows.Forms.ComboBox
        Me.cmbAPag = New System.Windows.Forms.ComboBox
        Me.cmbDaAlr = New System.Windows.Forms.ComboBox
        Me.cmbDaPag = New System.Windows.Forms.ComboBox
        Me.lblDaPag = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkVarBitStr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkVarStringa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkVariabili = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAllarmi = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkMacro = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.picMacro = New System.Windows.Forms.PictureBox
        Me.chkPagine = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkOpzioniProgetto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkInfoProgetto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.GroupBoxLingue = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.clbLingue = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
        Me.rbLingueSelezionate = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbTutte = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblAttendere = New System.Windows.Forms.Label
        Me.btnAnteprima = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnPageSetup = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnStampa = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.PictureBox = New System.Windows.Forms.PictureBox
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        CType(Me.PanelPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPrint.SuspendLayout()
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPlc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPlc.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPlc.Panel.SuspendLayout()
        Me.GroupBoxPlc.SuspendLayout()
        CType(Me.GroupBoxPagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPagine.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPagine.Panel.SuspendLayout()
        Me.GroupBoxPagine.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMacro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxLingue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxLingue.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxLingue.Panel.SuspendLayout()
        Me.GroupBoxLingue.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelPrint
        '
        Me.PanelPrint.Controls.Add(Me.PicPrint)
        Me.PanelPrint.Controls.Add(Me.GroupBoxPlc)
        Me.PanelPrint.Controls.Add(Me.lblTitolo)
        Me.PanelPrint.Controls.Add(Me.lblHelp2)
        Me.PanelPrint.Controls.Add(Me.lblHelp1)
        Me.PanelPrint.Controls.Add(Me.GroupBoxPagine)
        Me.PanelPrint.Controls.Add(Me.GroupBoxLingue)
        Me.PanelPrint.Controls.Add(Me.lblAttendere)
        Me.PanelPrint.Controls.Add(Me.btnAnteprima)
        Me.PanelPrint.Controls.Add(Me.btnPageSetup)
        Me.PanelPrint.Controls.Add(Me.btnStampa)
        Me.PanelPrint.Controls.Add(Me.btnEsci)
        Me.PanelPrint.Controls.Add(Me.PictureBox)
        Me.PanelPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPrint.Location = New System.Drawing.Point(0, 0)
        Me.PanelPrint.Name = "PanelPrint"
        Me.PanelPrint.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.PanelPrint.Size = New System.Drawing.Size(774, 407)
        Me.PanelPrint.TabIndex = 0
        '
        'PicPrint
        '
        Me.PicPrint.BackColor = System.Drawing.Color.Black
        Me.PicPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicPrint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicPrint.Location = New System.Drawing.Point(12, 390)
        Me.PicPrint.Name = "PicPrint"
        Me.PicPrint.Size = New System.Drawing.Size(75, 51)
        Me.PicPrint.TabIndex = 52
        Me.PicPrint.TabStop = False
        Me.PicPrint.Visible = False
        '
        'GroupBoxPlc
        '
        Me.GroupBoxPlc.Location = New System.Drawing.Point(361, 215)
        Me.GroupBoxPlc.Name = "GroupBoxPlc"
        '
        'GroupBoxPlc.Panel
        '
        Me.GroupBoxPlc.Panel.Controls.Add(Me.chkFunctionBlock)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.lblANet)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.cmbANet)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.cmbDaNet)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.lblDaNet)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.chkSimbolico)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.chkPlc)
        Me.GroupBoxPlc.Size = New System.Drawing.Size(212, 137)
        Me.GroupBoxPlc.TabIndex = 3
        Me.GroupBoxPlc.Text = "PLC"
        Me.GroupBoxPlc.Values.Heading = "PLC"
        Me.GroupBoxPlc.Values.Image = CType(resources.GetObject("GroupBoxPlc.Values.Image"), System.Drawing.Image)
        '
        'chkFunctionBlock
        '
        Me.chkFunctionBlock.AutoSize = False
        Me.chkFunctionBlock.Checked = True
        Me.chkFunctionBlock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFunctionBlock.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkFunctionBlock.Location = New System.Drawing.Point(8, 83)
        Me.chkFunctionBlock.Name = "chkFunctionBlock"
        Me.chkFunctionBlock.Size = New System.Drawing.Size(192, 27)
        Me.chkFunctionBlock.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkFunctionBlock.TabIndex = 11
        Me.chkFunctionBlock.Text = "Blocchi Funzione"
        Me.chkFunctionBlock.Values.Image = CType(resources.GetObject("chkFunctionBlock.Values.Image"), System.Drawing.Image)
        Me.chkFunctionBlock.Values.Text = "Blocchi Funzione"
        '
        'lblANet
        '
        Me.lblANet.AutoSize = False
        Me.lblANet.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblANet.Location = New System.Drawing.Point(103, 30)
        Me.lblANet.Name = "lblANet"
        Me.lblANet.Size = New System.Drawing.Size(46, 27)
        Me.lblANet.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblANet.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblANet.TabIndex = 9
        Me.lblANet.Values.Text = "To :"
        '
        'cmbANet
        '
        Me.cmbANet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbANet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbANet.FormattingEnabled = True
        Me.cmbANet.Location = New System.Drawing.Point(149, 33)
        Me.cmbANet.Name = "cmbANet"
        Me.cmbANet.Size = New System.Drawing.Size(49, 21)
        Me.cmbANet.TabIndex = 10
        '
        'cmbDaNet
        '
        Me.cmbDaNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDaNet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbDaNet.FormattingEnabled = True
        Me.cmbDaNet.Location = New System.Drawing.Point(54, 33)
        Me.cmbDaNet.Name = "cmbDaNet"
        Me.cmbDaNet.Size = New System.Drawing.Size(49, 21)
        Me.cmbDaNet.TabIndex = 8
        '
        'lblDaNet
        '
        Me.lblDaNet.AutoSize = False
        Me.lblDaNet.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblDaNet.Location = New System.Drawing.Point(8, 30)
        Me.lblDaNet.Name = "lblDaNet"
        Me.lblDaNet.Size = New System.Drawing.Size(46, 27)
        Me.lblDaNet.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDaNet.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaNet.TabIndex = 7
        Me.lblDaNet.Values.Text = "From :"
        '
        'chkSimbolico
        '
        Me.chkSimbolico.AutoSize = False
        Me.chkSimbolico.Checked = True
        Me.chkSimbolico.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSimbolico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkSimbolico.Location = New System.Drawing.Point(8, 58)
        Me.chkSimbolico.Name = "chkSimbolico"
        Me.chkSimbolico.Size = New System.Drawing.Size(192, 27)
        Me.chkSimbolico.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkSimbolico.TabIndex = 1
        Me.chkSimbolico.Text = "Simbolico"
        Me.chkSimbolico.Values.Image = CType(resources.GetObject("chkSimbolico.Values.Image"), System.Drawing.Image)
        Me.chkSimbolico.Values.Text = "Simbolico"
        '
        'chkPlc
        '
        Me.chkPlc.AutoSize = False
        Me.chkPlc.Checked = True
        Me.chkPlc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlc.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkPlc.Location = New System.Drawing.Point(8, 3)
        Me.chkPlc.Name = "chkPlc"
        Me.chkPlc.Size = New System.Drawing.Size(192, 27)
        Me.chkPlc.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkPlc.TabIndex = 0
        Me.chkPlc.Text = "Lista Istruzioni"
        Me.chkPlc.Values.Image = CType(resources.GetObject("chkPlc.Values.Image"), System.Drawing.Image)
        Me.chkPlc.Values.Text = "Lista Istruzioni"
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblTitolo.Location = New System.Drawing.Point(19, 7)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(554, 21)
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Values.Text = "Selezionare gli elementi da stampare :"
        '
        'lblHelp2
        '
        Me.lblHelp2.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblHelp2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp2.ForeColor = System.Drawing.Color.Black
        Me.lblHelp2.Image = CType(resources.GetObject("lblHelp2.Image"), System.Drawing.Image)
        Me.lblHelp2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHelp2.Location = New System.Drawing.Point(12, 375)
        Me.lblHelp2.Name = "lblHelp2"
        Me.lblHelp2.Size = New System.Drawing.Size(561, 20)
        Me.lblHelp2.TabIndex = 10
        Me.lblHelp2.Text = "2. Simbolici : vengono stampati solo quelli con un valore definito (Simbolico e/o " & _
            "Commento)"
        Me.lblHelp2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHelp1
        '
        Me.lblHelp1.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblHelp1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp1.ForeColor = System.Drawing.Color.Black
        Me.lblHelp1.Image = CType(resources.GetObject("lblHelp1.Image"), System.Drawing.Image)
        Me.lblHelp1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHelp1.Location = New System.Drawing.Point(12, 355)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(561, 20)
        Me.lblHelp1.TabIndex = 9
        Me.lblHelp1.Text = "1. Le Pagine vengono stampate con lo Zoom selezionato! [ 100 % ]"
        Me.lblHelp1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxPagine
        '
        Me.GroupBoxPagine.Location = New System.Drawing.Point(12, 34)
        Me.GroupBoxPagine.Name = "GroupBoxPagine"
        '
        'GroupBoxPagine.Panel
        '
        Me.GroupBoxPagine.Panel.Controls.Add(Me.lblAAlr)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.lblDaAlr)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.lblAPag)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.cmbAAlr)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.cmbAPag)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.cmbDaAlr)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.cmbDaPag)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.lblDaPag)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.chkVarBitStr)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.chkVarStringa)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.PictureBox2)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.PictureBox1)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.chkVariabili)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.chkAllarmi)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.chkMacro)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.picMacro)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.chkPagine)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.chkOpzioniProgetto)
        Me.GroupBoxPagine.Panel.Controls.Add(Me.chkInfoProgetto)
        Me.GroupBoxPagine.Size = New System.Drawing.Size(336, 318)
        Me.GroupBoxPagine.TabIndex = 1
        Me.GroupBoxPagine.Text = "Pagine"
        Me.GroupBoxPagine.Values.Heading = "Pagine"
        Me.GroupBoxPagine.Values.Image = CType(resources.GetObject("GroupBoxPagine.Values.Image"), System.Drawing.Image)
        '
        'lblAAlr
        '
        Me.lblAAlr.AutoSize = False
        Me.lblAAlr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblAAlr.Location = New System.Drawing.Point(223, 132)
        Me.lblAAlr.Name = "lblAAlr"
        Me.lblAAlr.Size = New System.Drawing.Size(46, 27)
        Me.lblAAlr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAAlr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAAlr.TabIndex = 11
        Me.lblAAlr.Values.Text = "To :"
        '
        'lblDaAlr
        '
        Me.lblDaAlr.AutoSize = False
        Me.lblDaAlr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblDaAlr.Location = New System.Drawing.Point(116, 132)
        Me.lblDaAlr.Name = "lblDaAlr"
        Me.lblDaAlr.Size = New System.Drawing.Size(46, 27)
        Me.lblDaAlr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDaAlr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaAlr.TabIndex = 9
        Me.lblDaAlr.Values.Text = "From :"
        '
        'lblAPag
        '
        Me.lblAPag.AutoSize = False
        Me.lblAPag.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblAPag.Location = New System.Drawing.Point(223, 66)
        Me.lblAPag.Name = "lblAPag"
        Me.lblAPag.Size = New System.Drawing.Size(46, 27)
        Me.lblAPag.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAPag.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAPag.TabIndex = 5
        Me.lblAPag.Values.Text = "To :"
        '
        'cmbAAlr
        '
        Me.cmbAAlr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAAlr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAAlr.FormattingEnabled = True
        Me.cmbAAlr.Location = New System.Drawing.Point(275, 135)
        Me.cmbAAlr.Name = "cmbAAlr"
        Me.cmbAAlr.Size = New System.Drawing.Size(49, 21)
        Me.cmbAAlr.TabIndex = 12
        '
        'cmbAPag
        '
        Me.cmbAPag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAPag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbAPag.FormattingEnabled = True
        Me.cmbAPag.Location = New System.Drawing.Point(275, 69)
        Me.cmbAPag.Name = "cmbAPag"
        Me.cmbAPag.Size = New System.Drawing.Size(49, 21)
        Me.cmbAPag.TabIndex = 6
        '
        'cmbDaAlr
        '
        Me.cmbDaAlr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDaAlr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbDaAlr.FormattingEnabled = True
        Me.cmbDaAlr.Location = New System.Drawing.Point(168, 135)
        Me.cmbDaAlr.Name = "cmbDaAlr"
        Me.cmbDaAlr.Size = New System.Drawing.Size(49, 21)
        Me.cmbDaAlr.TabIndex = 10
        '
        'cmbDaPag
        '
        Me.cmbDaPag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDaPag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbDaPag.FormattingEnabled = True
        Me.cmbDaPag.Location = New System.Drawing.Point(168, 69)
        Me.cmbDaPag.Name = "cmbDaPag"
        Me.cmbDaPag.Size = New System.Drawing.Size(49, 21)
        Me.cmbDaPag.TabIndex = 4
        '
        'lblDaPag
        '
        Me.lblDaPag.AutoSize = False
        Me.lblDaPag.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblDaPag.Location = New System.Drawing.Point(116, 66)
        Me.lblDaPag.Name = "lblDaPag"
        Me.lblDaPag.Size = New System.Drawing.Size(46, 27)
        Me.lblDaPag.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDaPag.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaPag.TabIndex = 3
        Me.lblDaPag.Values.Text = "From :"
        '
        'chkVarBitStr
        '
        Me.chkVarBitStr.AutoSize = False
        Me.chkVarBitStr.Checked = True
        Me.chkVarBitStr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVarBitStr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkVarBitStr.Location = New System.Drawing.Point(48, 231)
        Me.chkVarBitStr.Name = "chkVarBitStr"
        Me.chkVarBitStr.Size = New System.Drawing.Size(197, 27)
        Me.chkVarBitStr.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkVarBitStr.TabIndex = 15
        Me.chkVarBitStr.Text = "Variabili Bit Stringa"
        Me.chkVarBitStr.Values.Image = CType(resources.GetObject("chkVarBitStr.Values.Image"), System.Drawing.Image)
        Me.chkVarBitStr.Values.Text = "Variabili Bit Stringa"
        '
        'chkVarStringa
        '
        Me.chkVarStringa.AutoSize = False
        Me.chkVarStringa.Checked = True
        Me.chkVarStringa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVarStringa.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkVarStringa.Location = New System.Drawing.Point(48, 198)
        Me.chkVarStringa.Name = "chkVarStringa"
        Me.chkVarStringa.Size = New System.Drawing.Size(197, 27)
        Me.chkVarStringa.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkVarStringa.TabIndex = 14
        Me.chkVarStringa.Text = "Variabili Stringa"
        Me.chkVarStringa.Values.Image = CType(resources.GetObject("chkVarStringa.Values.Image"), System.Drawing.Image)
        Me.chkVarStringa.Values.Text = "Variabili Stringa"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 228)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 71
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 195)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 70
        Me.PictureBox1.TabStop = False
        '
        'chkVariabili
        '
        Me.chkVariabili.AutoSize = False
        Me.chkVariabili.Checked = True
        Me.chkVariabili.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVariabili.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkVariabili.Location = New System.Drawing.Point(3, 165)
        Me.chkVariabili.Name = "chkVariabili"
        Me.chkVariabili.Size = New System.Drawing.Size(242, 27)
        Me.chkVariabili.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkVariabili.TabIndex = 13
        Me.chkVariabili.Text = "Variabili"
        Me.chkVariabili.Values.Image = CType(resources.GetObject("chkVariabili.Values.Image"), System.Drawing.Image)
        Me.chkVariabili.Values.Text = "Variabili"
        '
        'chkAllarmi
        '
        Me.chkAllarmi.AutoSize = False
        Me.chkAllarmi.Checked = True
        Me.chkAllarmi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllarmi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkAllarmi.Location = New System.Drawing.Point(3, 132)
        Me.chkAllarmi.Name = "chkAllarmi"
        Me.chkAllarmi.Size = New System.Drawing.Size(107, 27)
        Me.chkAllarmi.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkAllarmi.TabIndex = 8
        Me.chkAllarmi.Text = "Allarmi"
        Me.chkAllarmi.Values.Image = CType(resources.GetObject("chkAllarmi.Values.Image"), System.Drawing.Image)
        Me.chkAllarmi.Values.Text = "Allarmi"
        '
        'chkMacro
        '
        Me.chkMacro.AutoSize = False
        Me.chkMacro.Checked = True
        Me.chkMacro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMacro.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkMacro.Location = New System.Drawing.Point(48, 99)
        Me.chkMacro.Name = "chkMacro"
        Me.chkMacro.Size = New System.Drawing.Size(197, 27)
        Me.chkMacro.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkMacro.TabIndex = 7
        Me.chkMacro.Text = "Macro"
        Me.chkMacro.Values.Image = CType(resources.GetObject("chkMacro.Values.Image"), System.Drawing.Image)
        Me.chkMacro.Values.Text = "Macro"
        '
        'picMacro
        '
        Me.picMacro.BackColor = System.Drawing.Color.Transparent
        Me.picMacro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picMacro.Image = CType(resources.GetObject("picMacro.Image"), System.Drawing.Image)
        Me.picMacro.Location = New System.Drawing.Point(3, 96)
        Me.picMacro.Name = "picMacro"
        Me.picMacro.Size = New System.Drawing.Size(39, 32)
        Me.picMacro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMacro.TabIndex = 66
        Me.picMacro.TabStop = False
        '
        'chkPagine
        '
        Me.chkPagine.AutoSize = False
        Me.chkPagine.Checked = True
        Me.chkPagine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkPagine.Location = New System.Drawing.Point(3, 66)
        Me.chkPagine.Name = "chkPagine"
        Me.chkPagine.Size = New System.Drawing.Size(107, 27)
        Me.chkPagine.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkPagine.TabIndex = 2
        Me.chkPagine.Text = "Pagine"
        Me.chkPagine.Values.Image = CType(resources.GetObject("chkPagine.Values.Image"), System.Drawing.Image)
        Me.chkPagine.Values.Text = "Pagine"
        '
        'chkOpzioniProgetto
        '
        Me.chkOpzioniProgetto.AutoSize = False
        Me.chkOpzioniProgetto.Checked = True
        Me.chkOpzioniProgetto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpzioniProgetto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkOpzioniProgetto.Location = New System.Drawing.Point(3, 36)
        Me.chkOpzioniProgetto.Name = "chkOpzioniProgetto"
        Me.chkOpzioniProgetto.Size = New System.Drawing.Size(242, 27)
        Me.chkOpzioniProgetto.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkOpzioniProgetto.TabIndex = 1
        Me.chkOpzioniProgetto.Text = "Opzioni Progetto"
        Me.chkOpzioniProgetto.Values.Image = CType(resources.GetObject("chkOpzioniProgetto.Values.Image"), System.Drawing.Image)
        Me.chkOpzioniProgetto.Values.Text = "Opzioni Progetto"
        '
        'chkInfoProgetto
        '
        Me.chkInfoProgetto.AutoSize = False
        Me.chkInfoProgetto.Checked = True
        Me.chkInfoProgetto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInfoProgetto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkInfoProgetto.Location = New System.Drawing.Point(3, 4)
        Me.chkInfoProgetto.Name = "chkInfoProgetto"
        Me.chkInfoProgetto.Size = New System.Drawing.Size(242, 27)
        Me.chkInfoProgetto.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkInfoProgetto.TabIndex = 0
        Me.chkInfoProgetto.Text = "Informazioni Progetto"
        Me.chkInfoProgetto.Values.Image = CType(resources.GetObject("chkInfoProgetto.Values.Image"), System.Drawing.Image)
        Me.chkInfoProgetto.Values.Text = "Informazioni Progetto"
        '
        'GroupBoxLingue
        '
        Me.GroupBoxLingue.Location = New System.Drawing.Point(361, 34)
        Me.GroupBoxLingue.Name = "GroupBoxLingue"
        '
        'GroupBoxLingue.Panel
        '
        Me.GroupBoxLingue.Panel.Controls.Add(Me.clbLingue)
        Me.GroupBoxLingue.Panel.Controls.Add(Me.rbLingueSelezionate)
        Me.GroupBoxLingue.Panel.Controls.Add(Me.rbTutte)
        Me.GroupBoxLingue.Size = New System.Drawing.Size(212, 175)
        Me.GroupBoxLingue.TabIndex = 2
        Me.GroupBoxLingue.Text = "Lingue da stampare"
        Me.GroupBoxLingue.Values.Heading = "Lingue da stampare"
        Me.GroupBoxLingue.Values.Image = CType(resources.GetObject("GroupBoxLingue.Values.Image"), System.Drawing.Image)
        '
        'clbLingue
        '
        Me.clbLingue.CheckOnClick = True
        Me.clbLingue.Location = New System.Drawing.Point(13, 52)
        Me.clbLingue.Name = "clbLingue"
        Me.clbLingue.Size = New System.Drawing.Size(182, 89)
        Me.clbLingue.TabIndex = 2
        '
        'rbLingueSelezionate
        '
        Me.rbLingueSelezionate.AutoSize = False
        Me.rbLingueSelezionate.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbLingueSelezionate.Location = New System.Drawing.Point(13, 26)
        Me.rbLingueSelezionate.Name = "rbLingueSelezionate"
        Me.rbLingueSelezionate.Size = New System.Drawing.Size(182, 20)
        Me.rbLingueSelezionate.TabIndex = 1
        Me.rbLingueSelezionate.Values.Text = "Solo quelle selezionate :"
        '
        'rbTutte
        '
        Me.rbTutte.AutoSize = False
        Me.rbTutte.Checked = True
        Me.rbTutte.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbTutte.Location = New System.Drawing.Point(13, 4)
        Me.rbTutte.Name = "rbTutte"
        Me.rbTutte.Size = New System.Drawing.Size(182, 20)
        Me.rbTutte.TabIndex = 0
        Me.rbTutte.Values.Text = "Tutte le Lingue"
        '
        'lblAttendere
        '
        Me.lblAttendere.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAttendere.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblAttendere.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAttendere.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendere.ForeColor = System.Drawing.Color.Black
        Me.lblAttendere.Image = CType(resources.GetObject("lblAttendere.Image"), System.Drawing.Image)
        Me.lblAttendere.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAttendere.Location = New System.Drawing.Point(579, 138)
        Me.lblAttendere.Name = "lblAttendere"
        Me.lblAttendere.Size = New System.Drawing.Size(183, 56)
        Me.lblAttendere.TabIndex = 4
        Me.lblAttendere.Text = "Attendere Prego"
        Me.lblAttendere.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAttendere.Visible = False
        '
        'btnAnteprima
        '
        Me.btnAnteprima.Location = New System.Drawing.Point(579, 197)
        Me.btnAnteprima.Name = "btnAnteprima"
        Me.btnAnteprima.Size = New System.Drawing.Size(183, 45)
        Me.btnAnteprima.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAnteprima.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnteprima.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnAnteprima.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAnteprima.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnteprima.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnteprima.TabIndex = 5
        Me.btnAnteprima.Values.Image = CType(resources.GetObject("btnAnteprima.Values.Image"), System.Drawing.Image)
        Me.btnAnteprima.Values.Text = "Anteprima di Stampa [F1]"
        '
        'btnPageSetup
        '
        Me.btnPageSetup.Location = New System.Drawing.Point(579, 248)
        Me.btnPageSetup.Name = "btnPageSetup"
        Me.btnPageSetup.Size = New System.Drawing.Size(183, 45)
        Me.btnPageSetup.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPageSetup.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPageSetup.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnPageSetup.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnPageSetup.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPageSetup.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnPageSetup.TabIndex = 6
        Me.btnPageSetup.Values.Image = CType(resources.GetObject("btnPageSetup.Values.Image"), System.Drawing.Image)
        Me.btnPageSetup.Values.Text = "Impostazioni Pagina [F2]"
        '
        'btnStampa
        '
        Me.btnStampa.Location = New System.Drawing.Point(579, 299)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(183, 45)
        Me.btnStampa.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnStampa.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStampa.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnStampa.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnStampa.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStampa.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStampa.TabIndex = 7
        Me.btnStampa.Values.Image = CType(resources.GetObject("btnStampa.Values.Image"), System.Drawing.Image)
        Me.btnStampa.Values.Text = "Stampa [F3]"
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Location = New System.Drawing.Point(579, 350)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(183, 45)
        Me.btnEsci.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnEsci.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnEsci.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnEsci.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.TabIndex = 8
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "Esci [ESC]"
        '
        'PictureBox
        '
        Me.PictureBox.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), System.Drawing.Image)
        Me.PictureBox.Location = New System.Drawing.Point(579, 7)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(183, 128)
        Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox.TabIndex = 33
        Me.PictureBox.TabStop = False
        '
        'PrintDocument
        '
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Document = Me.PrintDocument
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.ShowIcon = False
        Me.PrintPreviewDialog.Visible = False
        '
        'PageSetupDialog
        '
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'frmPrint
        '
        Me.AcceptButton = Me.btnStampa
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(774, 407)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa"
        CType(Me.PanelPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPrint.ResumeLayout(False)
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxPlc.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPlc.Panel.ResumeLayout(False)
        CType(Me.GroupBoxPlc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPlc.ResumeLayout(False)
        CType(Me.GroupBoxPagine.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPagine.Panel.ResumeLayout(False)
        CType(Me.GroupBoxPagine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPagine.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMacro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxLingue.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLingue.Panel.ResumeLayout(False)
        CType(Me.GroupBoxLingue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLingue.ResumeLayout(False)
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelPrint As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnteprima As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPageSetup As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnStampa As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblAttendere As System.Windows.Forms.Label
    Friend WithEvents GroupBoxLingue As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbLingueSelezionate As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbTutte As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GroupBoxPagine As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents clbLingue As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
    Private WithEvents lblHelp1 As System.Windows.Forms.Label
    Private WithEvents lblHelp2 As System.Windows.Forms.Label
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkInfoProgetto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkOpzioniProgetto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPagine As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents picMacro As System.Windows.Forms.PictureBox
    Friend WithEvents chkAllarmi As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMacro As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkVariabili As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVarBitStr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVarStringa As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBoxPlc As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkSimbolico As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPlc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblDaPag As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbAAlr As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAPag As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDaAlr As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDaPag As System.Windows.Forms.ComboBox
    Friend WithEvents lblAAlr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDaAlr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAPag As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents lblANet As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbANet As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDaNet As System.Windows.Forms.ComboBox
    Friend WithEvents lblDaNet As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkFunctionBlock As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
