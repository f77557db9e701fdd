<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegolatorePID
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegolatorePID))
        Me.PanelRegPID = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.chkAttiva_Ch7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAttiva_Ch6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAttiva_Ch5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAttiva_Ch4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkPID_Ch7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkPID_Ch6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkPID_Ch5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkPID_Ch4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.HeaderGroupCanale = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.chkEnaAttuazioneDAC = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblInfoSysEna = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSoglia = New System.Windows.Forms.PictureBox
        Me.picDerivativo = New System.Windows.Forms.PictureBox
        Me.picIntegrale = New System.Windows.Forms.PictureBox
        Me.picBanda = New System.Windows.Forms.PictureBox
        Me.picTC = New System.Windows.Forms.PictureBox
        Me.picSetPoint = New System.Windows.Forms.PictureBox
        Me.picInput = New System.Windows.Forms.PictureBox
        Me.btnModificaSoglia = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnModificaDerivativo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnModificaIntegrale = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnModificaBanda = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnModificaTC = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnModificaSetPoint = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblRealSoglia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblRealDerivativo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblRealIntegrale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblRealBanda = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblRealTC = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblRealSetPoint = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblRealInput = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnModificaInput = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GroupBoxAttuazioneDAC = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.btnModificaTA = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnModificaAttuazioneDAC = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblRealTA = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblRealAttuazioneDAC = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picTA = New System.Windows.Forms.PictureBox
        Me.picAttuazioneDAC = New System.Windows.Forms.PictureBox
        Me.lblTA = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataTA = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataAttuazioneDAC = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblAttuazioneDAC = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSoglia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDerivativo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblIntegrale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblBanda = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTC = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSetPoint = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataSoglia = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataDerivativo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataIntegrale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataBanda = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataTC = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataSetPoint = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDataInput = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblInput = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkRegTemp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAttiva_Ch3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAttiva_Ch2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAttiva_Ch1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkPID_Ch3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkPID_Ch2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkPID_Ch1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkPID_Ch0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkAttiva_Ch0 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CheckSetCanali = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PanelRegPID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRegPID.SuspendLayout()
        CType(Me.HeaderGroupCanale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderGroupCanale.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderGroupCanale.Panel.SuspendLayout()
        Me.HeaderGroupCanale.SuspendLayout()
        CType(Me.picSoglia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDerivativo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIntegrale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBanda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSetPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxAttuazioneDAC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxAttuazioneDAC.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAttuazioneDAC.Panel.SuspendLayout()
        Me.GroupBoxAttuazioneDAC.SuspendLayout()
        CType(Me.picTA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAttuazioneDAC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckSetCanali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelRegPID
        '
        Me.PanelRegPID.Controls.Add(Me.chkAttiva_Ch7)
        Me.PanelRegPID.Controls.Add(Me.chkAttiva_Ch6)
        Me.PanelRegPID.Controls.Add(Me.chkAttiva_Ch5)
        Me.PanelRegPID.Controls.Add(Me.chkAttiva_Ch4)
        Me.PanelRegPID.Controls.Add(Me.chkPID_Ch7)
        Me.PanelRegPID.Controls.Add(Me.chkPID_Ch6)
        Me.PanelRegPID.Controls.Add(Me.chkPID_Ch5)
        Me.PanelRegPID.Controls.Add(Me.chkPID_Ch4)
        Me.PanelRegPID.Controls.Add(Me.HeaderGroupCanale)
        Me.PanelRegPID.Controls.Add(Me.chkAttiva_Ch3)
        Me.PanelRegPID.Controls.Add(Me.chkAttiva_Ch2)
        Me.PanelRegPID.Controls.Add(Me.chkAttiva_Ch1)
        Me.PanelRegPID.Controls.Add(Me.chkPID_Ch3)
        Me.PanelRegPID.Controls.Add(Me.chkPID_Ch2)
        Me.PanelRegPID.Controls.Add(Me.chkPID_Ch1)
        Me.PanelRegPID.Controls.Add(Me.chkPID_Ch0)
        Me.PanelRegPID.Controls.Add(Me.chkAttiva_Ch0)
        Me.PanelRegPID.Controls.Add(Me.btnAnnulla)
        Me.PanelRegPID.Controls.Add(Me.btnOK)
        Me.PanelRegPID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRegPID.Location = New System.Drawing.Point(0, 0)
        Me.PanelRegPID.Name = "PanelRegPID"
        Me.PanelRegPID.Size = New System.Drawing.Size(841, 448)
        Me.PanelRegPID.TabIndex = 0
        '
        'chkAttiva_Ch7
        '
        Me.chkAttiva_Ch7.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch7.Location = New System.Drawing.Point(3, 366)
        Me.chkAttiva_Ch7.Name = "chkAttiva_Ch7"
        Me.chkAttiva_Ch7.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch7.TabIndex = 107
        Me.chkAttiva_Ch7.Tag = "7"
        Me.chkAttiva_Ch7.Text = "Attivazione Canale 7"
        Me.chkAttiva_Ch7.Values.Image = CType(resources.GetObject("chkAttiva_Ch7.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch7.Values.Text = "Attivazione Canale 7"
        '
        'chkAttiva_Ch6
        '
        Me.chkAttiva_Ch6.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch6.Location = New System.Drawing.Point(3, 316)
        Me.chkAttiva_Ch6.Name = "chkAttiva_Ch6"
        Me.chkAttiva_Ch6.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch6.TabIndex = 106
        Me.chkAttiva_Ch6.Tag = "6"
        Me.chkAttiva_Ch6.Text = "Attivazione Canale 6"
        Me.chkAttiva_Ch6.Values.Image = CType(resources.GetObject("chkAttiva_Ch6.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch6.Values.Text = "Attivazione Canale 6"
        '
        'chkAttiva_Ch5
        '
        Me.chkAttiva_Ch5.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch5.Location = New System.Drawing.Point(3, 266)
        Me.chkAttiva_Ch5.Name = "chkAttiva_Ch5"
        Me.chkAttiva_Ch5.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch5.TabIndex = 105
        Me.chkAttiva_Ch5.Tag = "5"
        Me.chkAttiva_Ch5.Text = "Attivazione Canale 5"
        Me.chkAttiva_Ch5.Values.Image = CType(resources.GetObject("chkAttiva_Ch5.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch5.Values.Text = "Attivazione Canale 5"
        '
        'chkAttiva_Ch4
        '
        Me.chkAttiva_Ch4.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch4.Location = New System.Drawing.Point(3, 216)
        Me.chkAttiva_Ch4.Name = "chkAttiva_Ch4"
        Me.chkAttiva_Ch4.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch4.TabIndex = 104
        Me.chkAttiva_Ch4.Tag = "4"
        Me.chkAttiva_Ch4.Text = "Attivazione Canale 4"
        Me.chkAttiva_Ch4.Values.Image = CType(resources.GetObject("chkAttiva_Ch4.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch4.Values.Text = "Attivazione Canale 4"
        '
        'chkPID_Ch7
        '
        Me.chkPID_Ch7.Location = New System.Drawing.Point(160, 362)
        Me.chkPID_Ch7.Name = "chkPID_Ch7"
        Me.chkPID_Ch7.Size = New System.Drawing.Size(151, 28)
        Me.chkPID_Ch7.TabIndex = 103
        Me.chkPID_Ch7.Tag = "7"
        Me.chkPID_Ch7.Values.Text = "Impostazioni Canale 7"
        '
        'chkPID_Ch6
        '
        Me.chkPID_Ch6.Location = New System.Drawing.Point(160, 312)
        Me.chkPID_Ch6.Name = "chkPID_Ch6"
        Me.chkPID_Ch6.Size = New System.Drawing.Size(151, 28)
        Me.chkPID_Ch6.TabIndex = 102
        Me.chkPID_Ch6.Tag = "6"
        Me.chkPID_Ch6.Values.Text = "Impostazioni Canale 6"
        '
        'chkPID_Ch5
        '
        Me.chkPID_Ch5.Location = New System.Drawing.Point(160, 262)
        Me.chkPID_Ch5.Name = "chkPID_Ch5"
        Me.chkPID_Ch5.Size = New System.Drawing.Size(151, 28)
        Me.chkPID_Ch5.TabIndex = 101
        Me.chkPID_Ch5.Tag = "5"
        Me.chkPID_Ch5.Values.Text = "Impostazioni Canale 5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'chkPID_Ch4
        '
        Me.chkPID_Ch4.Location = New System.Drawing.Point(160, 212)
        Me.chkPID_Ch4.Name = "chkPID_Ch4"
        Me.chkPID_Ch4.Size = New System.Drawing.Size(151, 28)
        Me.chkPID_Ch4.TabIndex = 100
        Me.chkPID_Ch4.Tag = "4"
        Me.chkPID_Ch4.Values.Text = "Impostazioni Canale 4"
        '
        'HeaderGroupCanale
        '
        Me.HeaderGroupCanale.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.HeaderGroupCanale.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.HeaderGroupCanale.HeaderVisibleSecondary = False
        Me.HeaderGroupCanale.Location = New System.Drawing.Point(317, 0)
        Me.HeaderGroupCanale.Name = "HeaderGroupCanale"
        '
        'HeaderGroupCanale.Panel
        '
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.chkEnaAttuazioneDAC)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblInfoSysEna)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picSoglia)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picDerivativo)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picIntegrale)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picBanda)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picTC)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picSetPoint)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.picInput)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaSoglia)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaDerivativo)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaIntegrale)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaBanda)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaTC)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaSetPoint)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealSoglia)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealDerivativo)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealIntegrale)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealBanda)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealTC)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealSetPoint)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblRealInput)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.btnModificaInput)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.GroupBoxAttuazioneDAC)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblSoglia)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDerivativo)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblIntegrale)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblBanda)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblTC)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblSetPoint)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataSoglia)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataDerivativo)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataIntegrale)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataBanda)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataTC)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataSetPoint)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblDataInput)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.lblInput)
        Me.HeaderGroupCanale.Panel.Controls.Add(Me.chkRegTemp)
        Me.HeaderGroupCanale.Size = New System.Drawing.Size(524, 390)
        Me.HeaderGroupCanale.TabIndex = 99
        Me.HeaderGroupCanale.ValuesPrimary.Heading = "Canale"
        Me.HeaderGroupCanale.ValuesPrimary.Image = CType(resources.GetObject("HeaderGroupCanale.ValuesPrimary.Image"), System.Drawing.Image)
        Me.HeaderGroupCanale.ValuesSecondary.Heading = ""
        '
        'chkEnaAttuazioneDAC
        '
        Me.chkEnaAttuazioneDAC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkEnaAttuazioneDAC.Location = New System.Drawing.Point(181, 243)
        Me.chkEnaAttuazioneDAC.Name = "chkEnaAttuazioneDAC"
        Me.chkEnaAttuazioneDAC.Size = New System.Drawing.Size(219, 20)
        Me.chkEnaAttuazioneDAC.TabIndex = 126
        Me.chkEnaAttuazioneDAC.Text = "Abilitazione attuazione DAC : SYS.xx"
        Me.chkEnaAttuazioneDAC.Values.Text = "Abilitazione attuazione DAC : SYS.xx"
        '
        'lblInfoSysEna
        '
        Me.lblInfoSysEna.AutoSize = False
        Me.lblInfoSysEna.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblInfoSysEna.Location = New System.Drawing.Point(8, 3)
        Me.lblInfoSysEna.Name = "lblInfoSysEna"
        Me.lblInfoSysEna.Size = New System.Drawing.Size(134, 23)
        Me.lblInfoSysEna.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInfoSysEna.TabIndex = 124
        Me.lblInfoSysEna.Values.Image = CType(resources.GetObject("lblInfoSysEna.Values.Image"), System.Drawing.Image)
        Me.lblInfoSysEna.Values.Text = "Attiva : SYS.xx"
        '
        'picSoglia
        '
        Me.picSoglia.BackColor = System.Drawing.Color.Transparent
        Me.picSoglia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSoglia.Image = CType(resources.GetObject("picSoglia.Image"), System.Drawing.Image)
        Me.picSoglia.Location = New System.Drawing.Point(262, 202)
        Me.picSoglia.Name = "picSoglia"
        Me.picSoglia.Size = New System.Drawing.Size(24, 24)
        Me.picSoglia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSoglia.TabIndex = 110
        Me.picSoglia.TabStop = False
        '
        'picDerivativo
        '
        Me.picDerivativo.BackColor = System.Drawing.Color.Transparent
        Me.picDerivativo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picDerivativo.Image = CType(resources.GetObject("picDerivativo.Image"), System.Drawing.Image)
        Me.picDerivativo.Location = New System.Drawing.Point(262, 173)
        Me.picDerivativo.Name = "picDerivativo"
        Me.picDerivativo.Size = New System.Drawing.Size(24, 24)
        Me.picDerivativo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDerivativo.TabIndex = 109
        Me.picDerivativo.TabStop = False
        '
        'picIntegrale
        '
        Me.picIntegrale.BackColor = System.Drawing.Color.Transparent
        Me.picIntegrale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picIntegrale.Image = CType(resources.GetObject("picIntegrale.Image"), System.Drawing.Image)
        Me.picIntegrale.Location = New System.Drawing.Point(262, 144)
        Me.picIntegrale.Name = "picIntegrale"
        Me.picIntegrale.Size = New System.Drawing.Size(24, 24)
        Me.picIntegrale.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIntegrale.TabIndex = 108
        Me.picIntegrale.TabStop = False
        '
        'picBanda
        '
        Me.picBanda.BackColor = System.Drawing.Color.Transparent
        Me.picBanda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picBanda.Image = CType(resources.GetObject("picBanda.Image"), System.Drawing.Image)
        Me.picBanda.Location = New System.Drawing.Point(262, 115)
        Me.picBanda.Name = "picBanda"
        Me.picBanda.Size = New System.Drawing.Size(24, 24)
        Me.picBanda.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBanda.TabIndex = 107
        Me.picBanda.TabStop = False
        '
        'picTC
        '
        Me.picTC.BackColor = System.Drawing.Color.Transparent
        Me.picTC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picTC.Image = CType(resources.GetObject("picTC.Image"), System.Drawing.Image)
        Me.picTC.Location = New System.Drawing.Point(262, 86)
        Me.picTC.Name = "picTC"
        Me.picTC.Size = New System.Drawing.Size(24, 24)
        Me.picTC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTC.TabIndex = 106
        Me.picTC.TabStop = False
        '
        'picSetPoint
        '
        Me.picSetPoint.BackColor = System.Drawing.Color.Transparent
        Me.picSetPoint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSetPoint.Image = CType(resources.GetObject("picSetPoint.Image"), System.Drawing.Image)
        Me.picSetPoint.Location = New System.Drawing.Point(262, 57)
        Me.picSetPoint.Name = "picSetPoint"
        Me.picSetPoint.Size = New System.Drawing.Size(24, 24)
        Me.picSetPoint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSetPoint.TabIndex = 105
        Me.picSetPoint.TabStop = False
        '
        'picInput
        '
        Me.picInput.BackColor = System.Drawing.Color.Transparent
        Me.picInput.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picInput.Image = CType(resources.GetObject("picInput.Image"), System.Drawing.Image)
        Me.picInput.Location = New System.Drawing.Point(262, 28)
        Me.picInput.Name = "picInput"
        Me.picInput.Size = New System.Drawing.Size(24, 24)
        Me.picInput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInput.TabIndex = 104
        Me.picInput.TabStop = False
        '
        'btnModificaSoglia
        '
        Me.btnModificaSoglia.Location = New System.Drawing.Point(401, 202)
        Me.btnModificaSoglia.Name = "btnModificaSoglia"
        Me.btnModificaSoglia.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaSoglia.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaSoglia.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaSoglia.TabIndex = 122
        Me.btnModificaSoglia.Tag = "6"
        Me.btnModificaSoglia.Values.Image = CType(resources.GetObject("btnModificaSoglia.Values.Image"), System.Drawing.Image)
        Me.btnModificaSoglia.Values.Text = "Modifica"
        '
        'btnModificaDerivativo
        '
        Me.btnModificaDerivativo.Location = New System.Drawing.Point(401, 173)
        Me.btnModificaDerivativo.Name = "btnModificaDerivativo"
        Me.btnModificaDerivativo.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaDerivativo.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaDerivativo.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaDerivativo.TabIndex = 121
        Me.btnModificaDerivativo.Tag = "5"
        Me.btnModificaDerivativo.Values.Image = CType(resources.GetObject("btnModificaDerivativo.Values.Image"), System.Drawing.Image)
        Me.btnModificaDerivativo.Values.Text = "Modifica"
        '
        'btnModificaIntegrale
        '
        Me.btnModificaIntegrale.Location = New System.Drawing.Point(401, 144)
        Me.btnModificaIntegrale.Name = "btnModificaIntegrale"
        Me.btnModificaIntegrale.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaIntegrale.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaIntegrale.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaIntegrale.TabIndex = 120
        Me.btnModificaIntegrale.Tag = "4"
        Me.btnModificaIntegrale.Values.Image = CType(resources.GetObject("btnModificaIntegrale.Values.Image"), System.Drawing.Image)
        Me.btnModificaIntegrale.Values.Text = "Modifica"
        '
        'btnModificaBanda
        '
        Me.btnModificaBanda.Location = New System.Drawing.Point(401, 115)
        Me.btnModificaBanda.Name = "btnModificaBanda"
        Me.btnModificaBanda.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaBanda.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaBanda.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaBanda.TabIndex = 119
        Me.btnModificaBanda.Tag = "3"
        Me.btnModificaBanda.Values.Image = CType(resources.GetObject("btnModificaBanda.Values.Image"), System.Drawing.Image)
        Me.btnModificaBanda.Values.Text = "Modifica"
        '
        'btnModificaTC
        '
        Me.btnModificaTC.Location = New System.Drawing.Point(401, 86)
        Me.btnModificaTC.Name = "btnModificaTC"
        Me.btnModificaTC.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTC.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTC.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTC.TabIndex = 118
        Me.btnModificaTC.Tag = "2"
        Me.btnModificaTC.Values.Image = CType(resources.GetObject("btnModificaTC.Values.Image"), System.Drawing.Image)
        Me.btnModificaTC.Values.Text = "Modifica"
        '
        'btnModificaSetPoint
        '
        Me.btnModificaSetPoint.Location = New System.Drawing.Point(401, 57)
        Me.btnModificaSetPoint.Name = "btnModificaSetPoint"
        Me.btnModificaSetPoint.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaSetPoint.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaSetPoint.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaSetPoint.TabIndex = 117
        Me.btnModificaSetPoint.Tag = "1"
        Me.btnModificaSetPoint.Values.Image = CType(resources.GetObject("btnModificaSetPoint.Values.Image"), System.Drawing.Image)
        Me.btnModificaSetPoint.Values.Text = "Modifica"
        '
        'lblRealSoglia
        '
        Me.lblRealSoglia.AutoSize = False
        Me.lblRealSoglia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealSoglia.Location = New System.Drawing.Point(292, 203)
        Me.lblRealSoglia.Name = "lblRealSoglia"
        Me.lblRealSoglia.Size = New System.Drawing.Size(103, 23)
        Me.lblRealSoglia.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealSoglia.TabIndex = 116
        Me.lblRealSoglia.Tag = "6"
        Me.lblRealSoglia.Values.Text = "DATA 324"
        '
        'lblRealDerivativo
        '
        Me.lblRealDerivativo.AutoSize = False
        Me.lblRealDerivativo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealDerivativo.Location = New System.Drawing.Point(292, 174)
        Me.lblRealDerivativo.Name = "lblRealDerivativo"
        Me.lblRealDerivativo.Size = New System.Drawing.Size(103, 23)
        Me.lblRealDerivativo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealDerivativo.TabIndex = 115
        Me.lblRealDerivativo.Tag = "5"
        Me.lblRealDerivativo.Values.Text = "DATA 324"
        '
        'lblRealIntegrale
        '
        Me.lblRealIntegrale.AutoSize = False
        Me.lblRealIntegrale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealIntegrale.Location = New System.Drawing.Point(292, 145)
        Me.lblRealIntegrale.Name = "lblRealIntegrale"
        Me.lblRealIntegrale.Size = New System.Drawing.Size(103, 23)
        Me.lblRealIntegrale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealIntegrale.TabIndex = 114
        Me.lblRealIntegrale.Tag = "4"
        Me.lblRealIntegrale.Values.Text = "DATA 324"
        '
        'lblRealBanda
        '
        Me.lblRealBanda.AutoSize = False
        Me.lblRealBanda.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealBanda.Location = New System.Drawing.Point(292, 116)
        Me.lblRealBanda.Name = "lblRealBanda"
        Me.lblRealBanda.Size = New System.Drawing.Size(103, 23)
        Me.lblRealBanda.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealBanda.TabIndex = 113
        Me.lblRealBanda.Tag = "3"
        Me.lblRealBanda.Values.Text = "DATA 324"
        '
        'lblRealTC
        '
        Me.lblRealTC.AutoSize = False
        Me.lblRealTC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealTC.Location = New System.Drawing.Point(292, 87)
        Me.lblRealTC.Name = "lblRealTC"
        Me.lblRealTC.Size = New System.Drawing.Size(103, 23)
        Me.lblRealTC.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealTC.TabIndex = 112
        Me.lblRealTC.Tag = "2"
        Me.lblRealTC.Values.Text = "DATA 324"
        '
        'lblRealSetPoint
        '
        Me.lblRealSetPoint.AutoSize = False
        Me.lblRealSetPoint.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealSetPoint.Location = New System.Drawing.Point(292, 58)
        Me.lblRealSetPoint.Name = "lblRealSetPoint"
        Me.lblRealSetPoint.Size = New System.Drawing.Size(103, 23)
        Me.lblRealSetPoint.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealSetPoint.TabIndex = 111
        Me.lblRealSetPoint.Tag = "1"
        Me.lblRealSetPoint.Values.Text = "DATA 324"
        '
        'lblRealInput
        '
        Me.lblRealInput.AutoSize = False
        Me.lblRealInput.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealInput.Location = New System.Drawing.Point(292, 29)
        Me.lblRealInput.Name = "lblRealInput"
        Me.lblRealInput.Size = New System.Drawing.Size(103, 23)
        Me.lblRealInput.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealInput.TabIndex = 29
        Me.lblRealInput.Tag = "0"
        Me.lblRealInput.Values.Text = "DATA.12287"
        '
        'btnModificaInput
        '
        Me.btnModificaInput.Location = New System.Drawing.Point(401, 28)
        Me.btnModificaInput.Name = "btnModificaInput"
        Me.btnModificaInput.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaInput.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaInput.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaInput.TabIndex = 28
        Me.btnModificaInput.Tag = "0"
        Me.btnModificaInput.Values.Image = CType(resources.GetObject("btnModificaInput.Values.Image"), System.Drawing.Image)
        Me.btnModificaInput.Values.Text = "Modifica"
        '
        'GroupBoxAttuazioneDAC
        '
        Me.GroupBoxAttuazioneDAC.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxAttuazioneDAC.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.GroupBoxAttuazioneDAC.Location = New System.Drawing.Point(3, 260)
        Me.GroupBoxAttuazioneDAC.Name = "GroupBoxAttuazioneDAC"
        '
        'GroupBoxAttuazioneDAC.Panel
        '
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.btnModificaTA)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.btnModificaAttuazioneDAC)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.lblRealTA)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.lblRealAttuazioneDAC)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.picTA)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.picAttuazioneDAC)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.lblTA)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.lblDataTA)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.lblDataAttuazioneDAC)
        Me.GroupBoxAttuazioneDAC.Panel.Controls.Add(Me.lblAttuazioneDAC)
        Me.GroupBoxAttuazioneDAC.Size = New System.Drawing.Size(516, 81)
        Me.GroupBoxAttuazioneDAC.TabIndex = 11
        Me.GroupBoxAttuazioneDAC.Text = "Attuazione DAC"
        Me.GroupBoxAttuazioneDAC.Values.Heading = "Attuazione DAC"
        '
        'btnModificaTA
        '
        Me.btnModificaTA.Location = New System.Drawing.Point(396, 31)
        Me.btnModificaTA.Name = "btnModificaTA"
        Me.btnModificaTA.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaTA.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaTA.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaTA.TabIndex = 119
        Me.btnModificaTA.Tag = "8"
        Me.btnModificaTA.Values.Image = CType(resources.GetObject("btnModificaTA.Values.Image"), System.Drawing.Image)
        Me.btnModificaTA.Values.Text = "Modifica"
        '
        'btnModificaAttuazioneDAC
        '
        Me.btnModificaAttuazioneDAC.Location = New System.Drawing.Point(396, 2)
        Me.btnModificaAttuazioneDAC.Name = "btnModificaAttuazioneDAC"
        Me.btnModificaAttuazioneDAC.Size = New System.Drawing.Size(113, 24)
        Me.btnModificaAttuazioneDAC.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnModificaAttuazioneDAC.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnModificaAttuazioneDAC.TabIndex = 118
        Me.btnModificaAttuazioneDAC.Tag = "7"
        Me.btnModificaAttuazioneDAC.Values.Image = CType(resources.GetObject("btnModificaAttuazioneDAC.Values.Image"), System.Drawing.Image)
        Me.btnModificaAttuazioneDAC.Values.Text = "Modifica"
        '
        'lblRealTA
        '
        Me.lblRealTA.AutoSize = False
        Me.lblRealTA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealTA.Location = New System.Drawing.Point(287, 32)
        Me.lblRealTA.Name = "lblRealTA"
        Me.lblRealTA.Size = New System.Drawing.Size(103, 23)
        Me.lblRealTA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealTA.TabIndex = 117
        Me.lblRealTA.Tag = "8"
        Me.lblRealTA.Values.Text = "DATA 324"
        '
        'lblRealAttuazioneDAC
        '
        Me.lblRealAttuazioneDAC.AutoSize = False
        Me.lblRealAttuazioneDAC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblRealAttuazioneDAC.Location = New System.Drawing.Point(287, 3)
        Me.lblRealAttuazioneDAC.Name = "lblRealAttuazioneDAC"
        Me.lblRealAttuazioneDAC.Size = New System.Drawing.Size(103, 23)
        Me.lblRealAttuazioneDAC.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRealAttuazioneDAC.TabIndex = 117
        Me.lblRealAttuazioneDAC.Tag = "7"
        Me.lblRealAttuazioneDAC.Values.Text = "DATA 324"
        '
        'picTA
        '
        Me.picTA.BackColor = System.Drawing.Color.Transparent
        Me.picTA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picTA.Image = CType(resources.GetObject("picTA.Image"), System.Drawing.Image)
        Me.picTA.Location = New System.Drawing.Point(257, 31)
        Me.picTA.Name = "picTA"
        Me.picTA.Size = New System.Drawing.Size(24, 24)
        Me.picTA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTA.TabIndex = 106
        Me.picTA.TabStop = False
        '
        'picAttuazioneDAC
        '
        Me.picAttuazioneDAC.BackColor = System.Drawing.Color.Transparent
        Me.picAttuazioneDAC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picAttuazioneDAC.Image = CType(resources.GetObject("picAttuazioneDAC.Image"), System.Drawing.Image)
        Me.picAttuazioneDAC.Location = New System.Drawing.Point(257, 2)
        Me.picAttuazioneDAC.Name = "picAttuazioneDAC"
        Me.picAttuazioneDAC.Size = New System.Drawing.Size(24, 24)
        Me.picAttuazioneDAC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAttuazioneDAC.TabIndex = 105
        Me.picAttuazioneDAC.TabStop = False
        '
        'lblTA
        '
        Me.lblTA.AutoSize = False
        Me.lblTA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTA.Location = New System.Drawing.Point(3, 32)
        Me.lblTA.Name = "lblTA"
        Me.lblTA.Size = New System.Drawing.Size(167, 23)
        Me.lblTA.TabIndex = 30
        Me.lblTA.Values.Text = "Tempo di Attuazione :"
        '
        'lblDataTA
        '
        Me.lblDataTA.AutoSize = False
        Me.lblDataTA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataTA.Location = New System.Drawing.Point(170, 32)
        Me.lblDataTA.Name = "lblDataTA"
        Me.lblDataTA.Size = New System.Drawing.Size(81, 23)
        Me.lblDataTA.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataTA.TabIndex = 29
        Me.lblDataTA.Values.Text = "DATA 388"
        '
        'lblDataAttuazioneDAC
        '
        Me.lblDataAttuazioneDAC.AutoSize = False
        Me.lblDataAttuazioneDAC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataAttuazioneDAC.Location = New System.Drawing.Point(170, 3)
        Me.lblDataAttuazioneDAC.Name = "lblDataAttuazioneDAC"
        Me.lblDataAttuazioneDAC.Size = New System.Drawing.Size(81, 23)
        Me.lblDataAttuazioneDAC.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataAttuazioneDAC.TabIndex = 13
        Me.lblDataAttuazioneDAC.Values.Text = "DATA 331"
        '
        'lblAttuazioneDAC
        '
        Me.lblAttuazioneDAC.AutoSize = False
        Me.lblAttuazioneDAC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAttuazioneDAC.Location = New System.Drawing.Point(3, 3)
        Me.lblAttuazioneDAC.Name = "lblAttuazioneDAC"
        Me.lblAttuazioneDAC.Size = New System.Drawing.Size(167, 23)
        Me.lblAttuazioneDAC.TabIndex = 11
        Me.lblAttuazioneDAC.Values.Text = "Attuazione DAC :"
        '
        'lblSoglia
        '
        Me.lblSoglia.AutoSize = False
        Me.lblSoglia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSoglia.Location = New System.Drawing.Point(8, 203)
        Me.lblSoglia.Name = "lblSoglia"
        Me.lblSoglia.Size = New System.Drawing.Size(167, 23)
        Me.lblSoglia.TabIndex = 27
        Me.lblSoglia.Values.Text = "Banda Morta :"
        '
        'lblDerivativo
        '
        Me.lblDerivativo.AutoSize = False
        Me.lblDerivativo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDerivativo.Location = New System.Drawing.Point(8, 174)
        Me.lblDerivativo.Name = "lblDerivativo"
        Me.lblDerivativo.Size = New System.Drawing.Size(167, 23)
        Me.lblDerivativo.TabIndex = 26
        Me.lblDerivativo.Values.Text = "Termine Derivativo :"
        '
        'lblIntegrale
        '
        Me.lblIntegrale.AutoSize = False
        Me.lblIntegrale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIntegrale.Location = New System.Drawing.Point(8, 145)
        Me.lblIntegrale.Name = "lblIntegrale"
        Me.lblIntegrale.Size = New System.Drawing.Size(167, 23)
        Me.lblIntegrale.TabIndex = 25
        Me.lblIntegrale.Values.Text = "Termine Integrale :"
        '
        'lblBanda
        '
        Me.lblBanda.AutoSize = False
        Me.lblBanda.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblBanda.Location = New System.Drawing.Point(8, 116)
        Me.lblBanda.Name = "lblBanda"
        Me.lblBanda.Size = New System.Drawing.Size(167, 23)
        Me.lblBanda.TabIndex = 24
        Me.lblBanda.Values.Text = "Banda di Regolazione :"
        '
        'lblTC
        '
        Me.lblTC.AutoSize = False
        Me.lblTC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTC.Location = New System.Drawing.Point(8, 87)
        Me.lblTC.Name = "lblTC"
        Me.lblTC.Size = New System.Drawing.Size(167, 23)
        Me.lblTC.TabIndex = 23
        Me.lblTC.Values.Text = "Tempo di Ciclo :"
        '
        'lblSetPoint
        '
        Me.lblSetPoint.AutoSize = False
        Me.lblSetPoint.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblSetPoint.Location = New System.Drawing.Point(8, 58)
        Me.lblSetPoint.Name = "lblSetPoint"
        Me.lblSetPoint.Size = New System.Drawing.Size(167, 23)
        Me.lblSetPoint.TabIndex = 22
        Me.lblSetPoint.Values.Text = "Set Point :"
        '
        'lblDataSoglia
        '
        Me.lblDataSoglia.AutoSize = False
        Me.lblDataSoglia.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataSoglia.Location = New System.Drawing.Point(175, 203)
        Me.lblDataSoglia.Name = "lblDataSoglia"
        Me.lblDataSoglia.Size = New System.Drawing.Size(81, 23)
        Me.lblDataSoglia.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataSoglia.TabIndex = 20
        Me.lblDataSoglia.Values.Text = "DATA 330"
        '
        'lblDataDerivativo
        '
        Me.lblDataDerivativo.AutoSize = False
        Me.lblDataDerivativo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataDerivativo.Location = New System.Drawing.Point(175, 174)
        Me.lblDataDerivativo.Name = "lblDataDerivativo"
        Me.lblDataDerivativo.Size = New System.Drawing.Size(81, 23)
        Me.lblDataDerivativo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataDerivativo.TabIndex = 19
        Me.lblDataDerivativo.Values.Text = "DATA 329"
        '
        'lblDataIntegrale
        '
        Me.lblDataIntegrale.AutoSize = False
        Me.lblDataIntegrale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataIntegrale.Location = New System.Drawing.Point(175, 145)
        Me.lblDataIntegrale.Name = "lblDataIntegrale"
        Me.lblDataIntegrale.Size = New System.Drawing.Size(81, 23)
        Me.lblDataIntegrale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataIntegrale.TabIndex = 18
        Me.lblDataIntegrale.Values.Text = "DATA 328"
        '
        'lblDataBanda
        '
        Me.lblDataBanda.AutoSize = False
        Me.lblDataBanda.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataBanda.Location = New System.Drawing.Point(175, 116)
        Me.lblDataBanda.Name = "lblDataBanda"
        Me.lblDataBanda.Size = New System.Drawing.Size(81, 23)
        Me.lblDataBanda.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataBanda.TabIndex = 17
        Me.lblDataBanda.Values.Text = "DATA 327"
        '
        'lblDataTC
        '
        Me.lblDataTC.AutoSize = False
        Me.lblDataTC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataTC.Location = New System.Drawing.Point(175, 87)
        Me.lblDataTC.Name = "lblDataTC"
        Me.lblDataTC.Size = New System.Drawing.Size(81, 23)
        Me.lblDataTC.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataTC.TabIndex = 16
        Me.lblDataTC.Values.Text = "DATA 326"
        '
        'lblDataSetPoint
        '
        Me.lblDataSetPoint.AutoSize = False
        Me.lblDataSetPoint.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataSetPoint.Location = New System.Drawing.Point(175, 58)
        Me.lblDataSetPoint.Name = "lblDataSetPoint"
        Me.lblDataSetPoint.Size = New System.Drawing.Size(81, 23)
        Me.lblDataSetPoint.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataSetPoint.TabIndex = 15
        Me.lblDataSetPoint.Values.Text = "DATA 325"
        '
        'lblDataInput
        '
        Me.lblDataInput.AutoSize = False
        Me.lblDataInput.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblDataInput.Location = New System.Drawing.Point(175, 29)
        Me.lblDataInput.Name = "lblDataInput"
        Me.lblDataInput.Size = New System.Drawing.Size(81, 23)
        Me.lblDataInput.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDataInput.TabIndex = 14
        Me.lblDataInput.Values.Text = "DATA 324"
        '
        'lblInput
        '
        Me.lblInput.AutoSize = False
        Me.lblInput.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInput.Location = New System.Drawing.Point(8, 29)
        Me.lblInput.Name = "lblInput"
        Me.lblInput.Size = New System.Drawing.Size(167, 23)
        Me.lblInput.TabIndex = 12
        Me.lblInput.Values.Text = "Input :"
        '
        'chkRegTemp
        '
        Me.chkRegTemp.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkRegTemp.Location = New System.Drawing.Point(181, 6)
        Me.chkRegTemp.Name = "chkRegTemp"
        Me.chkRegTemp.Size = New System.Drawing.Size(225, 20)
        Me.chkRegTemp.TabIndex = 8
        Me.chkRegTemp.Text = "Regolazione in base alla temperatura"
        Me.chkRegTemp.Values.Text = "Regolazione in base alla temperatura"
        '
        'chkAttiva_Ch3
        '
        Me.chkAttiva_Ch3.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch3.Location = New System.Drawing.Point(3, 166)
        Me.chkAttiva_Ch3.Name = "chkAttiva_Ch3"
        Me.chkAttiva_Ch3.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch3.TabIndex = 98
        Me.chkAttiva_Ch3.Tag = "3"
        Me.chkAttiva_Ch3.Text = "Attivazione Canale 3"
        Me.chkAttiva_Ch3.Values.Image = CType(resources.GetObject("chkAttiva_Ch3.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch3.Values.Text = "Attivazione Canale 3"
        '
        'chkAttiva_Ch2
        '
        Me.chkAttiva_Ch2.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch2.Location = New System.Drawing.Point(3, 116)
        Me.chkAttiva_Ch2.Name = "chkAttiva_Ch2"
        Me.chkAttiva_Ch2.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch2.TabIndex = 97
        Me.chkAttiva_Ch2.Tag = "2"
        Me.chkAttiva_Ch2.Text = "Attivazione Canale 2"
        Me.chkAttiva_Ch2.Values.Image = CType(resources.GetObject("chkAttiva_Ch2.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch2.Values.Text = "Attivazione Canale 2"
        '
        'chkAttiva_Ch1
        '
        Me.chkAttiva_Ch1.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch1.Location = New System.Drawing.Point(3, 66)
        Me.chkAttiva_Ch1.Name = "chkAttiva_Ch1"
        Me.chkAttiva_Ch1.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch1.TabIndex = 96
        Me.chkAttiva_Ch1.Tag = "1"
        Me.chkAttiva_Ch1.Text = "Attivazione Canale 1"
        Me.chkAttiva_Ch1.Values.Image = CType(resources.GetObject("chkAttiva_Ch1.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch1.Values.Text = "Attivazione Canale 1"
        '
        'chkPID_Ch3
        '
        Me.chkPID_Ch3.Location = New System.Drawing.Point(160, 162)
        Me.chkPID_Ch3.Name = "chkPID_Ch3"
        Me.chkPID_Ch3.Size = New System.Drawing.Size(151, 28)
        Me.chkPID_Ch3.TabIndex = 95
        Me.chkPID_Ch3.Tag = "3"
        Me.chkPID_Ch3.Values.Text = "Impostazioni Canale 3"
        '
        'chkPID_Ch2
        '
        Me.chkPID_Ch2.Location = New System.Drawing.Point(160, 112)
        Me.chkPID_Ch2.Name = "chkPID_Ch2"
        Me.chkPID_Ch2.Size = New System.Drawing.Size(151, 28)
        Me.chkPID_Ch2.TabIndex = 94
        Me.chkPID_Ch2.Tag = "2"
        Me.chkPID_Ch2.Values.Text = "Impostazioni Canale 2"
        '
        'chkPID_Ch1
        '
        Me.chkPID_Ch1.Location = New System.Drawing.Point(160, 62)
        Me.chkPID_Ch1.Name = "chkPID_Ch1"
        Me.chkPID_Ch1.Size = New System.Drawing.Size(151, 28)
        Me.chkPID_Ch1.TabIndex = 93
        Me.chkPID_Ch1.Tag = "1"
        Me.chkPID_Ch1.Values.Text = "Impostazioni Canale 1"
        '
        'chkPID_Ch0
        '
        Me.chkPID_Ch0.Checked = True
        Me.chkPID_Ch0.Location = New System.Drawing.Point(160, 12)
        Me.chkPID_Ch0.Name = "chkPID_Ch0"
        Me.chkPID_Ch0.Size = New System.Drawing.Size(151, 28)
        Me.chkPID_Ch0.TabIndex = 92
        Me.chkPID_Ch0.Tag = "0"
        Me.chkPID_Ch0.Values.Text = "Impostazioni Canale 0"
        '
        'chkAttiva_Ch0
        '
        Me.chkAttiva_Ch0.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkAttiva_Ch0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkAttiva_Ch0.Location = New System.Drawing.Point(3, 16)
        Me.chkAttiva_Ch0.Name = "chkAttiva_Ch0"
        Me.chkAttiva_Ch0.Size = New System.Drawing.Size(151, 20)
        Me.chkAttiva_Ch0.TabIndex = 7
        Me.chkAttiva_Ch0.Tag = "0"
        Me.chkAttiva_Ch0.Text = "Attivazione Canale 0"
        Me.chkAttiva_Ch0.Values.Image = CType(resources.GetObject("chkAttiva_Ch0.Values.Image"), System.Drawing.Image)
        Me.chkAttiva_Ch0.Values.Text = "Attivazione Canale 0"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(738, 396)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 6
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(638, 396)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'CheckSetCanali
        '
        Me.CheckSetCanali.CheckButtons.Add(Me.chkPID_Ch3)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkPID_Ch2)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkPID_Ch1)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkPID_Ch0)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkPID_Ch7)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkPID_Ch6)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkPID_Ch5)
        Me.CheckSetCanali.CheckButtons.Add(Me.chkPID_Ch4)
        Me.CheckSetCanali.CheckedButton = Me.chkPID_Ch0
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
        'frmRegolatorePID
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(841, 448)
        Me.Controls.Add(Me.PanelRegPID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegolatorePID"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Regolatore PID"
        CType(Me.PanelRegPID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRegPID.ResumeLayout(False)
        Me.PanelRegPID.PerformLayout()
        CType(Me.HeaderGroupCanale.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroupCanale.Panel.ResumeLayout(False)
        Me.HeaderGroupCanale.Panel.PerformLayout()
        CType(Me.HeaderGroupCanale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderGroupCanale.ResumeLayout(False)
        CType(Me.picSoglia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDerivativo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIntegrale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBanda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSetPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxAttuazioneDAC.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAttuazioneDAC.Panel.ResumeLayout(False)
        CType(Me.GroupBoxAttuazioneDAC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAttuazioneDAC.ResumeLayout(False)
        CType(Me.picTA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAttuazioneDAC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckSetCanali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelRegPID As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkAttiva_Ch0 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CheckSetCanali As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents chkPID_Ch3 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkPID_Ch2 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkPID_Ch1 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkPID_Ch0 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents HeaderGroupCanale As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents GroupBoxAttuazioneDAC As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblAttuazioneDAC As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkRegTemp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAttiva_Ch3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAttiva_Ch2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAttiva_Ch1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblInput As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataInput As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataAttuazioneDAC As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataSoglia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataDerivativo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataIntegrale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataBanda As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataTC As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataSetPoint As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDataTA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSoglia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDerivativo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIntegrale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblBanda As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTC As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSetPoint As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents btnModificaInput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkAttiva_Ch7 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAttiva_Ch6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAttiva_Ch5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAttiva_Ch4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPID_Ch7 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkPID_Ch6 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkPID_Ch5 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkPID_Ch4 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents lblRealInput As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnModificaSoglia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaDerivativo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaIntegrale As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaBanda As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaTC As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaSetPoint As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblRealSoglia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblRealDerivativo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblRealIntegrale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblRealBanda As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblRealTC As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblRealSetPoint As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSoglia As System.Windows.Forms.PictureBox
    Friend WithEvents picDerivativo As System.Windows.Forms.PictureBox
    Friend WithEvents picIntegrale As System.Windows.Forms.PictureBox
    Friend WithEvents picBanda As System.Windows.Forms.PictureBox
    Friend WithEvents picTC As System.Windows.Forms.PictureBox
    Friend WithEvents picSetPoint As System.Windows.Forms.PictureBox
    Friend WithEvents picInput As System.Windows.Forms.PictureBox
    Friend WithEvents btnModificaTA As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModificaAttuazioneDAC As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblRealTA As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblRealAttuazioneDAC As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picTA As System.Windows.Forms.PictureBox
    Friend WithEvents picAttuazioneDAC As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfoSysEna As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkEnaAttuazioneDAC As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
