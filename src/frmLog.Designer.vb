<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLog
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
    'Non modificarla nell editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLog))
        Me.PanelLog = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblDuePunti5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblColonna = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbLogColonna = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblDuePunti6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblLogTitolo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTitolo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.rbEEprom = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbFlash = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblInfoLog = New System.Windows.Forms.Label
        Me.lblDimensioneLog = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.TrackBarLogAddr = New System.Windows.Forms.TrackBar
        Me.lblWordIniziale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PanelLogAddr = New System.Windows.Forms.Panel
        Me.PanelArea = New System.Windows.Forms.Panel
        Me.lblStartLogAddr = New System.Windows.Forms.Label
        Me.lblWordFinale = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblAreaRicette = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblAreaLog = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtValLogDim = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtValLogTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtValLogStop = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtValLogStart = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblInfoLogAttivo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDuePunti4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDuePunti3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblLogDim = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblLogTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDuePunti2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblDuePunti1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblLogStop = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblLogStart = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbLog = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblTitolo = New System.Windows.Forms.Label
        Me.lblLogNonAttivo = New System.Windows.Forms.Label
        Me.lblLogAttivo = New System.Windows.Forms.Label
        CType(Me.PanelLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLog.SuspendLayout()
        CType(Me.cmbLogColonna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarLogAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLogAddr.SuspendLayout()
        CType(Me.cmbLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelLog
        '
        Me.PanelLog.Controls.Add(Me.lblDuePunti5)
        Me.PanelLog.Controls.Add(Me.lblColonna)
        Me.PanelLog.Controls.Add(Me.cmbLogColonna)
        Me.PanelLog.Controls.Add(Me.lblDuePunti6)
        Me.PanelLog.Controls.Add(Me.lblLogTitolo)
        Me.PanelLog.Controls.Add(Me.txtTitolo)
        Me.PanelLog.Controls.Add(Me.rbEEprom)
        Me.PanelLog.Controls.Add(Me.rbFlash)
        Me.PanelLog.Controls.Add(Me.lblInfoLog)
        Me.PanelLog.Controls.Add(Me.lblDimensioneLog)
        Me.PanelLog.Controls.Add(Me.lblAddress)
        Me.PanelLog.Controls.Add(Me.TrackBarLogAddr)
        Me.PanelLog.Controls.Add(Me.lblWordIniziale)
        Me.PanelLog.Controls.Add(Me.PanelLogAddr)
        Me.PanelLog.Controls.Add(Me.lblStartLogAddr)
        Me.PanelLog.Controls.Add(Me.lblWordFinale)
        Me.PanelLog.Controls.Add(Me.lblAreaRicette)
        Me.PanelLog.Controls.Add(Me.lblAreaLog)
        Me.PanelLog.Controls.Add(Me.txtValLogDim)
        Me.PanelLog.Controls.Add(Me.txtValLogTime)
        Me.PanelLog.Controls.Add(Me.txtValLogStop)
        Me.PanelLog.Controls.Add(Me.txtValLogStart)
        Me.PanelLog.Controls.Add(Me.lblInfoLogAttivo)
        Me.PanelLog.Controls.Add(Me.lblDuePunti4)
        Me.PanelLog.Controls.Add(Me.lblDuePunti3)
        Me.PanelLog.Controls.Add(Me.lblLogDim)
        Me.PanelLog.Controls.Add(Me.lblLogTime)
        Me.PanelLog.Controls.Add(Me.lblDuePunti2)
        Me.PanelLog.Controls.Add(Me.lblDuePunti1)
        Me.PanelLog.Controls.Add(Me.lblLogStop)
        Me.PanelLog.Controls.Add(Me.lblLogStart)
        Me.PanelLog.Controls.Add(Me.cmbLog)
        Me.PanelLog.Controls.Add(Me.btnAnnulla)
        Me.PanelLog.Controls.Add(Me.btnOK)
        Me.PanelLog.Controls.Add(Me.lblTitolo)
        Me.PanelLog.Controls.Add(Me.lblLogNonAttivo)
        Me.PanelLog.Controls.Add(Me.lblLogAttivo)
        Me.PanelLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLog.Location = New System.Drawing.Point(0, 0)
        Me.PanelLog.Name = "PanelLog"
        Me.PanelLog.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelLog.Size = New System.Drawing.Size(829, 355)
        Me.PanelLog.TabIndex = 0
        '
        'lblDuePunti5
        '
        Me.lblDuePunti5.AutoSize = False
        Me.lblDuePunti5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti5.Location = New System.Drawing.Point(79, 170)
        Me.lblDuePunti5.Name = "lblDuePunti5"
        Me.lblDuePunti5.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti5.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.TabIndex = 37
        Me.lblDuePunti5.Values.Text = ":"
        '
        'lblColonna
        '
        Me.lblColonna.AutoSize = False
        Me.lblColonna.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblColonna.Location = New System.Drawing.Point(12, 169)
        Me.lblColonna.Name = "lblColonna"
        Me.lblColonna.Size = New System.Drawing.Size(67, 21)
        Me.lblColonna.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblColonna.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblColonna.TabIndex = 36
        Me.lblColonna.Values.Text = "Colonna"
        '
        'cmbLogColonna
        '
        Me.cmbLogColonna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbLogColonna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogColonna.DropDownWidth = 194
        Me.cmbLogColonna.Location = New System.Drawing.Point(111, 170)
        Me.cmbLogColonna.Name = "cmbLogColonna"
        Me.cmbLogColonna.Size = New System.Drawing.Size(65, 21)
        Me.cmbLogColonna.TabIndex = 35
        '
        'lblDuePunti6
        '
        Me.lblDuePunti6.AutoSize = False
        Me.lblDuePunti6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti6.Location = New System.Drawing.Point(281, 170)
        Me.lblDuePunti6.Name = "lblDuePunti6"
        Me.lblDuePunti6.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti6.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti6.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti6.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti6.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti6.TabIndex = 34
        Me.lblDuePunti6.Values.Text = ":"
        '
        'lblLogTitolo
        '
        Me.lblLogTitolo.AutoSize = False
        Me.lblLogTitolo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLogTitolo.Location = New System.Drawing.Point(214, 170)
        Me.lblLogTitolo.Name = "lblLogTitolo"
        Me.lblLogTitolo.Size = New System.Drawing.Size(67, 21)
        Me.lblLogTitolo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLogTitolo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLogTitolo.TabIndex = 33
        Me.lblLogTitolo.Values.Text = "Titolo"
        '
        'txtTitolo
        '
        Me.txtTitolo.Location = New System.Drawing.Point(313, 170)
        Me.txtTitolo.MaxLength = 16
        Me.txtTitolo.Name = "txtTitolo"
        Me.txtTitolo.Size = New System.Drawing.Size(95, 20)
        Me.txtTitolo.TabIndex = 32
        Me.txtTitolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbEEprom
        '
        Me.rbEEprom.AutoSize = False
        Me.rbEEprom.Checked = True
        Me.rbEEprom.Images.CheckedNormal = CType(resources.GetObject("rbEEprom.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbEEprom.Images.CheckedPressed = CType(resources.GetObject("rbEEprom.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbEEprom.Images.CheckedTracking = CType(resources.GetObject("rbEEprom.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbEEprom.Images.UncheckedNormal = CType(resources.GetObject("rbEEprom.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbEEprom.Images.UncheckedPressed = CType(resources.GetObject("rbEEprom.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbEEprom.Images.UncheckedTracking = CType(resources.GetObject("rbEEprom.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbEEprom.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbEEprom.Location = New System.Drawing.Point(12, 206)
        Me.rbEEprom.Name = "rbEEprom"
        Me.rbEEprom.Size = New System.Drawing.Size(177, 29)
        Me.rbEEprom.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbEEprom.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbEEprom.TabIndex = 30
        Me.rbEEprom.Tag = "0"
        Me.rbEEprom.Values.Text = "Log in EEprom"
        '
        'rbFlash
        '
        Me.rbFlash.AutoSize = False
        Me.rbFlash.Images.CheckedNormal = CType(resources.GetObject("rbFlash.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbFlash.Images.CheckedPressed = CType(resources.GetObject("rbFlash.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbFlash.Images.CheckedTracking = CType(resources.GetObject("rbFlash.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbFlash.Images.UncheckedNormal = CType(resources.GetObject("rbFlash.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbFlash.Images.UncheckedPressed = CType(resources.GetObject("rbFlash.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbFlash.Images.UncheckedTracking = CType(resources.GetObject("rbFlash.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbFlash.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbFlash.Location = New System.Drawing.Point(231, 206)
        Me.rbFlash.Name = "rbFlash"
        Me.rbFlash.Size = New System.Drawing.Size(177, 29)
        Me.rbFlash.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbFlash.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbFlash.TabIndex = 31
        Me.rbFlash.Tag = "1"
        Me.rbFlash.Values.Text = "Log in FLASH"
        '
        'lblInfoLog
        '
        Me.lblInfoLog.BackColor = System.Drawing.Color.Red
        Me.lblInfoLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInfoLog.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoLog.ForeColor = System.Drawing.Color.Black
        Me.lblInfoLog.Image = CType(resources.GetObject("lblInfoLog.Image"), System.Drawing.Image)
        Me.lblInfoLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInfoLog.Location = New System.Drawing.Point(9, 267)
        Me.lblInfoLog.Name = "lblInfoLog"
        Me.lblInfoLog.Size = New System.Drawing.Size(399, 23)
        Me.lblInfoLog.TabIndex = 29
        Me.lblInfoLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDimensioneLog
        '
        Me.lblDimensioneLog.BackColor = System.Drawing.Color.Yellow
        Me.lblDimensioneLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDimensioneLog.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimensioneLog.ForeColor = System.Drawing.Color.Black
        Me.lblDimensioneLog.Location = New System.Drawing.Point(192, 302)
        Me.lblDimensioneLog.Name = "lblDimensioneLog"
        Me.lblDimensioneLog.Size = New System.Drawing.Size(216, 44)
        Me.lblDimensioneLog.TabIndex = 28
        Me.lblDimensioneLog.Text = "Dimensione Log = 0x4000"
        Me.lblDimensioneLog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.Yellow
        Me.lblAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddress.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.Black
        Me.lblAddress.Location = New System.Drawing.Point(688, 125)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(129, 44)
        Me.lblAddress.TabIndex = 26
        Me.lblAddress.Text = "0x4000"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrackBarLogAddr
        '
        Me.TrackBarLogAddr.BackColor = System.Drawing.Color.White
        Me.TrackBarLogAddr.LargeChange = 4
        Me.TrackBarLogAddr.Location = New System.Drawing.Point(637, 54)
        Me.TrackBarLogAddr.Maximum = 48
        Me.TrackBarLogAddr.Name = "TrackBarLogAddr"
        Me.TrackBarLogAddr.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBarLogAddr.Size = New System.Drawing.Size(45, 187)
        Me.TrackBarLogAddr.TabIndex = 24
        Me.TrackBarLogAddr.TickFrequency = 2
        Me.TrackBarLogAddr.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBarLogAddr.Value = 48
        '
        'lblWordIniziale
        '
        Me.lblWordIniziale.AutoSize = False
        Me.lblWordIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblWordIniziale.Location = New System.Drawing.Point(429, 214)
        Me.lblWordIniziale.Name = "lblWordIniziale"
        Me.lblWordIniziale.Size = New System.Drawing.Size(87, 27)
        Me.lblWordIniziale.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordIniziale.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordIniziale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblWordIniziale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordIniziale.TabIndex = 22
        Me.lblWordIniziale.Values.Text = "0x3000 -->>"
        '
        'PanelLogAddr
        '
        Me.PanelLogAddr.BackColor = System.Drawing.Color.MidnightBlue
        Me.PanelLogAddr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLogAddr.Controls.Add(Me.PanelArea)
        Me.PanelLogAddr.Location = New System.Drawing.Point(516, 66)
        Me.PanelLogAddr.Name = "PanelLogAddr"
        Me.PanelLogAddr.Size = New System.Drawing.Size(116, 163)
        Me.PanelLogAddr.TabIndex = 23
        '
        'PanelArea
        '
        Me.PanelArea.BackColor = System.Drawing.Color.Yellow
        Me.PanelArea.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelArea.Location = New System.Drawing.Point(0, 0)
        Me.PanelArea.Name = "PanelArea"
        Me.PanelArea.Size = New System.Drawing.Size(114, 72)
        Me.PanelArea.TabIndex = 0
        '
        'lblStartLogAddr
        '
        Me.lblStartLogAddr.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblStartLogAddr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStartLogAddr.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartLogAddr.ForeColor = System.Drawing.Color.Black
        Me.lblStartLogAddr.Image = CType(resources.GetObject("lblStartLogAddr.Image"), System.Drawing.Image)
        Me.lblStartLogAddr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStartLogAddr.Location = New System.Drawing.Point(420, 5)
        Me.lblStartLogAddr.Name = "lblStartLogAddr"
        Me.lblStartLogAddr.Size = New System.Drawing.Size(400, 38)
        Me.lblStartLogAddr.TabIndex = 20
        Me.lblStartLogAddr.Text = "Indirizzo Iniziale dei Log"
        Me.lblStartLogAddr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWordFinale
        '
        Me.lblWordFinale.AutoSize = False
        Me.lblWordFinale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblWordFinale.Location = New System.Drawing.Point(429, 54)
        Me.lblWordFinale.Name = "lblWordFinale"
        Me.lblWordFinale.Size = New System.Drawing.Size(87, 27)
        Me.lblWordFinale.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordFinale.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordFinale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblWordFinale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordFinale.TabIndex = 21
        Me.lblWordFinale.Values.Text = "0x8000 -->>"
        '
        'lblAreaRicette
        '
        Me.lblAreaRicette.AutoSize = False
        Me.lblAreaRicette.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblAreaRicette.Location = New System.Drawing.Point(688, 187)
        Me.lblAreaRicette.Name = "lblAreaRicette"
        Me.lblAreaRicette.Size = New System.Drawing.Size(129, 41)
        Me.lblAreaRicette.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAreaRicette.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAreaRicette.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAreaRicette.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAreaRicette.TabIndex = 27
        Me.lblAreaRicette.Values.Text = "Area Ricette"
        '
        'lblAreaLog
        '
        Me.lblAreaLog.AutoSize = False
        Me.lblAreaLog.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblAreaLog.Location = New System.Drawing.Point(688, 66)
        Me.lblAreaLog.Name = "lblAreaLog"
        Me.lblAreaLog.Size = New System.Drawing.Size(129, 41)
        Me.lblAreaLog.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAreaLog.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAreaLog.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAreaLog.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAreaLog.TabIndex = 25
        Me.lblAreaLog.Values.Text = "Area Log"
        '
        'txtValLogDim
        '
        Me.txtValLogDim.Location = New System.Drawing.Point(313, 134)
        Me.txtValLogDim.MaxLength = 5
        Me.txtValLogDim.Name = "txtValLogDim"
        Me.txtValLogDim.Size = New System.Drawing.Size(95, 20)
        Me.txtValLogDim.TabIndex = 17
        Me.txtValLogDim.Text = "0"
        Me.txtValLogDim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValLogTime
        '
        Me.txtValLogTime.Location = New System.Drawing.Point(313, 105)
        Me.txtValLogTime.MaxLength = 5
        Me.txtValLogTime.Name = "txtValLogTime"
        Me.txtValLogTime.Size = New System.Drawing.Size(95, 20)
        Me.txtValLogTime.TabIndex = 16
        Me.txtValLogTime.Text = "0"
        Me.txtValLogTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValLogStop
        '
        Me.txtValLogStop.Location = New System.Drawing.Point(313, 76)
        Me.txtValLogStop.MaxLength = 5
        Me.txtValLogStop.Name = "txtValLogStop"
        Me.txtValLogStop.Size = New System.Drawing.Size(95, 20)
        Me.txtValLogStop.TabIndex = 15
        Me.txtValLogStop.Text = "0"
        Me.txtValLogStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValLogStart
        '
        Me.txtValLogStart.Location = New System.Drawing.Point(313, 47)
        Me.txtValLogStart.MaxLength = 5
        Me.txtValLogStart.Name = "txtValLogStart"
        Me.txtValLogStart.Size = New System.Drawing.Size(95, 20)
        Me.txtValLogStart.TabIndex = 14
        Me.txtValLogStart.Text = "0"
        Me.txtValLogStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblInfoLogAttivo
        '
        Me.lblInfoLogAttivo.AutoSize = False
        Me.lblInfoLogAttivo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblInfoLogAttivo.Location = New System.Drawing.Point(9, 241)
        Me.lblInfoLogAttivo.Name = "lblInfoLogAttivo"
        Me.lblInfoLogAttivo.Size = New System.Drawing.Size(417, 23)
        Me.lblInfoLogAttivo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInfoLogAttivo.TabIndex = 7
        Me.lblInfoLogAttivo.Values.Image = My.Resources.Resources.Info16
        Me.lblInfoLogAttivo.Values.Text = "Il Log e' ATTIVO quando TUTTI e 4 i CAMPI sono diversi da zero!"
        '
        'lblDuePunti4
        '
        Me.lblDuePunti4.AutoSize = False
        Me.lblDuePunti4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti4.Location = New System.Drawing.Point(281, 134)
        Me.lblDuePunti4.Name = "lblDuePunti4"
        Me.lblDuePunti4.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti4.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.TabIndex = 13
        Me.lblDuePunti4.Values.Text = ":"
        '
        'lblDuePunti3
        '
        Me.lblDuePunti3.AutoSize = False
        Me.lblDuePunti3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti3.Location = New System.Drawing.Point(281, 105)
        Me.lblDuePunti3.Name = "lblDuePunti3"
        Me.lblDuePunti3.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti3.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.TabIndex = 12
        Me.lblDuePunti3.Values.Text = ":"
        '
        'lblLogDim
        '
        Me.lblLogDim.AutoSize = False
        Me.lblLogDim.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLogDim.Location = New System.Drawing.Point(9, 134)
        Me.lblLogDim.Name = "lblLogDim"
        Me.lblLogDim.Size = New System.Drawing.Size(269, 21)
        Me.lblLogDim.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLogDim.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLogDim.TabIndex = 6
        Me.lblLogDim.Values.Text = "[ DATA.xxx ] Numero di Campioni"
        '
        'lblLogTime
        '
        Me.lblLogTime.AutoSize = False
        Me.lblLogTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLogTime.Location = New System.Drawing.Point(9, 105)
        Me.lblLogTime.Name = "lblLogTime"
        Me.lblLogTime.Size = New System.Drawing.Size(269, 21)
        Me.lblLogTime.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLogTime.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLogTime.TabIndex = 5
        Me.lblLogTime.Values.Text = "[ DATA.xxx ] Tempo di Campionamento (min)"
        '
        'lblDuePunti2
        '
        Me.lblDuePunti2.AutoSize = False
        Me.lblDuePunti2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti2.Location = New System.Drawing.Point(281, 76)
        Me.lblDuePunti2.Name = "lblDuePunti2"
        Me.lblDuePunti2.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti2.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.TabIndex = 11
        Me.lblDuePunti2.Values.Text = ":"
        '
        'lblDuePunti1
        '
        Me.lblDuePunti1.AutoSize = False
        Me.lblDuePunti1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti1.Location = New System.Drawing.Point(281, 47)
        Me.lblDuePunti1.Name = "lblDuePunti1"
        Me.lblDuePunti1.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti1.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.TabIndex = 10
        Me.lblDuePunti1.Values.Text = ":"
        '
        'lblLogStop
        '
        Me.lblLogStop.AutoSize = False
        Me.lblLogStop.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLogStop.Location = New System.Drawing.Point(9, 76)
        Me.lblLogStop.Name = "lblLogStop"
        Me.lblLogStop.Size = New System.Drawing.Size(269, 21)
        Me.lblLogStop.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLogStop.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLogStop.TabIndex = 4
        Me.lblLogStop.Values.Text = "[ DATA.xxx ] DATA Finale"
        '
        'lblLogStart
        '
        Me.lblLogStart.AutoSize = False
        Me.lblLogStart.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLogStart.Location = New System.Drawing.Point(9, 47)
        Me.lblLogStart.Name = "lblLogStart"
        Me.lblLogStart.Size = New System.Drawing.Size(269, 21)
        Me.lblLogStart.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLogStart.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLogStart.TabIndex = 3
        Me.lblLogStart.Values.Text = "[ DATA.xxx ] DATA Iniziale"
        '
        'cmbLog
        '
        Me.cmbLog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbLog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLog.DropDownWidth = 194
        Me.cmbLog.Location = New System.Drawing.Point(314, 16)
        Me.cmbLog.Name = "cmbLog"
        Me.cmbLog.Size = New System.Drawing.Size(65, 21)
        Me.cmbLog.TabIndex = 1
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(637, 289)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 19
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(537, 289)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(9, 6)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(399, 38)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Visualizzare il Log : n^"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLogNonAttivo
        '
        Me.lblLogNonAttivo.BackColor = System.Drawing.Color.Red
        Me.lblLogNonAttivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogNonAttivo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogNonAttivo.ForeColor = System.Drawing.Color.Black
        Me.lblLogNonAttivo.Image = CType(resources.GetObject("lblLogNonAttivo.Image"), System.Drawing.Image)
        Me.lblLogNonAttivo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLogNonAttivo.Location = New System.Drawing.Point(9, 302)
        Me.lblLogNonAttivo.Name = "lblLogNonAttivo"
        Me.lblLogNonAttivo.Size = New System.Drawing.Size(177, 44)
        Me.lblLogNonAttivo.TabIndex = 8
        Me.lblLogNonAttivo.Text = "Log NON ATTIVO"
        Me.lblLogNonAttivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLogAttivo
        '
        Me.lblLogAttivo.BackColor = System.Drawing.Color.Lime
        Me.lblLogAttivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogAttivo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogAttivo.ForeColor = System.Drawing.Color.Black
        Me.lblLogAttivo.Image = CType(resources.GetObject("lblLogAttivo.Image"), System.Drawing.Image)
        Me.lblLogAttivo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLogAttivo.Location = New System.Drawing.Point(9, 302)
        Me.lblLogAttivo.Name = "lblLogAttivo"
        Me.lblLogAttivo.Size = New System.Drawing.Size(177, 44)
        Me.lblLogAttivo.TabIndex = 9
        Me.lblLogAttivo.Text = "Log ATTIVO"
        Me.lblLogAttivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmLog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(829, 355)
        Me.Controls.Add(Me.PanelLog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Log"
        CType(Me.PanelLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLog.ResumeLayout(False)
        Me.PanelLog.PerformLayout()
        CType(Me.cmbLogColonna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarLogAddr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLogAddr.ResumeLayout(False)
        CType(Me.cmbLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelLog As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmbLog As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lblDuePunti2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLogStop As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLogStart As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLogDim As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLogTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfoLogAttivo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtValLogDim As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtValLogTime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtValLogStop As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtValLogStart As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents lblLogNonAttivo As System.Windows.Forms.Label
    Private WithEvents lblLogAttivo As System.Windows.Forms.Label
    Private WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents TrackBarLogAddr As System.Windows.Forms.TrackBar
    Friend WithEvents lblWordIniziale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelLogAddr As System.Windows.Forms.Panel
    Friend WithEvents PanelArea As System.Windows.Forms.Panel
    Private WithEvents lblStartLogAddr As System.Windows.Forms.Label
    Friend WithEvents lblWordFinale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAreaRicette As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAreaLog As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblDimensioneLog As System.Windows.Forms.Label
    Private WithEvents lblInfoLog As System.Windows.Forms.Label
    Friend WithEvents rbEEprom As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbFlash As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblDuePunti5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblColonna As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbLogColonna As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblDuePunti6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLogTitolo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTitolo As ComponentFactory.Krypton.Toolkit.KryptonTextBox

End Class
