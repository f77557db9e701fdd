Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        '
        'lblBit
        '
        Me.lblBit.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBit.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBit.TabIndex = 61
        Me.lblBit.Values.Text = "Bit"
        '
        'cmbStopCom3
        '
        Me.cmbStopCom3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopCom3.DropDownWidth = 194
        Me.cmbStopCom3.Location = New System.Drawing.Point(461, 86)
        Me.cmbStopCom3.Name = "cmbStopCom3"
        Me.cmbStopCom3.Size = New System.Drawing.Size(45, 21)
        Me.cmbStopCom3.TabIndex = 60
        Me.cmbStopCom3.Tag = "3"
        '
        'cmbStopCom2
        '
        Me.cmbStopCom2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopCom2.DropDownWidth = 194
        Me.cmbStopCom2.Location = New System.Drawing.Point(461, 65)
        Me.cmbStopCom2.Name = "cmbStopCom2"
        Me.cmbStopCom2.Size = New System.Drawing.Size(45, 21)
        Me.cmbStopCom2.TabIndex = 59
        Me.cmbStopCom2.Tag = "2"
        '
        'cmbStopCom1
        '
        Me.cmbStopCom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopCom1.DropDownWidth = 194
        Me.cmbStopCom1.Location = New System.Drawing.Point(461, 44)
        Me.cmbStopCom1.Name = "cmbStopCom1"
        Me.cmbStopCom1.Size = New System.Drawing.Size(45, 21)
        Me.cmbStopCom1.TabIndex = 58
        Me.cmbStopCom1.Tag = "1"
        '
        'cmbStopCom0
        '
        Me.cmbStopCom0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopCom0.DropDownWidth = 194
        Me.cmbStopCom0.Location = New System.Drawing.Point(461, 23)
        Me.cmbStopCom0.Name = "cmbStopCom0"
        Me.cmbStopCom0.Size = New System.Drawing.Size(45, 21)
        Me.cmbStopCom0.TabIndex = 57
        Me.cmbStopCom0.Tag = "0"
        '
        'cmbBitCom3
        '
        Me.cmbBitCom3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitCom3.DropDownWidth = 194
        Me.cmbBitCom3.Location = New System.Drawing.Point(410, 86)
        Me.cmbBitCom3.Name = "cmbBitCom3"
        Me.cmbBitCom3.Size = New System.Drawing.Size(45, 21)
        Me.cmbBitCom3.TabIndex = 56
        Me.cmbBitCom3.Tag = "3"
        '
        'cmbBitCom2
        '
        Me.cmbBitCom2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitCom2.DropDownWidth = 194
        Me.cmbBitCom2.Location = New System.Drawing.Point(410, 65)
        Me.cmbBitCom2.Name = "cmbBitCom2"
        Me.cmbBitCom2.Size = New System.Drawing.Size(45, 21)
        Me.cmbBitCom2.TabIndex = 55
        Me.cmbBitCom2.Tag = "2"
        '
        'cmbBitCom1
        '
        Me.cmbBitCom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitCom1.DropDownWidth = 194
        Me.cmbBitCom1.Location = New System.Drawing.Point(410, 44)
        Me.cmbBitCom1.Name = "cmbBitCom1"
        Me.cmbBitCom1.Size = New System.Drawing.Size(45, 21)
        Me.cmbBitCom1.TabIndex = 54
        Me.cmbBitCom1.Tag = "1"
        '
        'cmbBitCom0
        '
        Me.cmbBitCom0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitCom0.DropDownWidth = 194
        Me.cmbBitCom0.Location = New System.Drawing.Point(410, 23)
        Me.cmbBitCom0.Name = "cmbBitCom0"
        Me.cmbBitCom0.Size = New System.Drawing.Size(45, 21)
        Me.cmbBitCom0.TabIndex = 53
        Me.cmbBitCom0.Tag = "0"
        '
        'cmbParitaCom3
        '
        Me.cmbParitaCom3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParitaCom3.DropDownWidth = 194
        Me.cmbParitaCom3.Location = New System.Drawing.Point(298, 86)
        Me.cmbParitaCom3.Name = "cmbParitaCom3"
        Me.cmbParitaCom3.Size = New System.Drawing.Size(106, 21)
        Me.cmbParitaCom3.TabIndex = 52
        Me.cmbParitaCom3.Tag = "3"
        '
        'cmbParitaCom2
        '
        Me.cmbParitaCom2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParitaCom2.DropDownWidth = 194
        Me.cmbParitaCom2.Location = New System.Drawing.Point(298, 65)
        Me.cmbParitaCom2.Name = "cmbParitaCom2"
        Me.cmbParitaCom2.Size = New System.Drawing.Size(106, 21)
        Me.cmbParitaCom2.TabIndex = 51
        Me.cmbParitaCom2.Tag = "2"
        '
        'cmbParitaCom1
        '
        Me.cmbParitaCom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParitaCom1.DropDownWidth = 194
        Me.cmbParitaCom1.Location = New System.Drawing.Point(298, 44)
        Me.cmbParitaCom1.Name = "cmbParitaCom1"
        Me.cmbParitaCom1.Size = New System.Drawing.Size(106, 21)
        Me.cmbParitaCom1.TabIndex = 50
        Me.cmbParitaCom1.Tag = "1"
        '
        'lblParita
        '
        Me.lblParita.AutoSize = False
        Me.lblParita.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblParita.Location = New System.Drawing.Point(298, 2)
        Me.lblParita.Name = "lblParita"
        Me.lblParita.Size = New System.Drawing.Size(106, 21)
        Me.lblParita.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblParita.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblParita.TabIndex = 49
        Me.lblParita.Values.Text = "Parita"
        '
        'cmbParitaCom0
        '
        Me.cmbParitaCom0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParitaCom0.DropDownWidth = 194
        Me.cmbParitaCom0.Location = New System.Drawing.Point(298, 23)
        Me.cmbParitaCom0.Name = "cmbParitaCom0"
        Me.cmbParitaCom0.Size = New System.Drawing.Size(106, 21)
        Me.cmbParitaCom0.TabIndex = 48
        Me.cmbParitaCom0.Tag = "0"
        '
        'cmbBaudRateCan
        '
        Me.cmbBaudRateCan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRateCan.DropDownWidth = 194
        Me.cmbBaudRateCan.Location = New System.Drawing.Point(216, 149)
        Me.cmbBaudRateCan.Name = "cmbBaudRateCan"
        Me.cmbBaudRateCan.Size = New System.Drawing.Size(76, 21)
        Me.cmbBaudRateCan.TabIndex = 47
        '
        'cmbBaudRateCom3
        '
        Me.cmbBaudRateCom3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRateCom3.DropDownWidth = 194
        Me.cmbBaudRateCom3.Location = New System.Drawing.Point(216, 86)
        Me.cmbBaudRateCom3.Name = "cmbBaudRateCom3"
        Me.cmbBaudRateCom3.Size = New System.Drawing.Size(76, 21)
        Me.cmbBaudRateCom3.TabIndex = 46
        Me.cmbBaudRateCom3.Tag = "3"
        '
        'cmbBaudRateCom2
        '
        Me.cmbBaudRateCom2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRateCom2.DropDownWidth = 194
        Me.cmbBaudRateCom2.Location = New System.Drawing.Point(216, 65)
        Me.cmbBaudRateCom2.Name = "cmbBaudRateCom2"
        Me.cmbBaudRateCom2.Size = New System.Drawing.Size(76, 21)
        Me.cmbBaudRateCom2.TabIndex = 45
        Me.cmbBaudRateCom2.Tag = "2"
        '
        'cmbBaudRateCom1
        '
        Me.cmbBaudRateCom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRateCom1.DropDownWidth = 194
        Me.cmbBaudRateCom1.Location = New System.Drawing.Point(216, 44)
        Me.cmbBaudRateCom1.Name = "cmbBaudRateCom1"
        Me.cmbBaudRateCom1.Size = New System.Drawing.Size(76, 21)
        Me.cmbBaudRateCom1.TabIndex = 44
        Me.cmbBaudRateCom1.Tag = "1"
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = False
        Me.lblBaudRate.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblBaudRate.Location = New System.Drawing.Point(216, 2)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(76, 21)
        Me.lblBaudRate.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBaudRate.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblBaudRate.TabIndex = 43
        Me.lblBaudRate.Values.Text = "Baud Rate"
        '
        'cmbBaudRateCom0
        '
        Me.cmbBaudRateCom0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRateCom0.DropDownWidth = 194
        Me.cmbBaudRateCom0.Location = New System.Drawing.Point(216, 23)
        Me.cmbBaudRateCom0.Name = "cmbBaudRateCom0"
        Me.cmbBaudRateCom0.Size = New System.Drawing.Size(76, 21)
        Me.cmbBaudRateCom0.TabIndex = 42
        Me.cmbBaudRateCom0.Tag = "0"
        '
        'lblProtocollo
        '
        Me.lblProtocollo.AutoSize = False
        Me.lblProtocollo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblProtocollo.Location = New System.Drawing.Point(72, 2)
        Me.lblProtocollo.Name = "lblProtocollo"
        Me.lblProtocollo.Size = New System.Drawing.Size(138, 21)
        Me.lblProtocollo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblProtocollo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblProtocollo.TabIndex = 41
        Me.lblProtocollo.Values.Text = "Protocollo"
        '
        'cmbProtoCan
        '
        Me.cmbProtoCan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtoCan.DropDownWidth = 194
        Me.cmbProtoCan.Items.AddRange(New Object() {"PROTO_CAN_OPEN", "PROTO_CHLORIDE"})
        Me.cmbProtoCan.Location = New System.Drawing.Point(72, 149)
        Me.cmbProtoCan.Name = "cmbProtoCan"
        Me.cmbProtoCan.Size = New System.Drawing.Size(138, 21)
        Me.cmbProtoCan.TabIndex = 40
        '
        'lblCAN
        '
        Me.lblCAN.AutoSize = False
        Me.lblCAN.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCAN.Location = New System.Drawing.Point(3, 149)
        Me.lblCAN.Name = "lblCAN"
        Me.lblCAN.Size = New System.Drawing.Size(63, 21)
        Me.lblCAN.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCAN.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCAN.TabIndex = 39
        Me.lblCAN.Values.Text = "CAN :"
        '
        'cmbProtoCom3
        '
        Me.cmbProtoCom3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtoCom3.DropDownWidth = 194
        Me.cmbProtoCom3.Location = New System.Drawing.Point(72, 86)
        Me.cmbProtoCom3.Name = "cmbProtoCom3"
        Me.cmbProtoCom3.Size = New System.Drawing.Size(138, 21)
        Me.cmbProtoCom3.TabIndex = 38
        Me.cmbProtoCom3.Tag = "3"
        '
        'cmbProtoCom2
        '
        Me.cmbProtoCom2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtoCom2.DropDownWidth = 194
        Me.cmbProtoCom2.Location = New System.Drawing.Point(72, 65)
        Me.cmbProtoCom2.Name = "cmbProtoCom2"
        Me.cmbProtoCom2.Size = New System.Drawing.Size(138, 21)
        Me.cmbProtoCom2.TabIndex = 37
        Me.cmbProtoCom2.Tag = "2"
        '
        'cmbProtoCom1
        '
        Me.cmbProtoCom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtoCom1.DropDownWidth = 194
        Me.cmbProtoCom1.Location = New System.Drawing.Point(72, 44)
        Me.cmbProtoCom1.Name = "cmbProtoCom1"
        Me.cmbProtoCom1.Size = New System.Drawing.Size(138, 21)
        Me.cmbProtoCom1.TabIndex = 36
        Me.cmbProtoCom1.Tag = "1"
        '
        'lblCOM3
        '
        Me.lblCOM3.AutoSize = False
        Me.lblCOM3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM3.Location = New System.Drawing.Point(3, 86)
        Me.lblCOM3.Name = "lblCOM3"
        Me.lblCOM3.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM3.TabIndex = 35
        Me.lblCOM3.Values.Text = "COM 3 :"
        '
        'lblCOM2
        '
        Me.lblCOM2.AutoSize = False
        Me.lblCOM2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM2.Location = New System.Drawing.Point(3, 65)
        Me.lblCOM2.Name = "lblCOM2"
        Me.lblCOM2.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM2.TabIndex = 34
        Me.lblCOM2.Values.Text = "COM 2 :"
        '
        'lblCOM1
        '
        Me.lblCOM1.AutoSize = False
        Me.lblCOM1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM1.Location = New System.Drawing.Point(3, 44)
        Me.lblCOM1.Name = "lblCOM1"
        Me.lblCOM1.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM1.TabIndex = 33
        Me.lblCOM1.Values.Text = "COM 1 :"
        '
        'lblCOM0
        '
        Me.lblCOM0.AutoSize = False
        Me.lblCOM0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM0.Location = New System.Drawing.Point(3, 23)
        Me.lblCOM0.Name = "lblCOM0"
        Me.lblCOM0.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM0.TabIndex = 32
        Me.lblCOM0.Values.Text = "COM 0 :"
        '
        'cmbProtoCom0
        '
        Me.cmbProtoCom0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtoCom0.DropDownWidth = 194
        Me.cmbProtoCom0.Location = New System.Drawing.Point(72, 23)
        Me.cmbProtoCom0.Name = "cmbProtoCom0"
        Me.cmbProtoCom0.Size = New System.Drawing.Size(138, 21)
        Me.cmbProtoCom0.TabIndex = 30
        Me.cmbProtoCom0.Tag = "0"
        '
        'GroupBoxCOMTimeRecovery
        '
        Me.GroupBoxCOMTimeRecovery.Location = New System.Drawing.Point(344, 225)
        Me.GroupBoxCOMTimeRecovery.Name = "GroupBoxCOMTimeRecovery"
        '
        '
        '
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM5SlaveDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM4SlaveDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM3SlaveDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM5MasterDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM4MasterDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM3MasterDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM2SlaveDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM1SlaveDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM0SlaveDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM2MasterDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM1MasterDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM0MasterDelay)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.lblCOM0TimeRecovery)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM0TimeRec)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM5TimeRec)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.lblCOM1TimeRecovery)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM1TimeRec)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM4TimeRec)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.lblCOM5TimeRecovery)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM3TimeRec)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.txtCOM2TimeRec)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.lblCOM4TimeRecovery)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.lblCOM2TimeRecovery)
        Me.GroupBoxCOMTimeRecovery.Panel.Controls.Add(Me.lblCOM3TimeRecovery)
        Me.GroupBoxCOMTimeRecovery.Size = New System.Drawing.Size(468, 107)
        Me.GroupBoxCOMTimeRecovery.TabIndex = 3
        Me.GroupBoxCOMTimeRecovery.Text = "COM : Time Recovery (1/10 sec.) - Master Delay (msec) - Slave Delay (msec)"
        Me.GroupBoxCOMTimeRecovery.Values.Heading = "COM : Time Recovery (1/10 sec.) - Master Delay (msec) - Slave Delay (msec)"
        Me.GroupBoxCOMTimeRecovery.Values.Image = CType(resources.GetObject("GroupBoxCOMTimeRecovery.Values.Image"), System.Drawing.Image)
        '
        'txtCOM5SlaveDelay
        '
        Me.txtCOM5SlaveDelay.Location = New System.Drawing.Point(402, 52)
        Me.txtCOM5SlaveDelay.MaxLength = 40
        Me.txtCOM5SlaveDelay.Name = "txtCOM5SlaveDelay"
        Me.txtCOM5SlaveDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM5SlaveDelay.TabIndex = 132
        Me.txtCOM5SlaveDelay.Text = "0"
        Me.txtCOM5SlaveDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM4SlaveDelay
        '
        Me.txtCOM4SlaveDelay.Location = New System.Drawing.Point(402, 31)
        Me.txtCOM4SlaveDelay.MaxLength = 40
        Me.txtCOM4SlaveDelay.Name = "txtCOM4SlaveDelay"
        Me.txtCOM4SlaveDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM4SlaveDelay.TabIndex = 131
        Me.txtCOM4SlaveDelay.Text = "0"
        Me.txtCOM4SlaveDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM3SlaveDelay
        '
        Me.txtCOM3SlaveDelay.Location = New System.Drawing.Point(402, 10)
        Me.txtCOM3SlaveDelay.MaxLength = 40
        Me.txtCOM3SlaveDelay.Name = "txtCOM3SlaveDelay"
        Me.txtCOM3SlaveDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM3SlaveDelay.TabIndex = 130
        Me.txtCOM3SlaveDelay.Text = "0"
        Me.txtCOM3SlaveDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM5MasterDelay
        '
        Me.txtCOM5MasterDelay.Location = New System.Drawing.Point(352, 52)
        Me.txtCOM5MasterDelay.MaxLength = 40
        Me.txtCOM5MasterDelay.Name = "txtCOM5MasterDelay"
        Me.txtCOM5MasterDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM5MasterDelay.TabIndex = 129
        Me.txtCOM5MasterDelay.Text = "0"
        Me.txtCOM5MasterDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM4MasterDelay
        '
        Me.txtCOM4MasterDelay.Location = New System.Drawing.Point(352, 31)
        Me.txtCOM4MasterDelay.MaxLength = 40
        Me.txtCOM4MasterDelay.Name = "txtCOM4MasterDelay"
        Me.txtCOM4MasterDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM4MasterDelay.TabIndex = 128
        Me.txtCOM4MasterDelay.Text = "0"
        Me.txtCOM4MasterDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM3MasterDelay
        '
        Me.txtCOM3MasterDelay.Location = New System.Drawing.Point(352, 10)
        Me.txtCOM3MasterDelay.MaxLength = 40
        Me.txtCOM3MasterDelay.Name = "txtCOM3MasterDelay"
        Me.txtCOM3MasterDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM3MasterDelay.TabIndex = 127
        Me.txtCOM3MasterDelay.Text = "0"
        Me.txtCOM3MasterDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM2SlaveDelay
        '
        Me.txtCOM2SlaveDelay.Location = New System.Drawing.Point(168, 52)
        Me.txtCOM2SlaveDelay.MaxLength = 40
        Me.txtCOM2SlaveDelay.Name = "txtCOM2SlaveDelay"
        Me.txtCOM2SlaveDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM2SlaveDelay.TabIndex = 126
        Me.txtCOM2SlaveDelay.Text = "0"
        Me.txtCOM2SlaveDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM1SlaveDelay
        '
        Me.txtCOM1SlaveDelay.Location = New System.Drawing.Point(168, 31)
        Me.txtCOM1SlaveDelay.MaxLength = 40
        Me.txtCOM1SlaveDelay.Name = "txtCOM1SlaveDelay"
        Me.txtCOM1SlaveDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM1SlaveDelay.TabIndex = 125
        Me.txtCOM1SlaveDelay.Text = "0"
        Me.txtCOM1SlaveDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM0SlaveDelay
        '
        Me.txtCOM0SlaveDelay.Location = New System.Drawing.Point(168, 10)
        Me.txtCOM0SlaveDelay.MaxLength = 40
        Me.txtCOM0SlaveDelay.Name = "txtCOM0SlaveDelay"
        Me.txtCOM0SlaveDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM0SlaveDelay.TabIndex = 124
        Me.txtCOM0SlaveDelay.Text = "0"
        Me.txtCOM0SlaveDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM2MasterDelay
        '
        Me.txtCOM2MasterDelay.Location = New System.Drawing.Point(116, 52)
        Me.txtCOM2MasterDelay.MaxLength = 40
        Me.txtCOM2MasterDelay.Name = "txtCOM2MasterDelay"
        Me.txtCOM2MasterDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM2MasterDelay.TabIndex = 123
        Me.txtCOM2MasterDelay.Text = "0"
        Me.txtCOM2MasterDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM1MasterDelay
        '
        Me.txtCOM1MasterDelay.Location = New System.Drawing.Point(116, 31)
        Me.txtCOM1MasterDelay.MaxLength = 40
        Me.txtCOM1MasterDelay.Name = "txtCOM1MasterDelay"
        Me.txtCOM1MasterDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM1MasterDelay.TabIndex = 122
        Me.txtCOM1MasterDelay.Text = "0"
        Me.txtCOM1MasterDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM0MasterDelay
        '
        Me.txtCOM0MasterDelay.Location = New System.Drawing.Point(116, 10)
        Me.txtCOM0MasterDelay.MaxLength = 40
        Me.txtCOM0MasterDelay.Name = "txtCOM0MasterDelay"
        Me.txtCOM0MasterDelay.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM0MasterDelay.TabIndex = 121
        Me.txtCOM0MasterDelay.Text = "0"
        Me.txtCOM0MasterDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCOM0TimeRecovery
        '
        Me.lblCOM0TimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM0TimeRecovery.Location = New System.Drawing.Point(2, 10)
        Me.lblCOM0TimeRecovery.Name = "lblCOM0TimeRecovery"
        Me.lblCOM0TimeRecovery.Size = New System.Drawing.Size(55, 20)
        Me.lblCOM0TimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM0TimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM0TimeRecovery.TabIndex = 102
        Me.lblCOM0TimeRecovery.Values.Text = "COM 0 :"
        '
        'txtCOM0TimeRec
        '
        Me.txtCOM0TimeRec.Location = New System.Drawing.Point(64, 10)
        Me.txtCOM0TimeRec.MaxLength = 40
        Me.txtCOM0TimeRec.Name = "txtCOM0TimeRec"
        Me.txtCOM0TimeRec.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM0TimeRec.TabIndex = 103
        Me.txtCOM0TimeRec.Text = "0"
        Me.txtCOM0TimeRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM5TimeRec
        '
        Me.txtCOM5TimeRec.Location = New System.Drawing.Point(302, 52)
        Me.txtCOM5TimeRec.MaxLength = 40
        Me.txtCOM5TimeRec.Name = "txtCOM5TimeRec"
        Me.txtCOM5TimeRec.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM5TimeRec.TabIndex = 120
        Me.txtCOM5TimeRec.Text = "0"
        Me.txtCOM5TimeRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCOM1TimeRecovery
        '
        Me.lblCOM1TimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM1TimeRecovery.Location = New System.Drawing.Point(2, 31)
        Me.lblCOM1TimeRecovery.Name = "lblCOM1TimeRecovery"
        Me.lblCOM1TimeRecovery.Size = New System.Drawing.Size(55, 20)
        Me.lblCOM1TimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM1TimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM1TimeRecovery.TabIndex = 111
        Me.lblCOM1TimeRecovery.Values.Text = "COM 1 :"
        '
        'txtCOM1TimeRec
        '
        Me.txtCOM1TimeRec.Location = New System.Drawing.Point(64, 31)
        Me.txtCOM1TimeRec.MaxLength = 40
        Me.txtCOM1TimeRec.Name = "txtCOM1TimeRec"
        Me.txtCOM1TimeRec.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM1TimeRec.TabIndex = 116
        Me.txtCOM1TimeRec.Text = "0"
        Me.txtCOM1TimeRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM4TimeRec
        '
        Me.txtCOM4TimeRec.Location = New System.Drawing.Point(302, 31)
        Me.txtCOM4TimeRec.MaxLength = 40
        Me.txtCOM4TimeRec.Name = "txtCOM4TimeRec"
        Me.txtCOM4TimeRec.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM4TimeRec.TabIndex = 119
        Me.txtCOM4TimeRec.Text = "0"
        Me.txtCOM4TimeRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCOM5TimeRecovery
        '
        Me.lblCOM5TimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM5TimeRecovery.Location = New System.Drawing.Point(241, 52)
        Me.lblCOM5TimeRecovery.Name = "lblCOM5TimeRecovery"
        Me.lblCOM5TimeRecovery.Size = New System.Drawing.Size(55, 20)
        Me.lblCOM5TimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM5TimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM5TimeRecovery.TabIndex = 115
        Me.lblCOM5TimeRecovery.Values.Text = "COM 5 :"
        '
        'txtCOM3TimeRec
        '
        Me.txtCOM3TimeRec.Location = New System.Drawing.Point(302, 10)
        Me.txtCOM3TimeRec.MaxLength = 40
        Me.txtCOM3TimeRec.Name = "txtCOM3TimeRec"
        Me.txtCOM3TimeRec.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM3TimeRec.TabIndex = 118
        Me.txtCOM3TimeRec.Text = "0"
        Me.txtCOM3TimeRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCOM2TimeRec
        '
        Me.txtCOM2TimeRec.Location = New System.Drawing.Point(64, 52)
        Me.txtCOM2TimeRec.MaxLength = 40
        Me.txtCOM2TimeRec.Name = "txtCOM2TimeRec"
        Me.txtCOM2TimeRec.Size = New System.Drawing.Size(50, 20)
        Me.txtCOM2TimeRec.TabIndex = 117
        Me.txtCOM2TimeRec.Text = "0"
        Me.txtCOM2TimeRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCOM4TimeRecovery
        '
        Me.lblCOM4TimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM4TimeRecovery.Location = New System.Drawing.Point(241, 31)
        Me.lblCOM4TimeRecovery.Name = "lblCOM4TimeRecovery"
        Me.lblCOM4TimeRecovery.Size = New System.Drawing.Size(55, 20)
        Me.lblCOM4TimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM4TimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM4TimeRecovery.TabIndex = 114
        Me.lblCOM4TimeRecovery.Values.Text = "COM 4 :"
        '
        'lblCOM2TimeRecovery
        '
        Me.lblCOM2TimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM2TimeRecovery.Location = New System.Drawing.Point(2, 52)
        Me.lblCOM2TimeRecovery.Name = "lblCOM2TimeRecovery"
        Me.lblCOM2TimeRecovery.Size = New System.Drawing.Size(55, 20)
        Me.lblCOM2TimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM2TimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM2TimeRecovery.TabIndex = 112
        Me.lblCOM2TimeRecovery.Values.Text = "COM 2 :"
        '
        'lblCOM3TimeRecovery
        '
        Me.lblCOM3TimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOM3TimeRecovery.Location = New System.Drawing.Point(241, 10)
        Me.lblCOM3TimeRecovery.Name = "lblCOM3TimeRecovery"
        Me.lblCOM3TimeRecovery.Size = New System.Drawing.Size(55, 20)
        Me.lblCOM3TimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM3TimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM3TimeRecovery.TabIndex = 113
        Me.lblCOM3TimeRecovery.Values.Text = "COM 3 :"
        '
        'GroupBoxPipeline
        '
        Me.GroupBoxPipeline.Location = New System.Drawing.Point(344, 225)
        Me.GroupBoxPipeline.Name = "GroupBoxPipeline"
        '
        '
        '
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.lblPlc10)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.lblPlc01)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.txtTimer1)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.txtNumber1)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.txtPlc1Start1)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.txtPlc0Start1)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.lblTimerPipeline)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.lblNumPipeline)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.lblPlc1Start)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.lblPlc0Start)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.txtTimer0)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.txtNumber0)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.txtPlc1Start0)
        Me.GroupBoxPipeline.Panel.Controls.Add(Me.txtPlc0Start0)
        Me.GroupBoxPipeline.Size = New System.Drawing.Size(468, 107)
        Me.GroupBoxPipeline.TabIndex = 1
        Me.GroupBoxPipeline.Text = "Pipeline"
        Me.GroupBoxPipeline.Values.Heading = "Pipeline"
        Me.GroupBoxPipeline.Values.Image = CType(resources.GetObject("GroupBoxPipeline.Values.Image"), System.Drawing.Image)
        '
        'lblPlc10
        '
        Me.lblPlc10.AutoSize = False
        Me.lblPlc10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPlc10.Location = New System.Drawing.Point(36, 54)
        Me.lblPlc10.Name = "lblPlc10"
        Me.lblPlc10.Size = New System.Drawing.Size(83, 21)
        Me.lblPlc10.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPlc10.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlc10.TabIndex = 94
        Me.lblPlc10.Values.Text = "PLC 0 << 1 :"
        '
        'lblPlc01
        '
        Me.lblPlc01.AutoSize = False
        Me.lblPlc01.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPlc01.Location = New System.Drawing.Point(35, 28)
        Me.lblPlc01.Name = "lblPlc01"
        Me.lblPlc01.Size = New System.Drawing.Size(83, 21)
        Me.lblPlc01.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPlc01.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlc01.TabIndex = 93
        Me.lblPlc01.Values.Text = "PLC 0 >> 1 :"
        '
        'txtTimer1
        '
        Me.txtTimer1.Location = New System.Drawing.Point(358, 54)
        Me.txtTimer1.MaxLength = 40
        Me.txtTimer1.Name = "txtTimer1"
        Me.txtTimer1.Size = New System.Drawing.Size(72, 20)
        Me.txtTimer1.TabIndex = 92
        Me.txtTimer1.Text = "0"
        Me.txtTimer1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumber1
        '
        Me.txtNumber1.Location = New System.Drawing.Point(280, 54)
        Me.txtNumber1.MaxLength = 40
        Me.txtNumber1.Name = "txtNumber1"
        Me.txtNumber1.Size = New System.Drawing.Size(72, 20)
        Me.txtNumber1.TabIndex = 91
        Me.txtNumber1.Text = "0"
        Me.txtNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPlc1Start1
        '
        Me.txtPlc1Start1.Location = New System.Drawing.Point(202, 54)
        Me.txtPlc1Start1.MaxLength = 40
        Me.txtPlc1Start1.Name = "txtPlc1Start1"
        Me.txtPlc1Start1.Size = New System.Drawing.Size(72, 20)
        Me.txtPlc1Start1.TabIndex = 90
        Me.txtPlc1Start1.Text = "0"
        Me.txtPlc1Start1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPlc0Start1
        '
        Me.txtPlc0Start1.Location = New System.Drawing.Point(124, 54)
        Me.txtPlc0Start1.MaxLength = 40
        Me.txtPlc0Start1.Name = "txtPlc0Start1"
        Me.txtPlc0Start1.Size = New System.Drawing.Size(72, 20)
        Me.txtPlc0Start1.TabIndex = 89
        Me.txtPlc0Start1.Text = "0"
        Me.txtPlc0Start1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTimerPipeline
        '
        Me.lblTimerPipeline.AutoSize = False
        Me.lblTimerPipeline.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblTimerPipeline.Location = New System.Drawing.Point(358, 7)
        Me.lblTimerPipeline.Name = "lblTimerPipeline"
        Me.lblTimerPipeline.Size = New System.Drawing.Size(72, 21)
        Me.lblTimerPipeline.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimerPipeline.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimerPipeline.TabIndex = 88
        Me.lblTimerPipeline.Values.Text = "Timer"
        '
        'lblNumPipeline
        '
        Me.lblNumPipeline.AutoSize = False
        Me.lblNumPipeline.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblNumPipeline.Location = New System.Drawing.Point(280, 7)
        Me.lblNumPipeline.Name = "lblNumPipeline"
        Me.lblNumPipeline.Size = New System.Drawing.Size(72, 21)
        Me.lblNumPipeline.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumPipeline.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumPipeline.TabIndex = 87
        Me.lblNumPipeline.Values.Text = "Number"
        '
        'lblPlc1Start
        '
        Me.lblPlc1Start.AutoSize = False
        Me.lblPlc1Start.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblPlc1Start.Location = New System.Drawing.Point(202, 7)
        Me.lblPlc1Start.Name = "lblPlc1Start"
        Me.lblPlc1Start.Size = New System.Drawing.Size(72, 21)
        Me.lblPlc1Start.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlc1Start.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlc1Start.TabIndex = 86
        Me.lblPlc1Start.Values.Text = "PLC 1 Start"
        '
        'lblPlc0Start
        '
        Me.lblPlc0Start.AutoSize = False
        Me.lblPlc0Start.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblPlc0Start.Location = New System.Drawing.Point(124, 7)
        Me.lblPlc0Start.Name = "lblPlc0Start"
        Me.lblPlc0Start.Size = New System.Drawing.Size(72, 21)
        Me.lblPlc0Start.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlc0Start.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlc0Start.TabIndex = 85
        Me.lblPlc0Start.Values.Text = "PLC 0 Start"
    End Sub

End Class
