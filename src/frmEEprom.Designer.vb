<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEEprom
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEEprom))
        Me.PanelEEprom = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.lblDuePunti5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblCOM = New System.Windows.Forms.Label()
        Me.lblAttendere = New System.Windows.Forms.Label()
        Me.cmbWordFinale = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbWordIniziale = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblWordFinale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblWordIniziale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.btnCambio = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnStart = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxEEprom = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.rbWORD = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbBYTE = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblDuePunti3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPercentuale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValByteTx = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValByteTotali = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblStato = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTrasmessi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDaTrasmettere = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picLeggiEEprom = New System.Windows.Forms.PictureBox()
        Me.picScriviEEprom = New System.Windows.Forms.PictureBox()
        Me.TimerEEprom = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelEEprom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEEprom.SuspendLayout()
        CType(Me.cmbWordFinale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWordIniziale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxEEprom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxEEprom.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxEEprom.Panel.SuspendLayout()
        Me.GroupBoxEEprom.SuspendLayout()
        CType(Me.picLeggiEEprom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScriviEEprom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEEprom
        '
        Me.PanelEEprom.Controls.Add(Me.lblTitolo)
        Me.PanelEEprom.Controls.Add(Me.lblDuePunti5)
        Me.PanelEEprom.Controls.Add(Me.lblDuePunti4)
        Me.PanelEEprom.Controls.Add(Me.lblCOM)
        Me.PanelEEprom.Controls.Add(Me.lblAttendere)
        Me.PanelEEprom.Controls.Add(Me.cmbWordFinale)
        Me.PanelEEprom.Controls.Add(Me.cmbWordIniziale)
        Me.PanelEEprom.Controls.Add(Me.lblWordFinale)
        Me.PanelEEprom.Controls.Add(Me.lblWordIniziale)
        Me.PanelEEprom.Controls.Add(Me.ProgressBar)
        Me.PanelEEprom.Controls.Add(Me.btnCambio)
        Me.PanelEEprom.Controls.Add(Me.btnStart)
        Me.PanelEEprom.Controls.Add(Me.btnAnnulla)
        Me.PanelEEprom.Controls.Add(Me.btnEsci)
        Me.PanelEEprom.Controls.Add(Me.GroupBoxEEprom)
        Me.PanelEEprom.Controls.Add(Me.picLeggiEEprom)
        Me.PanelEEprom.Controls.Add(Me.picScriviEEprom)
        Me.PanelEEprom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEEprom.Location = New System.Drawing.Point(0, 0)
        Me.PanelEEprom.Name = "PanelEEprom"
        Me.PanelEEprom.PanelBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelEEprom.Size = New System.Drawing.Size(577, 424)
        Me.PanelEEprom.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitolo.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(17, 9)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(546, 38)
        Me.lblTitolo.TabIndex = 2
        Me.lblTitolo.Text = "Digitare il valore Iniziale (BYTE/WORD) e il valore Finale (BYTE/WORD) o sceglierli direttamente dall'elenco!"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDuePunti5
        '
        Me.lblDuePunti5.AutoSize = False
        Me.lblDuePunti5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti5.Location = New System.Drawing.Point(202, 86)
        Me.lblDuePunti5.Name = "lblDuePunti5"
        Me.lblDuePunti5.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti5.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.TabIndex = 6
        Me.lblDuePunti5.Values.Text = ":"
        '
        'lblDuePunti4
        '
        Me.lblDuePunti4.AutoSize = False
        Me.lblDuePunti4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti4.Location = New System.Drawing.Point(202, 59)
        Me.lblDuePunti4.Name = "lblDuePunti4"
        Me.lblDuePunti4.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti4.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.TabIndex = 4
        Me.lblDuePunti4.Values.Text = ":"
        '
        'lblCOM
        '
        Me.lblCOM.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblCOM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCOM.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOM.ForeColor = System.Drawing.Color.Black
        Me.lblCOM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCOM.Location = New System.Drawing.Point(202, 366)
        Me.lblCOM.Name = "lblCOM"
        Me.lblCOM.Size = New System.Drawing.Size(172, 45)
        Me.lblCOM.TabIndex = 9
        Me.lblCOM.Text = "COM 1 : 9600"
        Me.lblCOM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAttendere
        '
        Me.lblAttendere.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblAttendere.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAttendere.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendere.ForeColor = System.Drawing.Color.Black
        Me.lblAttendere.Image = CType(resources.GetObject("lblAttendere.Image"), System.Drawing.Image)
        Me.lblAttendere.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAttendere.Location = New System.Drawing.Point(380, 59)
        Me.lblAttendere.Name = "lblAttendere"
        Me.lblAttendere.Size = New System.Drawing.Size(183, 45)
        Me.lblAttendere.TabIndex = 10
        Me.lblAttendere.Text = "Attendere Prego"
        Me.lblAttendere.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAttendere.Visible = False
        '
        'cmbWordFinale
        '
        Me.cmbWordFinale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbWordFinale.DropDownWidth = 194
        Me.cmbWordFinale.Location = New System.Drawing.Point(240, 86)
        Me.cmbWordFinale.Name = "cmbWordFinale"
        Me.cmbWordFinale.Size = New System.Drawing.Size(72, 21)
        Me.cmbWordFinale.TabIndex = 1
        '
        'cmbWordIniziale
        '
        Me.cmbWordIniziale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbWordIniziale.DropDownWidth = 194
        Me.cmbWordIniziale.Location = New System.Drawing.Point(240, 59)
        Me.cmbWordIniziale.Name = "cmbWordIniziale"
        Me.cmbWordIniziale.Size = New System.Drawing.Size(72, 21)
        Me.cmbWordIniziale.TabIndex = 0
        '
        'lblWordFinale
        '
        Me.lblWordFinale.AutoSize = False
        Me.lblWordFinale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblWordFinale.Location = New System.Drawing.Point(69, 86)
        Me.lblWordFinale.Name = "lblWordFinale"
        Me.lblWordFinale.Size = New System.Drawing.Size(111, 21)
        Me.lblWordFinale.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordFinale.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordFinale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblWordFinale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordFinale.TabIndex = 5
        Me.lblWordFinale.Values.Text = "BYTE - Finale"
        '
        'lblWordIniziale
        '
        Me.lblWordIniziale.AutoSize = False
        Me.lblWordIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblWordIniziale.Location = New System.Drawing.Point(69, 59)
        Me.lblWordIniziale.Name = "lblWordIniziale"
        Me.lblWordIniziale.Size = New System.Drawing.Size(111, 21)
        Me.lblWordIniziale.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordIniziale.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordIniziale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblWordIniziale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblWordIniziale.TabIndex = 3
        Me.lblWordIniziale.Values.Text = "BYTE - Iniziale"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(12, 278)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(551, 31)
        Me.ProgressBar.TabIndex = 8
        '
        'btnCambio
        '
        Me.btnCambio.Location = New System.Drawing.Point(202, 315)
        Me.btnCambio.Name = "btnCambio"
        Me.btnCambio.Size = New System.Drawing.Size(361, 45)
        Me.btnCambio.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCambio.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCambio.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnCambio.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCambio.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCambio.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCambio.TabIndex = 14
        Me.btnCambio.Values.Image = CType(resources.GetObject("btnCambio.Values.Image"), System.Drawing.Image)
        Me.btnCambio.Values.Text = "Passa a : ""Scrivi EEprom"" [ F2 ]"
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(12, 315)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(183, 45)
        Me.btnStart.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnStart.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStart.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnStart.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnStart.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStart.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStart.TabIndex = 12
        Me.btnStart.Values.Image = CType(resources.GetObject("btnStart.Values.Image"), System.Drawing.Image)
        Me.btnStart.Values.Text = "Start [ ENTER ]"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(12, 366)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(183, 45)
        Me.btnAnnulla.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAnnulla.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnnulla.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnAnnulla.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAnnulla.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnnulla.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnnulla.TabIndex = 11
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla [ESC]"
        '
        'btnEsci
        '
        Me.btnEsci.Location = New System.Drawing.Point(380, 366)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(183, 45)
        Me.btnEsci.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnEsci.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnEsci.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnEsci.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.TabIndex = 13
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "Esci [ F1 ]"
        '
        'GroupBoxEEprom
        '
        Me.GroupBoxEEprom.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxEEprom.Location = New System.Drawing.Point(12, 104)
        Me.GroupBoxEEprom.Name = "GroupBoxEEprom"
        '
        'GroupBoxEEprom.Panel
        '
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.rbWORD)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.rbBYTE)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblDuePunti3)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblDuePunti2)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblDuePunti1)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblPercentuale)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblValByteTx)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblValByteTotali)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblStato)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblTrasmessi)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblDaTrasmettere)
        Me.GroupBoxEEprom.Size = New System.Drawing.Size(362, 168)
        Me.GroupBoxEEprom.TabIndex = 7
        Me.GroupBoxEEprom.Text = "EEprom"
        Me.GroupBoxEEprom.Values.Heading = "EEprom"
        Me.GroupBoxEEprom.Values.Image = CType(resources.GetObject("GroupBoxEEprom.Values.Image"), System.Drawing.Image)
        '
        'rbWORD
        '
        Me.rbWORD.AutoSize = False
        Me.rbWORD.Images.CheckedNormal = CType(resources.GetObject("rbWORD.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbWORD.Images.CheckedPressed = CType(resources.GetObject("rbWORD.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbWORD.Images.CheckedTracking = CType(resources.GetObject("rbWORD.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbWORD.Images.UncheckedNormal = CType(resources.GetObject("rbWORD.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbWORD.Images.UncheckedPressed = CType(resources.GetObject("rbWORD.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbWORD.Images.UncheckedTracking = CType(resources.GetObject("rbWORD.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbWORD.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbWORD.Location = New System.Drawing.Point(179, 11)
        Me.rbWORD.Name = "rbWORD"
        Me.rbWORD.Size = New System.Drawing.Size(174, 29)
        Me.rbWORD.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbWORD.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWORD.TabIndex = 1
        Me.rbWORD.Tag = "1"
        Me.rbWORD.Values.Text = "Lettura a WORD [F4]"
        '
        'rbBYTE
        '
        Me.rbBYTE.AutoSize = False
        Me.rbBYTE.Checked = True
        Me.rbBYTE.Images.CheckedNormal = CType(resources.GetObject("rbBYTE.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbBYTE.Images.CheckedPressed = CType(resources.GetObject("rbBYTE.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbBYTE.Images.CheckedTracking = CType(resources.GetObject("rbBYTE.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbBYTE.Images.UncheckedNormal = CType(resources.GetObject("rbBYTE.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbBYTE.Images.UncheckedPressed = CType(resources.GetObject("rbBYTE.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbBYTE.Images.UncheckedTracking = CType(resources.GetObject("rbBYTE.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbBYTE.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbBYTE.Location = New System.Drawing.Point(5, 11)
        Me.rbBYTE.Name = "rbBYTE"
        Me.rbBYTE.Size = New System.Drawing.Size(174, 29)
        Me.rbBYTE.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbBYTE.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbBYTE.TabIndex = 0
        Me.rbBYTE.Tag = "0"
        Me.rbBYTE.Values.Text = "Lettura a BYTE [F3]"
        '
        'lblDuePunti3
        '
        Me.lblDuePunti3.AutoSize = False
        Me.lblDuePunti3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti3.Location = New System.Drawing.Point(147, 100)
        Me.lblDuePunti3.Name = "lblDuePunti3"
        Me.lblDuePunti3.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti3.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.TabIndex = 9
        Me.lblDuePunti3.Values.Text = ":"
        '
        'lblDuePunti2
        '
        Me.lblDuePunti2.AutoSize = False
        Me.lblDuePunti2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti2.Location = New System.Drawing.Point(147, 73)
        Me.lblDuePunti2.Name = "lblDuePunti2"
        Me.lblDuePunti2.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti2.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.TabIndex = 6
        Me.lblDuePunti2.Values.Text = ":"
        '
        'lblDuePunti1
        '
        Me.lblDuePunti1.AutoSize = False
        Me.lblDuePunti1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti1.Location = New System.Drawing.Point(147, 46)
        Me.lblDuePunti1.Name = "lblDuePunti1"
        Me.lblDuePunti1.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti1.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.TabIndex = 3
        Me.lblDuePunti1.Values.Text = ":"
        '
        'lblPercentuale
        '
        Me.lblPercentuale.AutoSize = False
        Me.lblPercentuale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPercentuale.Location = New System.Drawing.Point(185, 100)
        Me.lblPercentuale.Name = "lblPercentuale"
        Me.lblPercentuale.Size = New System.Drawing.Size(119, 21)
        Me.lblPercentuale.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPercentuale.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.TabIndex = 10
        Me.lblPercentuale.Values.Text = "0 %"
        '
        'lblValByteTx
        '
        Me.lblValByteTx.AutoSize = False
        Me.lblValByteTx.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValByteTx.Location = New System.Drawing.Point(185, 73)
        Me.lblValByteTx.Name = "lblValByteTx"
        Me.lblValByteTx.Size = New System.Drawing.Size(119, 21)
        Me.lblValByteTx.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTx.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTx.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTx.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTx.TabIndex = 7
        Me.lblValByteTx.Values.Text = "0"
        '
        'lblValByteTotali
        '
        Me.lblValByteTotali.AutoSize = False
        Me.lblValByteTotali.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValByteTotali.Location = New System.Drawing.Point(185, 46)
        Me.lblValByteTotali.Name = "lblValByteTotali"
        Me.lblValByteTotali.Size = New System.Drawing.Size(119, 21)
        Me.lblValByteTotali.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTotali.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTotali.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTotali.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTotali.TabIndex = 4
        Me.lblValByteTotali.Values.Text = "0"
        '
        'lblStato
        '
        Me.lblStato.AutoSize = False
        Me.lblStato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblStato.Location = New System.Drawing.Point(14, 100)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(127, 21)
        Me.lblStato.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStato.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStato.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblStato.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStato.TabIndex = 8
        Me.lblStato.Values.Text = "Stato"
        '
        'lblTrasmessi
        '
        Me.lblTrasmessi.AutoSize = False
        Me.lblTrasmessi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTrasmessi.Location = New System.Drawing.Point(14, 73)
        Me.lblTrasmessi.Name = "lblTrasmessi"
        Me.lblTrasmessi.Size = New System.Drawing.Size(127, 21)
        Me.lblTrasmessi.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTrasmessi.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTrasmessi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTrasmessi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTrasmessi.TabIndex = 5
        Me.lblTrasmessi.Values.Text = "Bytes Trasmessi"
        '
        'lblDaTrasmettere
        '
        Me.lblDaTrasmettere.AutoSize = False
        Me.lblDaTrasmettere.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDaTrasmettere.Location = New System.Drawing.Point(14, 46)
        Me.lblDaTrasmettere.Name = "lblDaTrasmettere"
        Me.lblDaTrasmettere.Size = New System.Drawing.Size(127, 21)
        Me.lblDaTrasmettere.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaTrasmettere.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaTrasmettere.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDaTrasmettere.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaTrasmettere.TabIndex = 2
        Me.lblDaTrasmettere.Values.Text = "Bytes da Trasmettere"
        '
        'picLeggiEEprom
        '
        Me.picLeggiEEprom.BackColor = System.Drawing.Color.Transparent
        Me.picLeggiEEprom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picLeggiEEprom.Image = CType(resources.GetObject("picLeggiEEprom.Image"), System.Drawing.Image)
        Me.picLeggiEEprom.Location = New System.Drawing.Point(380, 136)
        Me.picLeggiEEprom.Name = "picLeggiEEprom"
        Me.picLeggiEEprom.Size = New System.Drawing.Size(183, 123)
        Me.picLeggiEEprom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLeggiEEprom.TabIndex = 59
        Me.picLeggiEEprom.TabStop = False
        '
        'picScriviEEprom
        '
        Me.picScriviEEprom.BackColor = System.Drawing.Color.Transparent
        Me.picScriviEEprom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picScriviEEprom.Image = CType(resources.GetObject("picScriviEEprom.Image"), System.Drawing.Image)
        Me.picScriviEEprom.Location = New System.Drawing.Point(380, 136)
        Me.picScriviEEprom.Name = "picScriviEEprom"
        Me.picScriviEEprom.Size = New System.Drawing.Size(183, 123)
        Me.picScriviEEprom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picScriviEEprom.TabIndex = 37
        Me.picScriviEEprom.TabStop = False
        '
        'TimerEEprom
        '
        Me.TimerEEprom.Enabled = True
        '
        'frmEEprom
        '
        Me.AcceptButton = Me.btnStart
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(577, 424)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelEEprom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEEprom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EEprom"
        CType(Me.PanelEEprom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEEprom.ResumeLayout(False)
        CType(Me.cmbWordFinale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWordIniziale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxEEprom.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxEEprom.Panel.ResumeLayout(False)
        CType(Me.GroupBoxEEprom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxEEprom.ResumeLayout(False)
        CType(Me.picLeggiEEprom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScriviEEprom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEEprom As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picScriviEEprom As System.Windows.Forms.PictureBox
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCambio As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnStart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents cmbWordIniziale As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblWordFinale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblWordIniziale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbWordFinale As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents TimerEEprom As System.Windows.Forms.Timer
    Private WithEvents lblCOM As System.Windows.Forms.Label
    Private WithEvents lblAttendere As System.Windows.Forms.Label
    Friend WithEvents GroupBoxEEprom As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblDuePunti3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPercentuale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValByteTx As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValByteTotali As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblStato As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTrasmessi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDaTrasmettere As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picLeggiEEprom As System.Windows.Forms.PictureBox
    Friend WithEvents rbWORD As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbBYTE As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblDuePunti5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblTitolo As System.Windows.Forms.Label
End Class
