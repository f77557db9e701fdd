<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncoders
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEncoders))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.chkAttiva_Ch3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAttiva_Ch2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEnco_Ch3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkEnco_Ch2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkEnco_Ch1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkEnco_Ch0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.HeaderGroupCanale = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.lblInfoSysBidi = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblInfoSysMono = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblInpBidi = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblInpMono = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.rbBidi = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbMono = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.btnModificaPreset = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblRealPreset = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picPreset = New System.Windows.Forms.PictureBox
        Me.picAddress = New System.Windows.Forms.PictureBox
        Me.lblRealAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnModificaAddress = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblPreset = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataPreset = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkAttiva_Ch1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAttiva_Ch0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CheckSetCanali = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.HeaderGroupCanale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderGroupCanale.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderGroupCanale.Panel.SuspendLayout()
        Me.HeaderGroupCanale.SuspendLayout()
        CType(Me.picPreset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckSetCanali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.chkAttiva_Ch3)
        Me.KryptonPanel.Controls.Add(Me.chkAttiva_Ch2)
        Me.KryptonPanel.Controls.Add(Me.chkEnco_Ch3)
        Me.KryptonPanel.Controls.Add(Me.chkEnco_Ch2)
        Me.KryptonPanel.Controls.Add(Me.chkEnco_Ch1)
        Me.KryptonPanel.Controls.Add(Me.chkEnco_Ch0)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Controls.Add(Me.HeaderGroupCanale)
        Me.KryptonPanel.Controls.Add(Me.chkAttiva_Ch1)
        Me.KryptonPanel.Controls.Add(Me.chkAttiva_Ch0)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(808, 212)
        Me.KryptonPanel.TabIndex = 0
        '
        'chkAttiva_Ch3
        '
        Me.chkAttiva_Ch3.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch3.Location = New System.Drawing.Point(12, 123)
        Me.chkAttiva_Ch3.Name = "chkAttiva_Ch3"
        Me.chkAttiva_Ch3.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch3.TabIndex = 108
        Me.chkAttiva_Ch3.Tag = "3"
        Me.chkAttiva_Ch3.Text = "Attivazione Canale 3"
        Me.chkAttiva_Ch3.Values.Image = CType(resources.GetObject("chkAttiva_Ch3.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch3.Values.Text = "Attivazione Canale 3"
        '
        'chkAttiva_Ch2
        '
        Me.chkAttiva_Ch2.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch2.Location = New System.Drawing.Point(12, 89)
        Me.chkAttiva_Ch2.Name = "chkAttiva_Ch2"
        Me.chkAttiva_Ch2.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch2.TabIndex = 107
        Me.chkAttiva_Ch2.Tag = "2"
        Me.chkAttiva_Ch2.Text = "Attivazione Canale 2"
        Me.chkAttiva_Ch2.Values.Image = CType(resources.GetObject("chkAttiva_Ch2.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch2.Values.Text = "Attivazione Canale 2"
        '
        'chkEnco_Ch3
        '
        Me.chkEnco_Ch3.Location = New System.Drawing.Point(180, 119)
        Me.chkEnco_Ch3.Name = "chkEnco_Ch3"
        Me.chkEnco_Ch3.Size = New System.Drawing.Size(151, 28)
        Me.chkEnco_Ch3.TabIndex = 106
        Me.chkEnco_Ch3.Tag = "3"
        CType(Me.chkEnco_Ch3, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "Impostazioni Canale 3"
        '
        'chkEnco_Ch2
        '
        Me.chkEnco_Ch2.Location = New System.Drawing.Point(180, 85)
        Me.chkEnco_Ch2.Name = "chkEnco_Ch2"
        Me.chkEnco_Ch2.Size = New System.Drawing.Size(151, 28)
        Me.chkEnco_Ch2.TabIndex = 105
        Me.chkEnco_Ch2.Tag = "2"
        CType(Me.chkEnco_Ch2, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "Impostazioni Canale 2"
        '
        'chkEnco_Ch1
        '
        Me.chkEnco_Ch1.Location = New System.Drawing.Point(180, 51)
        Me.chkEnco_Ch1.Name = "chkEnco_Ch1"
        Me.chkEnco_Ch1.Size = New System.Drawing.Size(151, 28)
        Me.chkEnco_Ch1.TabIndex = 104
        Me.chkEnco_Ch1.Tag = "1"
        CType(Me.chkEnco_Ch1, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "Impostazioni Canale 1"
        '
        'chkEnco_Ch0
        '
        Me.chkEnco_Ch0.Checked = True
        Me.chkEnco_Ch0.Location = New System.Drawing.Point(180, 17)
        Me.chkEnco_Ch0.Name = "chkEnco_Ch0"
        Me.chkEnco_Ch0.Size = New System.Drawing.Size(151, 28)
        Me.chkEnco_Ch0.TabIndex = 103
        Me.chkEnco_Ch0.Tag = "0"
        CType(Me.chkEnco_Ch0, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "Impostazioni Canale 0"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(702, 156)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 102
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(602, 156)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 101
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'HeaderGroupCanale
        '
        Me.HeaderGroupCanale.GroupBackStyle = CType(57, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.HeaderGroupCanale.GroupBorderStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.HeaderGroupCanale.HeaderVisibleSecondary = False
        Me.HeaderGroupCanale.Location = New System.Drawing.Point(337, 4)
        Me.HeaderGroupCanale.Name = "HeaderGroupCanale"
        '
        'HeaderGroupCanale.Panel
        '
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblInfoSysBidi)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblInfoSysMono)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblInpBidi)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblInpMono)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.rbBidi)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.rbMono)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaPreset)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealPreset)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picPreset)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picAddress)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealAddress)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaAddress)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblPreset)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataPreset)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataAddress)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblAddress)
        Me.HeaderGroupCanale.Size = New System.Drawing.Size(459, 147)
        Me.HeaderGroupCanale.TabIndex = 100
        Me.HeaderGroupCanale.ValuesPrimary.Heading = "Canale"
        Me.HeaderGroupCanale.ValuesPrimary.Image = CType(resources.GetObject("HeaderGroupCanale.ValuesPrimary.Image"), System.Drawing.Image)
        Me.HeaderGroupCanale.ValuesSecondary.Heading = ""
        '
        'lblInfoSysBidi
        '
        Me.lblInfoSysBidi.AutoSize = False
        Me.lblInfoSysBidi.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblInfoSysBidi.Location = New System.Drawing.Point(11, 25)
        Me.lblInfoSysBidi.Name = "lblInfoSysBidi"
        Me.lblInfoSysBidi.Size = New System.Drawing.Size(134, 23)
        Me.lblInfoSysBidi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInfoSysBidi.TabIndex = 123
        Me.lblInfoSysBidi.Values.Image = CType(resources.GetObject("lblInfoSysBidi.Values.Image"), System.Drawing.Image)
        Me.lblInfoSysBidi.Values.Text = "Attiva : SYS.xx"
        '
        'lblInfoSysMono
        '
        Me.lblInfoSysMono.AutoSize = False
        Me.lblInfoSysMono.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblInfoSysMono.Location = New System.Drawing.Point(11, 2)
        Me.lblInfoSysMono.Name = "lblInfoSysMono"
        Me.lblInfoSysMono.Size = New System.Drawing.Size(134, 23)
        Me.lblInfoSysMono.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInfoSysMono.TabIndex = 122
        Me.lblInfoSysMono.Values.Image = CType(resources.GetObject("lblInfoSysMono.Values.Image"), System.Drawing.Image)
        Me.lblInfoSysMono.Values.Text = "Attiva : SYS.xx"
        '
        'lblInpBidi
        '
        Me.lblInpBidi.AutoSize = False
        Me.lblInpBidi.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblInpBidi.Location = New System.Drawing.Point(289, 25)
        Me.lblInpBidi.Name = "lblInpBidi"
        Me.lblInpBidi.Size = New System.Drawing.Size(154, 23)
        Me.lblInpBidi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInpBidi.TabIndex = 121
        Me.lblInpBidi.Values.Text = ":"
        '
        'lblInpMono
        '
        Me.lblInpMono.AutoSize = False
        Me.lblInpMono.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblInpMono.Location = New System.Drawing.Point(289, 2)
        Me.lblInpMono.Name = "lblInpMono"
        Me.lblInpMono.Size = New System.Drawing.Size(154, 23)
        Me.lblInpMono.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInpMono.TabIndex = 120
        Me.lblInpMono.Values.Text = ":"
        '
        'rbBidi
        '
        Me.rbBidi.AutoSize = False
        Me.rbBidi.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.rbBidi.Location = New System.Drawing.Point(151, 26)
        Me.rbBidi.Name = "rbBidi"
        Me.rbBidi.Size = New System.Drawing.Size(132, 20)
        Me.rbBidi.TabIndex = 119
        Me.rbBidi.Values.Text = "Bidirezionale"
        '
        'rbMono
        '
        Me.rbMono.AutoSize = False
        Me.rbMono.Checked = True
        Me.rbMono.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.rbMono.Location = New System.Drawing.Point(151, 3)
        Me.rbMono.Name = "rbMono"
        Me.rbMono.Size = New System.Drawing.Size(132, 20)
        Me.rbMono.TabIndex = 118
        Me.rbMono.Values.Text = "Monodirezionale"
        '
        'btnModificaPreset
        '
        Me.btnModificaPreset.Location = New System.Drawing.Point(333, 84)
        Me.btnModificaPreset.Name = "btnModificaPreset"
        Me.btnModificaPreset.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaPreset.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaPreset.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaPreset.TabIndex = 117
        Me.btnModificaPreset.Tag = "1"
        Me.btnModificaPreset.Values.Image = CType(resources.GetObject("btnModificaPreset.Values.Image"), System.Drawing.Image)
        Me.btnModificaPreset.Values.Text = "Modifica"
        '
        'lblRealPreset
        '
        Me.lblRealPreset.AutoSize = False
        Me.lblRealPreset.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblRealPreset.Location = New System.Drawing.Point(235, 85)
        Me.lblRealPreset.Name = "lblRealPreset"
        Me.lblRealPreset.Size = New System.Drawing.Size(98, 23)
        Me.lblRealPreset.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealPreset.TabIndex = 111
        Me.lblRealPreset.Tag = "1"
        Me.lblRealPreset.Values.Text = "DATA 412"
        '
        'picPreset
        '
        Me.picPreset.BackColor = System.Drawing.Color.Transparent
        Me.picPreset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picPreset.Image = CType(resources.GetObject("picPreset.Image"), System.Drawing.Image)
        Me.picPreset.Location = New System.Drawing.Point(211, 84)
        Me.picPreset.Name = "picPreset"
        Me.picPreset.Size = New System.Drawing.Size(24, 24)
        Me.picPreset.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPreset.TabIndex = 105
        Me.picPreset.TabStop = False
        '
        'picAddress
        '
        Me.picAddress.BackColor = System.Drawing.Color.Transparent
        Me.picAddress.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picAddress.Image = CType(resources.GetObject("picAddress.Image"), System.Drawing.Image)
        Me.picAddress.Location = New System.Drawing.Point(211, 55)
        Me.picAddress.Name = "picAddress"
        Me.picAddress.Size = New System.Drawing.Size(24, 24)
        Me.picAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAddress.TabIndex = 104
        Me.picAddress.TabStop = False
        '
        'lblRealAddress
        '
        Me.lblRealAddress.AutoSize = False
        Me.lblRealAddress.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblRealAddress.Location = New System.Drawing.Point(235, 56)
        Me.lblRealAddress.Name = "lblRealAddress"
        Me.lblRealAddress.Size = New System.Drawing.Size(98, 23)
        Me.lblRealAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealAddress.TabIndex = 29
        Me.lblRealAddress.Tag = "0"
        Me.lblRealAddress.Values.Text = "DATA.12227"
        '
        'btnModificaAddress
        '
        Me.btnModificaAddress.Location = New System.Drawing.Point(333, 55)
        Me.btnModificaAddress.Name = "btnModificaAddress"
        Me.btnModificaAddress.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaAddress.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaAddress.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaAddress.TabIndex = 28
        Me.btnModificaAddress.Tag = "0"
        Me.btnModificaAddress.Values.Image = CType(resources.GetObject("btnModificaAddress.Values.Image"), System.Drawing.Image)
        Me.btnModificaAddress.Values.Text = "Modifica"
        '
        'lblPreset
        '
        Me.lblPreset.AutoSize = False
        Me.lblPreset.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPreset.Location = New System.Drawing.Point(11, 85)
        Me.lblPreset.Name = "lblPreset"
        Me.lblPreset.Size = New System.Drawing.Size(119, 23)
        Me.lblPreset.TabIndex = 22
        Me.lblPreset.Values.Text = "Preset [LONG] :"
        '
        'lblDataPreset
        '
        Me.lblDataPreset.AutoSize = False
        Me.lblDataPreset.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblDataPreset.Location = New System.Drawing.Point(130, 85)
        Me.lblDataPreset.Name = "lblDataPreset"
        Me.lblDataPreset.Size = New System.Drawing.Size(81, 23)
        Me.lblDataPreset.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataPreset.TabIndex = 15
        Me.lblDataPreset.Values.Text = "DATA 412"
        '
        'lblDataAddress
        '
        Me.lblDataAddress.AutoSize = False
        Me.lblDataAddress.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblDataAddress.Location = New System.Drawing.Point(130, 56)
        Me.lblDataAddress.Name = "lblDataAddress"
        Me.lblDataAddress.Size = New System.Drawing.Size(81, 23)
        Me.lblDataAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataAddress.TabIndex = 14
        Me.lblDataAddress.Values.Text = "DATA 404"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = False
        Me.lblAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAddress.Location = New System.Drawing.Point(11, 56)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(119, 23)
        Me.lblAddress.TabIndex = 12
        Me.lblAddress.Values.Text = "Indirizzo [LONG] :"
        '
        'chkAttiva_Ch1
        '
        Me.chkAttiva_Ch1.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch1.Location = New System.Drawing.Point(12, 55)
        Me.chkAttiva_Ch1.Name = "chkAttiva_Ch1"
        Me.chkAttiva_Ch1.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch1.TabIndex = 98
        Me.chkAttiva_Ch1.Tag = "1"
        Me.chkAttiva_Ch1.Text = "Attivazione Canale 1"
        Me.chkAttiva_Ch1.Values.Image = CType(resources.GetObject("chkAttiva_Ch1.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch1.Values.Text = "Attivazione Canale 1"
        '
        'chkAttiva_Ch0
        '
        Me.chkAttiva_Ch0.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch0.Location = New System.Drawing.Point(12, 21)
        Me.chkAttiva_Ch0.Name = "chkAttiva_Ch0"
        Me.chkAttiva_Ch0.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch0.TabIndex = 97
        Me.chkAttiva_Ch0.Tag = "0"
        Me.chkAttiva_Ch0.Text = "Attivazione Canale 0"
        Me.chkAttiva_Ch0.Values.Image = CType(resources.GetObject("chkAttiva_Ch0.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch0.Values.Text = "Attivazione Canale 0"
        '
        'CheckSetCanali
        '
        Me.CheckSetCanali.CheckButtons.Add(Me.chkEnco_Ch3)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkEnco_Ch2)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkEnco_Ch1)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkEnco_Ch0)
        Me.CheckSetCanali.CheckedButton = Me.chkEnco_Ch0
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
        'frmEncoders
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(808, 212)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEncoders"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Encoders"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.HeaderGroupCanale.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroupCanale.Panel.ResumeLayout(False)
        CType(Me.HeaderGroupCanale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroupCanale.ResumeLayout(False)
        CType(Me.picPreset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckSetCanali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkAttiva_Ch1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAttiva_Ch0 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HeaderGroupCanale As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnModificaPreset As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblRealPreset As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picPreset As System.Windows.Forms.PictureBox
    Friend WithEvents picAddress As System.Windows.Forms.PictureBox
    Friend WithEvents lblRealAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnModificaAddress As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblPreset As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataPreset As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents rbBidi As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbMono As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkEnco_Ch3 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkEnco_Ch2 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkEnco_Ch1 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkEnco_Ch0 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkAttiva_Ch3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAttiva_Ch2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CheckSetCanali As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lblInpBidi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInpMono As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfoSysBidi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfoSysMono As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
