<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputTesto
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputTesto))
        Me.PanelInputTesto = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblInfoDim = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxTastiera = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.btnTastCirillico = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.rbTastieraStandard = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbTastieraCirillico = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmbDimCarattere = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupBoxCaratteriSpeciali = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lwCaratteriSpeciali = New System.Windows.Forms.ListView()
        Me.lblDimCarattere = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picAnteprima = New System.Windows.Forms.PictureBox()
        Me.txtTesto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblAnteprima = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTesto = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxGrafica = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.cmbFont = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblSfondo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblColore = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblFont = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PanelInputTesto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInputTesto.SuspendLayout()
        CType(Me.GroupBoxTastiera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxTastiera.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTastiera.Panel.SuspendLayout()
        Me.GroupBoxTastiera.SuspendLayout()
        CType(Me.cmbDimCarattere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCaratteriSpeciali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCaratteriSpeciali.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCaratteriSpeciali.Panel.SuspendLayout()
        Me.GroupBoxCaratteriSpeciali.SuspendLayout()
        CType(Me.picAnteprima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxGrafica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxGrafica.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGrafica.Panel.SuspendLayout()
        Me.GroupBoxGrafica.SuspendLayout()
        CType(Me.cmbFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelInputTesto
        '
        Me.PanelInputTesto.Controls.Add(Me.lblInfoDim)
        Me.PanelInputTesto.Controls.Add(Me.GroupBoxTastiera)
        Me.PanelInputTesto.Controls.Add(Me.cmbDimCarattere)
        Me.PanelInputTesto.Controls.Add(Me.lblTitolo)
        Me.PanelInputTesto.Controls.Add(Me.GroupBoxCaratteriSpeciali)
        Me.PanelInputTesto.Controls.Add(Me.lblDimCarattere)
        Me.PanelInputTesto.Controls.Add(Me.picAnteprima)
        Me.PanelInputTesto.Controls.Add(Me.txtTesto)
        Me.PanelInputTesto.Controls.Add(Me.lblAnteprima)
        Me.PanelInputTesto.Controls.Add(Me.lblTesto)
        Me.PanelInputTesto.Controls.Add(Me.btnAnnulla)
        Me.PanelInputTesto.Controls.Add(Me.btnOK)
        Me.PanelInputTesto.Controls.Add(Me.GroupBoxGrafica)
        Me.PanelInputTesto.Controls.Add(Me.picSfondo)
        Me.PanelInputTesto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInputTesto.Location = New System.Drawing.Point(0, 0)
        Me.PanelInputTesto.Name = "PanelInputTesto"
        Me.PanelInputTesto.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelInputTesto.Size = New System.Drawing.Size(633, 346)
        Me.PanelInputTesto.TabIndex = 0
        '
        'lblInfoDim
        '
        Me.lblInfoDim.AutoSize = False
        Me.lblInfoDim.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfoDim.Location = New System.Drawing.Point(258, 56)
        Me.lblInfoDim.Name = "lblInfoDim"
        Me.lblInfoDim.Size = New System.Drawing.Size(125, 21)
        Me.lblInfoDim.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblInfoDim.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoDim.TabIndex = 151
        Me.lblInfoDim.Values.Image = My.Resources.Resources.Info16
        Me.lblInfoDim.Values.Text = "D + DimX + DimY"
        '
        'GroupBoxTastiera
        '
        Me.GroupBoxTastiera.Location = New System.Drawing.Point(12, 83)
        Me.GroupBoxTastiera.Name = "GroupBoxTastiera"
        '
        'GroupBoxTastiera.Panel
        '
        Me.GroupBoxTastiera.Panel.Controls.Add(Me.btnTastCirillico)
        Me.GroupBoxTastiera.Panel.Controls.Add(Me.rbTastieraStandard)
        Me.GroupBoxTastiera.Panel.Controls.Add(Me.rbTastieraCirillico)
        Me.GroupBoxTastiera.Size = New System.Drawing.Size(240, 131)
        Me.GroupBoxTastiera.TabIndex = 150
        Me.GroupBoxTastiera.Text = "Tastiera"
        Me.GroupBoxTastiera.Values.Heading = "Tastiera"
        Me.GroupBoxTastiera.Values.Image = CType(resources.GetObject("GroupBoxTastiera.Values.Image"), System.Drawing.Image)
        Me.GroupBoxTastiera.Visible = False
        '
        'btnTastCirillico
        '
        Me.btnTastCirillico.Location = New System.Drawing.Point(171, 30)
        Me.btnTastCirillico.Name = "btnTastCirillico"
        Me.btnTastCirillico.Size = New System.Drawing.Size(62, 44)
        Me.btnTastCirillico.TabIndex = 13
        Me.btnTastCirillico.Values.Image = CType(resources.GetObject("btnTastCirillico.Values.Image"), System.Drawing.Image)
        Me.btnTastCirillico.Values.Text = ""
        '
        'rbTastieraStandard
        '
        Me.rbTastieraStandard.AutoSize = False
        Me.rbTastieraStandard.Checked = True
        Me.rbTastieraStandard.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbTastieraStandard.Location = New System.Drawing.Point(3, 30)
        Me.rbTastieraStandard.Name = "rbTastieraStandard"
        Me.rbTastieraStandard.Size = New System.Drawing.Size(162, 20)
        Me.rbTastieraStandard.TabIndex = 11
        Me.rbTastieraStandard.Values.Text = "Tastiera : Standard [F1]"
        '
        'rbTastieraCirillico
        '
        Me.rbTastieraCirillico.AutoSize = False
        Me.rbTastieraCirillico.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbTastieraCirillico.Location = New System.Drawing.Point(3, 56)
        Me.rbTastieraCirillico.Name = "rbTastieraCirillico"
        Me.rbTastieraCirillico.Size = New System.Drawing.Size(162, 20)
        Me.rbTastieraCirillico.TabIndex = 12
        Me.rbTastieraCirillico.Values.Text = "Tastiera : Cirillico [F2]"
        '
        'cmbDimCarattere
        '
        Me.cmbDimCarattere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDimCarattere.DropDownWidth = 194
        Me.cmbDimCarattere.Location = New System.Drawing.Point(154, 56)
        Me.cmbDimCarattere.Name = "cmbDimCarattere"
        Me.cmbDimCarattere.Size = New System.Drawing.Size(98, 21)
        Me.cmbDimCarattere.TabIndex = 5
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = False
        Me.lblTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblTitolo.Location = New System.Drawing.Point(12, 3)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(446, 21)
        Me.lblTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Values.Text = "Digitare il Testo"
        '
        'GroupBoxCaratteriSpeciali
        '
        Me.GroupBoxCaratteriSpeciali.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.GroupBoxCaratteriSpeciali.Location = New System.Drawing.Point(464, 16)
        Me.GroupBoxCaratteriSpeciali.Name = "GroupBoxCaratteriSpeciali"
        '
        'GroupBoxCaratteriSpeciali.Panel
        '
        Me.GroupBoxCaratteriSpeciali.Panel.Controls.Add(Me.lwCaratteriSpeciali)
        Me.GroupBoxCaratteriSpeciali.Size = New System.Drawing.Size(157, 243)
        Me.GroupBoxCaratteriSpeciali.TabIndex = 9
        Me.GroupBoxCaratteriSpeciali.Text = "Caratteri Speciali"
        Me.GroupBoxCaratteriSpeciali.Values.Heading = "Caratteri Speciali"
        Me.GroupBoxCaratteriSpeciali.Values.Image = CType(resources.GetObject("GroupBoxCaratteriSpeciali.Values.Image"), System.Drawing.Image)
        '
        'lwCaratteriSpeciali
        '
        Me.lwCaratteriSpeciali.BackColor = System.Drawing.Color.White
        Me.lwCaratteriSpeciali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lwCaratteriSpeciali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lwCaratteriSpeciali.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lwCaratteriSpeciali.ForeColor = System.Drawing.Color.Black
        Me.lwCaratteriSpeciali.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lwCaratteriSpeciali.Location = New System.Drawing.Point(0, 0)
        Me.lwCaratteriSpeciali.MultiSelect = False
        Me.lwCaratteriSpeciali.Name = "lwCaratteriSpeciali"
        Me.lwCaratteriSpeciali.Size = New System.Drawing.Size(153, 221)
        Me.lwCaratteriSpeciali.TabIndex = 0
        Me.lwCaratteriSpeciali.UseCompatibleStateImageBehavior = False
        '
        'lblDimCarattere
        '
        Me.lblDimCarattere.AutoSize = False
        Me.lblDimCarattere.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDimCarattere.Location = New System.Drawing.Point(12, 56)
        Me.lblDimCarattere.Name = "lblDimCarattere"
        Me.lblDimCarattere.Size = New System.Drawing.Size(136, 21)
        Me.lblDimCarattere.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDimCarattere.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDimCarattere.TabIndex = 4
        Me.lblDimCarattere.Values.Text = "Dimensione Carattere :"
        '
        'picAnteprima
        '
        Me.picAnteprima.BackColor = System.Drawing.Color.LemonChiffon
        Me.picAnteprima.Location = New System.Drawing.Point(12, 220)
        Me.picAnteprima.Name = "picAnteprima"
        Me.picAnteprima.Size = New System.Drawing.Size(446, 64)
        Me.picAnteprima.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnteprima.TabIndex = 149
        Me.picAnteprima.TabStop = False
        '
        'txtTesto
        '
        Me.txtTesto.Location = New System.Drawing.Point(154, 30)
        Me.txtTesto.MaxLength = 40
        Me.txtTesto.Name = "txtTesto"
        Me.txtTesto.Size = New System.Drawing.Size(304, 20)
        Me.txtTesto.TabIndex = 2
        Me.txtTesto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAnteprima
        '
        Me.lblAnteprima.AutoSize = False
        Me.lblAnteprima.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAnteprima.Location = New System.Drawing.Point(464, 263)
        Me.lblAnteprima.Name = "lblAnteprima"
        Me.lblAnteprima.Size = New System.Drawing.Size(157, 21)
        Me.lblAnteprima.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblAnteprima.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAnteprima.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAnteprima.TabIndex = 3
        Me.lblAnteprima.Values.Image = CType(resources.GetObject("lblAnteprima.Values.Image"), System.Drawing.Image)
        Me.lblAnteprima.Values.Text = "<< Anteprima"
        '
        'lblTesto
        '
        Me.lblTesto.AutoSize = False
        Me.lblTesto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTesto.Location = New System.Drawing.Point(12, 31)
        Me.lblTesto.Name = "lblTesto"
        Me.lblTesto.Size = New System.Drawing.Size(136, 21)
        Me.lblTesto.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTesto.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTesto.TabIndex = 1
        Me.lblTesto.Values.Image = CType(resources.GetObject("lblTesto.Values.Image"), System.Drawing.Image)
        Me.lblTesto.Values.Text = "Testo : "
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(527, 290)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 7
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(427, 290)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'GroupBoxGrafica
        '
        Me.GroupBoxGrafica.Location = New System.Drawing.Point(258, 83)
        Me.GroupBoxGrafica.Name = "GroupBoxGrafica"
        '
        'GroupBoxGrafica.Panel
        '
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblBackColor)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblForeColor)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.cmbFont)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblSfondo)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblColore)
        Me.GroupBoxGrafica.Panel.Controls.Add(Me.lblFont)
        Me.GroupBoxGrafica.Size = New System.Drawing.Size(200, 131)
        Me.GroupBoxGrafica.TabIndex = 8
        Me.GroupBoxGrafica.Text = "Impostazioni Grafiche"
        Me.GroupBoxGrafica.Values.Heading = "Impostazioni Grafiche"
        Me.GroupBoxGrafica.Values.Image = CType(resources.GetObject("GroupBoxGrafica.Values.Image"), System.Drawing.Image)
        '
        'lblBackColor
        '
        Me.lblBackColor.BackColor = System.Drawing.Color.White
        Me.lblBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackColor.Location = New System.Drawing.Point(69, 79)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(124, 21)
        Me.lblBackColor.TabIndex = 5
        '
        'lblForeColor
        '
        Me.lblForeColor.BackColor = System.Drawing.Color.Black
        Me.lblForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForeColor.Location = New System.Drawing.Point(69, 52)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(124, 21)
        Me.lblForeColor.TabIndex = 3
        '
        'cmbFont
        '
        Me.cmbFont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFont.DropDownWidth = 194
        Me.cmbFont.Items.AddRange(New Object() {"Standard", "Arial", "Arial Bold", "Comic Sans", "Comic Sans Bold", "Ocra", "Ocra Bold", "Wes", "Impact"})
        Me.cmbFont.Location = New System.Drawing.Point(3, 24)
        Me.cmbFont.Name = "cmbFont"
        Me.cmbFont.Size = New System.Drawing.Size(190, 21)
        Me.cmbFont.TabIndex = 1
        '
        'lblSfondo
        '
        Me.lblSfondo.AutoSize = False
        Me.lblSfondo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSfondo.Location = New System.Drawing.Point(3, 79)
        Me.lblSfondo.Name = "lblSfondo"
        Me.lblSfondo.Size = New System.Drawing.Size(60, 21)
        Me.lblSfondo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblSfondo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblSfondo.TabIndex = 4
        Me.lblSfondo.Values.Text = "Sfondo : "
        '
        'lblColore
        '
        Me.lblColore.AutoSize = False
        Me.lblColore.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblColore.Location = New System.Drawing.Point(3, 52)
        Me.lblColore.Name = "lblColore"
        Me.lblColore.Size = New System.Drawing.Size(60, 21)
        Me.lblColore.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblColore.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColore.TabIndex = 2
        Me.lblColore.Values.Text = "Colore : "
        '
        'lblFont
        '
        Me.lblFont.AutoSize = False
        Me.lblFont.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblFont.Location = New System.Drawing.Point(3, 3)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(60, 21)
        Me.lblFont.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblFont.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblFont.TabIndex = 0
        Me.lblFont.Values.Text = "Font : "
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(258, 83)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(200, 131)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 17
        Me.picSfondo.TabStop = False
        '
        'ToolTipHelp
        '
        Me.ToolTipHelp.AutomaticDelay = 50
        Me.ToolTipHelp.AutoPopDelay = 30000
        Me.ToolTipHelp.BackColor = System.Drawing.Color.Khaki
        Me.ToolTipHelp.ForeColor = System.Drawing.Color.Black
        Me.ToolTipHelp.InitialDelay = 50
        Me.ToolTipHelp.ReshowDelay = 10
        Me.ToolTipHelp.ShowAlways = True
        Me.ToolTipHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipHelp.ToolTipTitle = "Help :"
        '
        'frmInputTesto
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(633, 346)
        Me.Controls.Add(Me.PanelInputTesto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputTesto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input Testo"
        CType(Me.PanelInputTesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInputTesto.ResumeLayout(False)
        Me.PanelInputTesto.PerformLayout()
        CType(Me.GroupBoxTastiera.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTastiera.Panel.ResumeLayout(False)
        CType(Me.GroupBoxTastiera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTastiera.ResumeLayout(False)
        CType(Me.cmbDimCarattere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxCaratteriSpeciali.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCaratteriSpeciali.Panel.ResumeLayout(False)
        CType(Me.GroupBoxCaratteriSpeciali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCaratteriSpeciali.ResumeLayout(False)
        CType(Me.picAnteprima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxGrafica.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGrafica.Panel.ResumeLayout(False)
        CType(Me.GroupBoxGrafica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGrafica.ResumeLayout(False)
        CType(Me.cmbFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelInputTesto As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents txtTesto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblAnteprima As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTesto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picAnteprima As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBoxCaratteriSpeciali As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblDimCarattere As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupBoxGrafica As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lwCaratteriSpeciali As System.Windows.Forms.ListView
    Friend WithEvents lblTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbDimCarattere As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblFont As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblColore As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFont As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblSfondo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTastiera As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbTastieraStandard As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbTastieraCirillico As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblInfoDim As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnTastCirillico As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
End Class
