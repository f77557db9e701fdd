<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColoriSfondo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColoriSfondo))
        Me.PanelColoriSfondo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GroupBoxPlc = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblColore4 = New System.Windows.Forms.Label()
        Me.btnColore4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblColore3 = New System.Windows.Forms.Label()
        Me.btnColore3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAnteprimaPlc = New System.Windows.Forms.Label()
        Me.btnBackPlc = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnForePlc = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblForePlc = New System.Windows.Forms.Label()
        Me.lblBackPlc = New System.Windows.Forms.Label()
        Me.btnDefaultPlc = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GBAllarmiText = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnBackAllarmi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnForeAllarmi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblForeAllarmi = New System.Windows.Forms.Label()
        Me.lblBackAllarmi = New System.Windows.Forms.Label()
        Me.picAnteprimaAllarmi = New System.Windows.Forms.PictureBox()
        Me.btnDefaultAllarmi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GBPagineText = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnVarPagine = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnBackPagine = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnForePagine = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblVarPagine = New System.Windows.Forms.Label()
        Me.lblForePagine = New System.Windows.Forms.Label()
        Me.lblBackPagine = New System.Windows.Forms.Label()
        Me.picAnteprimaPagine = New System.Windows.Forms.PictureBox()
        Me.btnDefaultPagine = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelColoriSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelColoriSfondo.SuspendLayout()
        CType(Me.GroupBoxPlc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPlc.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPlc.Panel.SuspendLayout()
        Me.GroupBoxPlc.SuspendLayout()
        CType(Me.GBAllarmiText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBAllarmiText.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBAllarmiText.Panel.SuspendLayout()
        Me.GBAllarmiText.SuspendLayout()
        CType(Me.picAnteprimaAllarmi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBPagineText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBPagineText.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBPagineText.Panel.SuspendLayout()
        Me.GBPagineText.SuspendLayout()
        CType(Me.picAnteprimaPagine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelColoriSfondo
        '
        Me.PanelColoriSfondo.Controls.Add(Me.GroupBoxPlc)
        Me.PanelColoriSfondo.Controls.Add(Me.GBAllarmiText)
        Me.PanelColoriSfondo.Controls.Add(Me.GBPagineText)
        Me.PanelColoriSfondo.Controls.Add(Me.btnAnnulla)
        Me.PanelColoriSfondo.Controls.Add(Me.btnOK)
        Me.PanelColoriSfondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelColoriSfondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelColoriSfondo.Name = "PanelColoriSfondo"
        Me.PanelColoriSfondo.PanelBackStyle = CType(62, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelColoriSfondo.Size = New System.Drawing.Size(710, 340)
        Me.PanelColoriSfondo.TabIndex = 0
        '
        'GroupBoxPlc
        '
        Me.GroupBoxPlc.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxPlc.Location = New System.Drawing.Point(474, 12)
        Me.GroupBoxPlc.Name = "GroupBoxPlc"
        '
        'GroupBoxPlc.Panel
        '
        Me.GroupBoxPlc.Panel.Controls.Add(Me.lblColore4)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.btnColore4)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.lblColore3)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.btnColore3)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.lblAnteprimaPlc)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.btnBackPlc)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.btnForePlc)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.lblForePlc)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.lblBackPlc)
        Me.GroupBoxPlc.Panel.Controls.Add(Me.btnDefaultPlc)
        Me.GroupBoxPlc.Size = New System.Drawing.Size(225, 265)
        Me.GroupBoxPlc.TabIndex = 2
        Me.GroupBoxPlc.Text = "Colori Lista Istruzioni"
        Me.GroupBoxPlc.Values.Heading = "Colori Lista Istruzioni"
        Me.GroupBoxPlc.Values.Image = CType(resources.GetObject("GroupBoxPlc.Values.Image"), System.Drawing.Image)
        '
        'lblColore4
        '
        Me.lblColore4.BackColor = System.Drawing.Color.SkyBlue
        Me.lblColore4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColore4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColore4.ForeColor = System.Drawing.Color.Black
        Me.lblColore4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblColore4.Location = New System.Drawing.Point(128, 102)
        Me.lblColore4.Name = "lblColore4"
        Me.lblColore4.Size = New System.Drawing.Size(90, 25)
        Me.lblColore4.TabIndex = 9
        Me.lblColore4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnColore4
        '
        Me.btnColore4.AutoSize = False
        Me.btnColore4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnColore4.Location = New System.Drawing.Point(3, 102)
        Me.btnColore4.Name = "btnColore4"
        Me.btnColore4.Size = New System.Drawing.Size(119, 25)
        Me.btnColore4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnColore4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnColore4.TabIndex = 8
        Me.btnColore4.Values.Text = "Cursore FB :"
        '
        'lblColore3
        '
        Me.lblColore3.BackColor = System.Drawing.Color.SkyBlue
        Me.lblColore3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColore3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColore3.ForeColor = System.Drawing.Color.Black
        Me.lblColore3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblColore3.Location = New System.Drawing.Point(128, 72)
        Me.lblColore3.Name = "lblColore3"
        Me.lblColore3.Size = New System.Drawing.Size(90, 25)
        Me.lblColore3.TabIndex = 6
        Me.lblColore3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnColore3
        '
        Me.btnColore3.AutoSize = False
        Me.btnColore3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnColore3.Location = New System.Drawing.Point(3, 72)
        Me.btnColore3.Name = "btnColore3"
        Me.btnColore3.Size = New System.Drawing.Size(119, 25)
        Me.btnColore3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnColore3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnColore3.TabIndex = 2
        Me.btnColore3.Values.Text = "Cursore Ladder :"
        '
        'lblAnteprimaPlc
        '
        Me.lblAnteprimaPlc.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAnteprimaPlc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAnteprimaPlc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAnteprimaPlc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnteprimaPlc.ForeColor = System.Drawing.Color.Black
        Me.lblAnteprimaPlc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAnteprimaPlc.Location = New System.Drawing.Point(3, 139)
        Me.lblAnteprimaPlc.Name = "lblAnteprimaPlc"
        Me.lblAnteprimaPlc.Size = New System.Drawing.Size(215, 45)
        Me.lblAnteprimaPlc.TabIndex = 3
        Me.lblAnteprimaPlc.Text = "ANTEPRIMA"
        Me.lblAnteprimaPlc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBackPlc
        '
        Me.btnBackPlc.AutoSize = False
        Me.btnBackPlc.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnBackPlc.Location = New System.Drawing.Point(3, 42)
        Me.btnBackPlc.Name = "btnBackPlc"
        Me.btnBackPlc.Size = New System.Drawing.Size(119, 25)
        Me.btnBackPlc.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnBackPlc.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnBackPlc.TabIndex = 1
        Me.btnBackPlc.Values.Text = "Colore Sfondo :"
        '
        'btnForePlc
        '
        Me.btnForePlc.AutoSize = False
        Me.btnForePlc.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnForePlc.Location = New System.Drawing.Point(3, 12)
        Me.btnForePlc.Name = "btnForePlc"
        Me.btnForePlc.Size = New System.Drawing.Size(119, 25)
        Me.btnForePlc.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnForePlc.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnForePlc.TabIndex = 0
        Me.btnForePlc.Values.Text = "Colore Scritta :"
        '
        'lblForePlc
        '
        Me.lblForePlc.BackColor = System.Drawing.Color.Black
        Me.lblForePlc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblForePlc.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForePlc.ForeColor = System.Drawing.Color.Black
        Me.lblForePlc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblForePlc.Location = New System.Drawing.Point(128, 12)
        Me.lblForePlc.Name = "lblForePlc"
        Me.lblForePlc.Size = New System.Drawing.Size(90, 25)
        Me.lblForePlc.TabIndex = 4
        Me.lblForePlc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBackPlc
        '
        Me.lblBackPlc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblBackPlc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackPlc.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackPlc.ForeColor = System.Drawing.Color.Black
        Me.lblBackPlc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBackPlc.Location = New System.Drawing.Point(128, 42)
        Me.lblBackPlc.Name = "lblBackPlc"
        Me.lblBackPlc.Size = New System.Drawing.Size(90, 25)
        Me.lblBackPlc.TabIndex = 5
        Me.lblBackPlc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDefaultPlc
        '
        Me.btnDefaultPlc.Location = New System.Drawing.Point(3, 190)
        Me.btnDefaultPlc.Name = "btnDefaultPlc"
        Me.btnDefaultPlc.Size = New System.Drawing.Size(215, 44)
        Me.btnDefaultPlc.TabIndex = 7
        Me.btnDefaultPlc.Values.Image = CType(resources.GetObject("btnDefaultPlc.Values.Image"), System.Drawing.Image)
        Me.btnDefaultPlc.Values.Text = "Ripristina Colori Iniziali"
        '
        'GBAllarmiText
        '
        Me.GBAllarmiText.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GBAllarmiText.Location = New System.Drawing.Point(243, 12)
        Me.GBAllarmiText.Name = "GBAllarmiText"
        '
        'GBAllarmiText.Panel
        '
        Me.GBAllarmiText.Panel.Controls.Add(Me.btnBackAllarmi)
        Me.GBAllarmiText.Panel.Controls.Add(Me.btnForeAllarmi)
        Me.GBAllarmiText.Panel.Controls.Add(Me.lblForeAllarmi)
        Me.GBAllarmiText.Panel.Controls.Add(Me.lblBackAllarmi)
        Me.GBAllarmiText.Panel.Controls.Add(Me.picAnteprimaAllarmi)
        Me.GBAllarmiText.Panel.Controls.Add(Me.btnDefaultAllarmi)
        Me.GBAllarmiText.Size = New System.Drawing.Size(225, 265)
        Me.GBAllarmiText.TabIndex = 1
        Me.GBAllarmiText.Text = "Colori Allarmi"
        Me.GBAllarmiText.Values.Heading = "Colori Allarmi"
        Me.GBAllarmiText.Values.Image = CType(resources.GetObject("GBAllarmiText.Values.Image"), System.Drawing.Image)
        '
        'btnBackAllarmi
        '
        Me.btnBackAllarmi.AutoSize = False
        Me.btnBackAllarmi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnBackAllarmi.Location = New System.Drawing.Point(3, 48)
        Me.btnBackAllarmi.Name = "btnBackAllarmi"
        Me.btnBackAllarmi.Size = New System.Drawing.Size(119, 39)
        Me.btnBackAllarmi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnBackAllarmi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnBackAllarmi.TabIndex = 1
        Me.btnBackAllarmi.Values.Text = "Colore Sfondo :"
        '
        'btnForeAllarmi
        '
        Me.btnForeAllarmi.AutoSize = False
        Me.btnForeAllarmi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnForeAllarmi.Location = New System.Drawing.Point(3, 0)
        Me.btnForeAllarmi.Name = "btnForeAllarmi"
        Me.btnForeAllarmi.Size = New System.Drawing.Size(119, 45)
        Me.btnForeAllarmi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnForeAllarmi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnForeAllarmi.TabIndex = 0
        Me.btnForeAllarmi.Values.Text = "Colore Scritta :"
        '
        'lblForeAllarmi
        '
        Me.lblForeAllarmi.BackColor = System.Drawing.Color.Black
        Me.lblForeAllarmi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblForeAllarmi.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForeAllarmi.ForeColor = System.Drawing.Color.Black
        Me.lblForeAllarmi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblForeAllarmi.Location = New System.Drawing.Point(128, 0)
        Me.lblForeAllarmi.Name = "lblForeAllarmi"
        Me.lblForeAllarmi.Size = New System.Drawing.Size(90, 45)
        Me.lblForeAllarmi.TabIndex = 2
        Me.lblForeAllarmi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBackAllarmi
        '
        Me.lblBackAllarmi.BackColor = System.Drawing.Color.Khaki
        Me.lblBackAllarmi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackAllarmi.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackAllarmi.ForeColor = System.Drawing.Color.Black
        Me.lblBackAllarmi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBackAllarmi.Location = New System.Drawing.Point(128, 45)
        Me.lblBackAllarmi.Name = "lblBackAllarmi"
        Me.lblBackAllarmi.Size = New System.Drawing.Size(90, 45)
        Me.lblBackAllarmi.TabIndex = 3
        Me.lblBackAllarmi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picAnteprimaAllarmi
        '
        Me.picAnteprimaAllarmi.BackColor = System.Drawing.Color.Khaki
        Me.picAnteprimaAllarmi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAnteprimaAllarmi.Location = New System.Drawing.Point(3, 139)
        Me.picAnteprimaAllarmi.Name = "picAnteprimaAllarmi"
        Me.picAnteprimaAllarmi.Size = New System.Drawing.Size(215, 45)
        Me.picAnteprimaAllarmi.TabIndex = 74
        Me.picAnteprimaAllarmi.TabStop = False
        '
        'btnDefaultAllarmi
        '
        Me.btnDefaultAllarmi.Location = New System.Drawing.Point(3, 190)
        Me.btnDefaultAllarmi.Name = "btnDefaultAllarmi"
        Me.btnDefaultAllarmi.Size = New System.Drawing.Size(215, 44)
        Me.btnDefaultAllarmi.TabIndex = 4
        Me.btnDefaultAllarmi.Values.Image = CType(resources.GetObject("btnDefaultAllarmi.Values.Image"), System.Drawing.Image)
        Me.btnDefaultAllarmi.Values.Text = "Ripristina Colori Iniziali"
        '
        'GBPagineText
        '
        Me.GBPagineText.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GBPagineText.Location = New System.Drawing.Point(12, 12)
        Me.GBPagineText.Name = "GBPagineText"
        '
        'GBPagineText.Panel
        '
        Me.GBPagineText.Panel.Controls.Add(Me.btnVarPagine)
        Me.GBPagineText.Panel.Controls.Add(Me.btnBackPagine)
        Me.GBPagineText.Panel.Controls.Add(Me.btnForePagine)
        Me.GBPagineText.Panel.Controls.Add(Me.lblVarPagine)
        Me.GBPagineText.Panel.Controls.Add(Me.lblForePagine)
        Me.GBPagineText.Panel.Controls.Add(Me.lblBackPagine)
        Me.GBPagineText.Panel.Controls.Add(Me.picAnteprimaPagine)
        Me.GBPagineText.Panel.Controls.Add(Me.btnDefaultPagine)
        Me.GBPagineText.Size = New System.Drawing.Size(225, 265)
        Me.GBPagineText.TabIndex = 0
        Me.GBPagineText.Text = "Colori Pagine"
        Me.GBPagineText.Values.Heading = "Colori Pagine"
        Me.GBPagineText.Values.Image = CType(resources.GetObject("GBPagineText.Values.Image"), System.Drawing.Image)
        '
        'btnVarPagine
        '
        Me.btnVarPagine.AutoSize = False
        Me.btnVarPagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnVarPagine.Location = New System.Drawing.Point(3, 91)
        Me.btnVarPagine.Name = "btnVarPagine"
        Me.btnVarPagine.Size = New System.Drawing.Size(119, 42)
        Me.btnVarPagine.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnVarPagine.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnVarPagine.TabIndex = 2
        Me.btnVarPagine.Values.Text = "Colore Variabili :"
        '
        'btnBackPagine
        '
        Me.btnBackPagine.AutoSize = False
        Me.btnBackPagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnBackPagine.Location = New System.Drawing.Point(3, 48)
        Me.btnBackPagine.Name = "btnBackPagine"
        Me.btnBackPagine.Size = New System.Drawing.Size(119, 39)
        Me.btnBackPagine.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnBackPagine.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnBackPagine.TabIndex = 1
        Me.btnBackPagine.Values.Text = "Colore Sfondo :"
        '
        'btnForePagine
        '
        Me.btnForePagine.AutoSize = False
        Me.btnForePagine.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.btnForePagine.Location = New System.Drawing.Point(3, 0)
        Me.btnForePagine.Name = "btnForePagine"
        Me.btnForePagine.Size = New System.Drawing.Size(119, 45)
        Me.btnForePagine.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnForePagine.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnForePagine.TabIndex = 0
        Me.btnForePagine.Values.Text = "Colore Scritta :"
        '
        'lblVarPagine
        '
        Me.lblVarPagine.BackColor = System.Drawing.Color.Red
        Me.lblVarPagine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVarPagine.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVarPagine.ForeColor = System.Drawing.Color.Black
        Me.lblVarPagine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVarPagine.Location = New System.Drawing.Point(128, 90)
        Me.lblVarPagine.Name = "lblVarPagine"
        Me.lblVarPagine.Size = New System.Drawing.Size(90, 45)
        Me.lblVarPagine.TabIndex = 5
        Me.lblVarPagine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblForePagine
        '
        Me.lblForePagine.BackColor = System.Drawing.Color.Black
        Me.lblForePagine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblForePagine.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForePagine.ForeColor = System.Drawing.Color.Black
        Me.lblForePagine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblForePagine.Location = New System.Drawing.Point(128, 0)
        Me.lblForePagine.Name = "lblForePagine"
        Me.lblForePagine.Size = New System.Drawing.Size(90, 45)
        Me.lblForePagine.TabIndex = 3
        Me.lblForePagine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBackPagine
        '
        Me.lblBackPagine.BackColor = System.Drawing.Color.PaleGreen
        Me.lblBackPagine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackPagine.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackPagine.ForeColor = System.Drawing.Color.Black
        Me.lblBackPagine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBackPagine.Location = New System.Drawing.Point(128, 45)
        Me.lblBackPagine.Name = "lblBackPagine"
        Me.lblBackPagine.Size = New System.Drawing.Size(90, 45)
        Me.lblBackPagine.TabIndex = 4
        Me.lblBackPagine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picAnteprimaPagine
        '
        Me.picAnteprimaPagine.BackColor = System.Drawing.Color.PaleGreen
        Me.picAnteprimaPagine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAnteprimaPagine.Location = New System.Drawing.Point(3, 139)
        Me.picAnteprimaPagine.Name = "picAnteprimaPagine"
        Me.picAnteprimaPagine.Size = New System.Drawing.Size(215, 45)
        Me.picAnteprimaPagine.TabIndex = 74
        Me.picAnteprimaPagine.TabStop = False
        '
        'btnDefaultPagine
        '
        Me.btnDefaultPagine.Location = New System.Drawing.Point(3, 190)
        Me.btnDefaultPagine.Name = "btnDefaultPagine"
        Me.btnDefaultPagine.Size = New System.Drawing.Size(215, 44)
        Me.btnDefaultPagine.TabIndex = 6
        Me.btnDefaultPagine.Values.Image = CType(resources.GetObject("btnDefaultPagine.Values.Image"), System.Drawing.Image)
        Me.btnDefaultPagine.Values.Text = "Ripristina Colori Iniziali"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(600, 283)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(500, 283)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmColoriSfondo
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(710, 340)
        Me.Controls.Add(Me.PanelColoriSfondo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColoriSfondo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Colori Sfondo"
        CType(Me.PanelColoriSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelColoriSfondo.ResumeLayout(False)
        CType(Me.GroupBoxPlc.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPlc.Panel.ResumeLayout(False)
        CType(Me.GroupBoxPlc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPlc.ResumeLayout(False)
        CType(Me.GBAllarmiText.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAllarmiText.Panel.ResumeLayout(False)
        CType(Me.GBAllarmiText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAllarmiText.ResumeLayout(False)
        CType(Me.picAnteprimaAllarmi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GBPagineText.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBPagineText.Panel.ResumeLayout(False)
        CType(Me.GBPagineText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBPagineText.ResumeLayout(False)
        CType(Me.picAnteprimaPagine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelColoriSfondo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBPagineText As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnDefaultPagine As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picAnteprimaPagine As System.Windows.Forms.PictureBox
    Private WithEvents lblVarPagine As System.Windows.Forms.Label
    Private WithEvents lblForePagine As System.Windows.Forms.Label
    Private WithEvents lblBackPagine As System.Windows.Forms.Label
    Friend WithEvents btnVarPagine As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBackPagine As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnForePagine As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBoxPlc As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnBackPlc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnForePlc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblForePlc As System.Windows.Forms.Label
    Private WithEvents lblBackPlc As System.Windows.Forms.Label
    Friend WithEvents btnDefaultPlc As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBAllarmiText As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnBackAllarmi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnForeAllarmi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblForeAllarmi As System.Windows.Forms.Label
    Private WithEvents lblBackAllarmi As System.Windows.Forms.Label
    Friend WithEvents picAnteprimaAllarmi As System.Windows.Forms.PictureBox
    Friend WithEvents btnDefaultAllarmi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblAnteprimaPlc As System.Windows.Forms.Label
    Private WithEvents lblColore3 As System.Windows.Forms.Label
    Friend WithEvents btnColore3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnColore4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblColore4 As System.Windows.Forms.Label
End Class
