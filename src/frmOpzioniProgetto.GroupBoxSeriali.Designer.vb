Imports ComponentFactory.Krypton.Toolkit

Partial Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        chkClock.Values.Text = "Clock"
        chkPipeHex.LabelStyle = LabelStyle.NormalPanel
        chkPipeHex.Location = New System.Drawing.Point(10, 102)
        chkPipeHex.Name = "chkPipeHex"
        chkPipeHex.Size = New System.Drawing.Size(73, 20)
        chkPipeHex.TabIndex = 6
        chkPipeHex.Text = "Pipe HEX"
        chkPipeHex.Values.Text = "Pipe HEX"
        'PanelRs485
        '
        Me.PanelRs485.Controls.Add(Me.lblUDMRxDelay485)
        Me.PanelRs485.Controls.Add(Me.txtRxDelay485)
        Me.PanelRs485.Controls.Add(Me.lblRxDelay485)
        Me.PanelRs485.Location = New System.Drawing.Point(276, 111)
        Me.PanelRs485.Name = "PanelRs485"
        Me.PanelRs485.Size = New System.Drawing.Size(298, 35)
        Me.PanelRs485.TabIndex = 66
        'lblUDMRxDelay485
        '
        Me.lblUDMRxDelay485.AutoSize = False
        Me.lblUDMRxDelay485.LabelStyle = LabelStyle.NormalPanel
        Me.lblUDMRxDelay485.Location = New System.Drawing.Point(241, 7)
        Me.lblUDMRxDelay485.Name = "lblUDMRxDelay485"
        Me.lblUDMRxDelay485.Size = New System.Drawing.Size(45, 21)
        Me.lblUDMRxDelay485.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMRxDelay485.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMRxDelay485.TabIndex = 60
        Me.lblUDMRxDelay485.Values.Text = "msec"
        'txtRxDelay485
        '
        Me.txtRxDelay485.Location = New System.Drawing.Point(189, 8)
        Me.txtRxDelay485.MaxLength = 5
        Me.txtRxDelay485.Name = "txtRxDelay485"
        Me.txtRxDelay485.Size = New System.Drawing.Size(46, 20)
        Me.txtRxDelay485.TabIndex = 65
        Me.txtRxDelay485.Text = "0"
        Me.txtRxDelay485.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblRxDelay485
        '
        Me.lblRxDelay485.AutoSize = False
        Me.lblRxDelay485.LabelStyle = LabelStyle.NormalPanel
        Me.lblRxDelay485.Location = New System.Drawing.Point(12, 7)
        Me.lblRxDelay485.Name = "lblRxDelay485"
        Me.lblRxDelay485.Size = New System.Drawing.Size(171, 21)
        Me.lblRxDelay485.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblRxDelay485.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRxDelay485.TabIndex = 63
        Me.lblRxDelay485.Values.Text = "Ritardo Rx RS485 :"
        'GroupBoxSeriali
        '
        Me.GroupBoxSeriali.Location = New System.Drawing.Point(16, 54)
        Me.GroupBoxSeriali.Name = "GroupBoxSeriali"
        '
        'GroupBoxSeriali.Panel
        '
        Me.GroupBoxSeriali.Panel.Controls.Add(Me.GroupBoxExpa)
        Me.GroupBoxSeriali.Panel.Controls.Add(Me.GroupBoxImpSeriali)
        Me.GroupBoxSeriali.Panel.Controls.Add(Me.GroupBoxCOMTimeRecovery)
        Me.GroupBoxSeriali.Panel.Controls.Add(Me.GroupBoxPipeline)
        Me.GroupBoxSeriali.Size = New System.Drawing.Size(824, 378)
        Me.GroupBoxSeriali.TabIndex = 1
        Me.GroupBoxSeriali.Text = "Seriali"
        Me.GroupBoxSeriali.Values.Heading = "Seriali"
        Me.GroupBoxSeriali.Values.Image = CType(resources.GetObject("GroupBoxSeriali.Values.Image"), System.Drawing.Image)
        'GroupBoxExpa
        '
        Me.GroupBoxExpa.Location = New System.Drawing.Point(8, 225)
        Me.GroupBoxExpa.Name = "GroupBoxExpa"
        '
        'GroupBoxExpa.Panel
        '
        Me.GroupBoxExpa.Panel.Controls.Add(Me.btnConfigEspansioni)
        Me.GroupBoxExpa.Panel.Controls.Add(Me.cmbNumEspansioni)
        Me.GroupBoxExpa.Panel.Controls.Add(Me.lblNumEspansioni)
        Me.GroupBoxExpa.Size = New System.Drawing.Size(320, 107)
        Me.GroupBoxExpa.TabIndex = 2
        Me.GroupBoxExpa.Text = "Espansioni"
        Me.GroupBoxExpa.Values.Heading = "Espansioni"
        Me.GroupBoxExpa.Values.Image = CType(resources.GetObject("GroupBoxExpa.Values.Image"), System.Drawing.Image)
        'btnConfigEspansioni
        '
        Me.btnConfigEspansioni.Location = New System.Drawing.Point(14, 32)
        Me.btnConfigEspansioni.Name = "btnConfigEspansioni"
        Me.btnConfigEspansioni.Size = New System.Drawing.Size(289, 44)
        Me.btnConfigEspansioni.TabIndex = 116
        Me.btnConfigEspansioni.Values.Text = "Configurazione Espansioni [F7]"
        'cmbNumEspansioni
        '
        Me.cmbNumEspansioni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumEspansioni.DropDownWidth = 194
        Me.cmbNumEspansioni.Location = New System.Drawing.Point(227, 5)
        Me.cmbNumEspansioni.Name = "cmbNumEspansioni"
        Me.cmbNumEspansioni.Size = New System.Drawing.Size(76, 21)
        Me.cmbNumEspansioni.TabIndex = 43
        'lblNumEspansioni
        '
        Me.lblNumEspansioni.AutoSize = False
        Me.lblNumEspansioni.LabelStyle = LabelStyle.NormalPanel
        Me.lblNumEspansioni.Location = New System.Drawing.Point(14, 5)
        Me.lblNumEspansioni.Name = "lblNumEspansioni"
        Me.lblNumEspansioni.Size = New System.Drawing.Size(207, 21)
        Me.lblNumEspansioni.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblNumEspansioni.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNumEspansioni.TabIndex = 33
        Me.lblNumEspansioni.Values.Text = "Numero di Espansioni Presenti :"
        'GroupBoxImpSeriali
        '
        Me.GroupBoxImpSeriali.Location = New System.Drawing.Point(8, 4)
        Me.GroupBoxImpSeriali.Name = "GroupBoxImpSeriali"
        '
        'GroupBoxImpSeriali.Panel
        '
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblUdmTimeResetEth)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtTimeResetEth)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblTimeResetEth)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblETH)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbProtoETH)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblInfoCAN)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtNrPlcCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbVTAddrCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbPlcAddrCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbStopCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBitCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbParitaCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBaudRateCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbProtoCom5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM5)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtNrPlcCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbVTAddrCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbPlcAddrCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbStopCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBitCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbParitaCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBaudRateCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbProtoCom4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM4)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblNrPlc)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtNrPlcCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtNrPlcCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtNrPlcCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtNrPlcCom0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbVTAddrCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbVTAddrCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbVTAddrCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblVtAddr)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbVTAddrCom0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbPlcAddrCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbPlcAddrCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbPlcAddrCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblPlcAddr)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblPlcArea)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.txtPlcAreaCom0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbPlcAddrCom0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblStop)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblBit)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbStopCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbStopCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbStopCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbStopCom0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBitCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBitCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBitCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBitCom0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbParitaCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbParitaCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbParitaCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblParita)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbParitaCom0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBaudRateCan)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBaudRateCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBaudRateCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBaudRateCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblBaudRate)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbBaudRateCom0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblProtocollo)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbProtoCan)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCAN)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbProtoCom3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbProtoCom2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbProtoCom1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM3)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM2)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM1)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.lblCOM0)
        Me.GroupBoxImpSeriali.Panel.Controls.Add(Me.cmbProtoCom0)
        Me.GroupBoxImpSeriali.Size = New System.Drawing.Size(804, 221)
        Me.GroupBoxImpSeriali.TabIndex = 0
        Me.GroupBoxImpSeriali.Text = "Impostazioni Seriali"
        Me.GroupBoxImpSeriali.Values.Heading = "Impostazioni Seriali"
        Me.GroupBoxImpSeriali.Values.Image = CType(resources.GetObject("GroupBoxImpSeriali.Values.Image"), System.Drawing.Image)
        'lblUdmTimeResetEth
        '
        Me.lblUdmTimeResetEth.AutoSize = False
        Me.lblUdmTimeResetEth.LabelStyle = LabelStyle.NormalPanel
        Me.lblUdmTimeResetEth.Location = New System.Drawing.Point(402, 172)
        Me.lblUdmTimeResetEth.Name = "lblUdmTimeResetEth"
        Me.lblUdmTimeResetEth.Size = New System.Drawing.Size(45, 21)
        Me.lblUdmTimeResetEth.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUdmTimeResetEth.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUdmTimeResetEth.TabIndex = 108
        Me.lblUdmTimeResetEth.Values.Text = "sec"
        'txtTimeResetEth
        '
        Me.txtTimeResetEth.Location = New System.Drawing.Point(356, 173)
        Me.txtTimeResetEth.MaxLength = 5
        Me.txtTimeResetEth.Name = "txtTimeResetEth"
        Me.txtTimeResetEth.Size = New System.Drawing.Size(46, 20)
        Me.txtTimeResetEth.TabIndex = 110
        Me.txtTimeResetEth.Text = "0"
        Me.txtTimeResetEth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblTimeResetEth
        '
        Me.lblTimeResetEth.AutoSize = False
        Me.lblTimeResetEth.LabelStyle = LabelStyle.NormalPanel
        Me.lblTimeResetEth.Location = New System.Drawing.Point(216, 172)
        Me.lblTimeResetEth.Name = "lblTimeResetEth"
        Me.lblTimeResetEth.Size = New System.Drawing.Size(140, 21)
        Me.lblTimeResetEth.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimeResetEth.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimeResetEth.TabIndex = 109
        Me.lblTimeResetEth.Values.Text = "Time Reset Ethernet :"
        'lblETH
        '
        Me.lblETH.AutoSize = False
        Me.lblETH.LabelStyle = LabelStyle.NormalPanel
        Me.lblETH.Location = New System.Drawing.Point(3, 170)
        Me.lblETH.Name = "lblETH"
        Me.lblETH.Size = New System.Drawing.Size(63, 21)
        Me.lblETH.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblETH.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblETH.TabIndex = 107
        Me.lblETH.Values.Text = "Ethernet :"
        'cmbProtoETH
        '
        Me.cmbProtoETH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtoETH.DropDownWidth = 194
        Me.cmbProtoETH.Items.AddRange(New Object() {"PROTO_CAN_OPEN", "PROTO_CHLORIDE"})
        Me.cmbProtoETH.Location = New System.Drawing.Point(72, 170)
        Me.cmbProtoETH.Name = "cmbProtoETH"
        Me.cmbProtoETH.Size = New System.Drawing.Size(138, 21)
        Me.cmbProtoETH.TabIndex = 106
        'lblInfoCAN
        '
        Me.lblInfoCAN.AutoSize = False
        Me.lblInfoCAN.LabelStyle = LabelStyle.ItalicPanel
        Me.lblInfoCAN.Location = New System.Drawing.Point(298, 149)
        Me.lblInfoCAN.Name = "lblInfoCAN"
        Me.lblInfoCAN.Size = New System.Drawing.Size(468, 21)
        Me.lblInfoCAN.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoCAN.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblInfoCAN.TabIndex = 105
        Me.lblInfoCAN.Values.Image = CType(resources.GetObject("lblInfoCAN.Values.Image"), System.Drawing.Image)
        Me.lblInfoCAN.Values.Text = "N.B. : Quando il CAN è attivo ci sono 1024 INP e 1024 OUT"
        Me.lblInfoCAN.Visible = False
        'txtNrPlcCom5
        '
        Me.txtNrPlcCom5.Location = New System.Drawing.Point(729, 128)
        Me.txtNrPlcCom5.MaxLength = 40
        Me.txtNrPlcCom5.Name = "txtNrPlcCom5"
        Me.txtNrPlcCom5.Size = New System.Drawing.Size(59, 20)
        Me.txtNrPlcCom5.TabIndex = 104
        Me.txtNrPlcCom5.Tag = "5"
        Me.txtNrPlcCom5.Text = "0"
        Me.txtNrPlcCom5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbVTAddrCom5
        '
        Me.cmbVTAddrCom5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVTAddrCom5.DropDownWidth = 194
        Me.cmbVTAddrCom5.Location = New System.Drawing.Point(642, 128)
        Me.cmbVTAddrCom5.Name = "cmbVTAddrCom5"
        Me.cmbVTAddrCom5.Size = New System.Drawing.Size(81, 21)
        Me.cmbVTAddrCom5.TabIndex = 103
        Me.cmbVTAddrCom5.Tag = "5"
        'cmbPlcAddrCom5
        '
        Me.cmbPlcAddrCom5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlcAddrCom5.DropDownWidth = 194
        Me.cmbPlcAddrCom5.Location = New System.Drawing.Point(577, 128)
        Me.cmbPlcAddrCom5.Name = "cmbPlcAddrCom5"
        Me.cmbPlcAddrCom5.Size = New System.Drawing.Size(59, 21)
        Me.cmbPlcAddrCom5.TabIndex = 102
        Me.cmbPlcAddrCom5.Tag = "5"
        'txtPlcAreaCom5
        '
        Me.txtPlcAreaCom5.Location = New System.Drawing.Point(512, 128)
        Me.txtPlcAreaCom5.MaxLength = 40
        Me.txtPlcAreaCom5.Name = "txtPlcAreaCom5"
        Me.txtPlcAreaCom5.Size = New System.Drawing.Size(59, 20)
        Me.txtPlcAreaCom5.TabIndex = 101
        Me.txtPlcAreaCom5.Tag = "5"
        Me.txtPlcAreaCom5.Text = "0"
        Me.txtPlcAreaCom5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbStopCom5
        '
        Me.cmbStopCom5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopCom5.DropDownWidth = 194
        Me.cmbStopCom5.Location = New System.Drawing.Point(461, 128)
        Me.cmbStopCom5.Name = "cmbStopCom5"
        Me.cmbStopCom5.Size = New System.Drawing.Size(45, 21)
        Me.cmbStopCom5.TabIndex = 100
        Me.cmbStopCom5.Tag = "5"
        'cmbBitCom5
        '
        Me.cmbBitCom5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitCom5.DropDownWidth = 194
        Me.cmbBitCom5.Location = New System.Drawing.Point(410, 128)
        Me.cmbBitCom5.Name = "cmbBitCom5"
        Me.cmbBitCom5.Size = New System.Drawing.Size(45, 21)
        Me.cmbBitCom5.TabIndex = 99
        Me.cmbBitCom5.Tag = "5"
        'cmbParitaCom5
        '
        Me.cmbParitaCom5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParitaCom5.DropDownWidth = 194
        Me.cmbParitaCom5.Location = New System.Drawing.Point(298, 128)
        Me.cmbParitaCom5.Name = "cmbParitaCom5"
        Me.cmbParitaCom5.Size = New System.Drawing.Size(106, 21)
        Me.cmbParitaCom5.TabIndex = 98
        Me.cmbParitaCom5.Tag = "5"
        'cmbBaudRateCom5
        '
        Me.cmbBaudRateCom5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRateCom5.DropDownWidth = 194
        Me.cmbBaudRateCom5.Location = New System.Drawing.Point(216, 128)
        Me.cmbBaudRateCom5.Name = "cmbBaudRateCom5"
        Me.cmbBaudRateCom5.Size = New System.Drawing.Size(76, 21)
        Me.cmbBaudRateCom5.TabIndex = 97
        Me.cmbBaudRateCom5.Tag = "5"
        'cmbProtoCom5
        '
        Me.cmbProtoCom5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtoCom5.DropDownWidth = 194
        Me.cmbProtoCom5.Location = New System.Drawing.Point(72, 128)
        Me.cmbProtoCom5.Name = "cmbProtoCom5"
        Me.cmbProtoCom5.Size = New System.Drawing.Size(138, 21)
        Me.cmbProtoCom5.TabIndex = 96
        Me.cmbProtoCom5.Tag = "5"
        'lblCOM5
        '
        Me.lblCOM5.AutoSize = False
        Me.lblCOM5.LabelStyle = LabelStyle.NormalPanel
        Me.lblCOM5.Location = New System.Drawing.Point(3, 128)
        Me.lblCOM5.Name = "lblCOM5"
        Me.lblCOM5.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM5.TabIndex = 95
        Me.lblCOM5.Values.Text = "COM 5 :"
        'txtNrPlcCom4
        '
        Me.txtNrPlcCom4.Location = New System.Drawing.Point(729, 107)
        Me.txtNrPlcCom4.MaxLength = 40
        Me.txtNrPlcCom4.Name = "txtNrPlcCom4"
        Me.txtNrPlcCom4.Size = New System.Drawing.Size(59, 20)
        Me.txtNrPlcCom4.TabIndex = 94
        Me.txtNrPlcCom4.Tag = "4"
        Me.txtNrPlcCom4.Text = "0"
        Me.txtNrPlcCom4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbVTAddrCom4
        '
        Me.cmbVTAddrCom4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVTAddrCom4.DropDownWidth = 194
        Me.cmbVTAddrCom4.Location = New System.Drawing.Point(642, 107)
        Me.cmbVTAddrCom4.Name = "cmbVTAddrCom4"
        Me.cmbVTAddrCom4.Size = New System.Drawing.Size(81, 21)
        Me.cmbVTAddrCom4.TabIndex = 93
        Me.cmbVTAddrCom4.Tag = "4"
        'cmbPlcAddrCom4
        '
        Me.cmbPlcAddrCom4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlcAddrCom4.DropDownWidth = 194
        Me.cmbPlcAddrCom4.Location = New System.Drawing.Point(577, 107)
        Me.cmbPlcAddrCom4.Name = "cmbPlcAddrCom4"
        Me.cmbPlcAddrCom4.Size = New System.Drawing.Size(59, 21)
        Me.cmbPlcAddrCom4.TabIndex = 92
        Me.cmbPlcAddrCom4.Tag = "4"
        'txtPlcAreaCom4
        '
        Me.txtPlcAreaCom4.Location = New System.Drawing.Point(512, 107)
        Me.txtPlcAreaCom4.MaxLength = 40
        Me.txtPlcAreaCom4.Name = "txtPlcAreaCom4"
        Me.txtPlcAreaCom4.Size = New System.Drawing.Size(59, 20)
        Me.txtPlcAreaCom4.TabIndex = 91
        Me.txtPlcAreaCom4.Tag = "4"
        Me.txtPlcAreaCom4.Text = "0"
        Me.txtPlcAreaCom4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbStopCom4
        '
        Me.cmbStopCom4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopCom4.DropDownWidth = 194
        Me.cmbStopCom4.Location = New System.Drawing.Point(461, 107)
        Me.cmbStopCom4.Name = "cmbStopCom4"
        Me.cmbStopCom4.Size = New System.Drawing.Size(45, 21)
        Me.cmbStopCom4.TabIndex = 90
        Me.cmbStopCom4.Tag = "4"
        'cmbBitCom4
        '
        Me.cmbBitCom4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBitCom4.DropDownWidth = 194
        Me.cmbBitCom4.Location = New System.Drawing.Point(410, 107)
        Me.cmbBitCom4.Name = "cmbBitCom4"
        Me.cmbBitCom4.Size = New System.Drawing.Size(45, 21)
        Me.cmbBitCom4.TabIndex = 89
        Me.cmbBitCom4.Tag = "4"
        'cmbParitaCom4
        '
        Me.cmbParitaCom4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParitaCom4.DropDownWidth = 194
        Me.cmbParitaCom4.Location = New System.Drawing.Point(298, 107)
        Me.cmbParitaCom4.Name = "cmbParitaCom4"
        Me.cmbParitaCom4.Size = New System.Drawing.Size(106, 21)
        Me.cmbParitaCom4.TabIndex = 88
        Me.cmbParitaCom4.Tag = "4"
        'cmbBaudRateCom4
        '
        Me.cmbBaudRateCom4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRateCom4.DropDownWidth = 194
        Me.cmbBaudRateCom4.Location = New System.Drawing.Point(216, 107)
        Me.cmbBaudRateCom4.Name = "cmbBaudRateCom4"
        Me.cmbBaudRateCom4.Size = New System.Drawing.Size(76, 21)
        Me.cmbBaudRateCom4.TabIndex = 87
        Me.cmbBaudRateCom4.Tag = "4"
        'cmbProtoCom4
        '
        Me.cmbProtoCom4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProtoCom4.DropDownWidth = 194
        Me.cmbProtoCom4.Location = New System.Drawing.Point(72, 107)
        Me.cmbProtoCom4.Name = "cmbProtoCom4"
        Me.cmbProtoCom4.Size = New System.Drawing.Size(138, 21)
        Me.cmbProtoCom4.TabIndex = 86
        Me.cmbProtoCom4.Tag = "4"
        'lblCOM4
        '
        Me.lblCOM4.AutoSize = False
        Me.lblCOM4.LabelStyle = LabelStyle.NormalPanel
        Me.lblCOM4.Location = New System.Drawing.Point(3, 107)
        Me.lblCOM4.Name = "lblCOM4"
        Me.lblCOM4.Size = New System.Drawing.Size(63, 21)
        Me.lblCOM4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOM4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOM4.TabIndex = 85
        Me.lblCOM4.Values.Text = "COM 4 :"
        'lblNrPlc
        '
        Me.lblNrPlc.AutoSize = False
        Me.lblNrPlc.LabelStyle = LabelStyle.ItalicPanel
        Me.lblNrPlc.Location = New System.Drawing.Point(729, 2)
        Me.lblNrPlc.Name = "lblNrPlc"
        Me.lblNrPlc.Size = New System.Drawing.Size(59, 21)
        Me.lblNrPlc.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNrPlc.TabIndex = 84
        Me.lblNrPlc.Values.Text = "Nr. PLC"
        'txtNrPlcCom3
        '
        Me.txtNrPlcCom3.Location = New System.Drawing.Point(729, 86)
        Me.txtNrPlcCom3.MaxLength = 40
        Me.txtNrPlcCom3.Name = "txtNrPlcCom3"
        Me.txtNrPlcCom3.Size = New System.Drawing.Size(59, 20)
        Me.txtNrPlcCom3.TabIndex = 83
        Me.txtNrPlcCom3.Tag = "3"
        Me.txtNrPlcCom3.Text = "0"
        Me.txtNrPlcCom3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtNrPlcCom2
        '
        Me.txtNrPlcCom2.Location = New System.Drawing.Point(729, 65)
        Me.txtNrPlcCom2.MaxLength = 40
        Me.txtNrPlcCom2.Name = "txtNrPlcCom2"
        Me.txtNrPlcCom2.Size = New System.Drawing.Size(59, 20)
        Me.txtNrPlcCom2.TabIndex = 82
        Me.txtNrPlcCom2.Tag = "2"
        Me.txtNrPlcCom2.Text = "0"
        Me.txtNrPlcCom2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtNrPlcCom1
        '
        Me.txtNrPlcCom1.Location = New System.Drawing.Point(729, 44)
        Me.txtNrPlcCom1.MaxLength = 40
        Me.txtNrPlcCom1.Name = "txtNrPlcCom1"
        Me.txtNrPlcCom1.Size = New System.Drawing.Size(59, 20)
        Me.txtNrPlcCom1.TabIndex = 81
        Me.txtNrPlcCom1.Tag = "1"
        Me.txtNrPlcCom1.Text = "0"
        Me.txtNrPlcCom1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtNrPlcCom0
        '
        Me.txtNrPlcCom0.Location = New System.Drawing.Point(729, 23)
        Me.txtNrPlcCom0.MaxLength = 40
        Me.txtNrPlcCom0.Name = "txtNrPlcCom0"
        Me.txtNrPlcCom0.Size = New System.Drawing.Size(59, 20)
        Me.txtNrPlcCom0.TabIndex = 80
        Me.txtNrPlcCom0.Tag = "0"
        Me.txtNrPlcCom0.Text = "0"
        Me.txtNrPlcCom0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbVTAddrCom3
        '
        Me.cmbVTAddrCom3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVTAddrCom3.DropDownWidth = 194
        Me.cmbVTAddrCom3.Location = New System.Drawing.Point(642, 86)
        Me.cmbVTAddrCom3.Name = "cmbVTAddrCom3"
        Me.cmbVTAddrCom3.Size = New System.Drawing.Size(81, 21)
        Me.cmbVTAddrCom3.TabIndex = 79
        Me.cmbVTAddrCom3.Tag = "3"
        'cmbVTAddrCom2
        '
        Me.cmbVTAddrCom2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVTAddrCom2.DropDownWidth = 194
        Me.cmbVTAddrCom2.Location = New System.Drawing.Point(642, 65)
        Me.cmbVTAddrCom2.Name = "cmbVTAddrCom2"
        Me.cmbVTAddrCom2.Size = New System.Drawing.Size(81, 21)
        Me.cmbVTAddrCom2.TabIndex = 78
        Me.cmbVTAddrCom2.Tag = "2"
        'cmbVTAddrCom1
        '
        Me.cmbVTAddrCom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVTAddrCom1.DropDownWidth = 194
        Me.cmbVTAddrCom1.Location = New System.Drawing.Point(642, 44)
        Me.cmbVTAddrCom1.Name = "cmbVTAddrCom1"
        Me.cmbVTAddrCom1.Size = New System.Drawing.Size(81, 21)
        Me.cmbVTAddrCom1.TabIndex = 77
        Me.cmbVTAddrCom1.Tag = "1"
        'lblVtAddr
        '
        Me.lblVtAddr.AutoSize = False
        Me.lblVtAddr.LabelStyle = LabelStyle.ItalicPanel
        Me.lblVtAddr.Location = New System.Drawing.Point(642, 2)
        Me.lblVtAddr.Name = "lblVtAddr"
        Me.lblVtAddr.Size = New System.Drawing.Size(81, 21)
        Me.lblVtAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVtAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVtAddr.TabIndex = 76
        Me.lblVtAddr.Values.Text = "VT Addr"
        'cmbVTAddrCom0
        '
        Me.cmbVTAddrCom0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVTAddrCom0.DropDownWidth = 194
        Me.cmbVTAddrCom0.Location = New System.Drawing.Point(642, 23)
        Me.cmbVTAddrCom0.Name = "cmbVTAddrCom0"
        Me.cmbVTAddrCom0.Size = New System.Drawing.Size(81, 21)
        Me.cmbVTAddrCom0.TabIndex = 75
        Me.cmbVTAddrCom0.Tag = "0"
        'cmbPlcAddrCom3
        '
        Me.cmbPlcAddrCom3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlcAddrCom3.DropDownWidth = 194
        Me.cmbPlcAddrCom3.Location = New System.Drawing.Point(577, 86)
        Me.cmbPlcAddrCom3.Name = "cmbPlcAddrCom3"
        Me.cmbPlcAddrCom3.Size = New System.Drawing.Size(59, 21)
        Me.cmbPlcAddrCom3.TabIndex = 74
        Me.cmbPlcAddrCom3.Tag = "3"
        'cmbPlcAddrCom2
        '
        Me.cmbPlcAddrCom2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlcAddrCom2.DropDownWidth = 194
        Me.cmbPlcAddrCom2.Location = New System.Drawing.Point(577, 65)
        Me.cmbPlcAddrCom2.Name = "cmbPlcAddrCom2"
        Me.cmbPlcAddrCom2.Size = New System.Drawing.Size(59, 21)
        Me.cmbPlcAddrCom2.TabIndex = 73
        Me.cmbPlcAddrCom2.Tag = "2"
        'cmbPlcAddrCom1
        '
        Me.cmbPlcAddrCom1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlcAddrCom1.DropDownWidth = 194
        Me.cmbPlcAddrCom1.Location = New System.Drawing.Point(577, 44)
        Me.cmbPlcAddrCom1.Name = "cmbPlcAddrCom1"
        Me.cmbPlcAddrCom1.Size = New System.Drawing.Size(59, 21)
        Me.cmbPlcAddrCom1.TabIndex = 72
        Me.cmbPlcAddrCom1.Tag = "1"
        'lblPlcAddr
        '
        Me.lblPlcAddr.AutoSize = False
        Me.lblPlcAddr.LabelStyle = LabelStyle.ItalicPanel
        Me.lblPlcAddr.Location = New System.Drawing.Point(577, 2)
        Me.lblPlcAddr.Name = "lblPlcAddr"
        Me.lblPlcAddr.Size = New System.Drawing.Size(59, 21)
        Me.lblPlcAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlcAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlcAddr.TabIndex = 71
        Me.lblPlcAddr.Values.Text = "Plc Addr"
        'txtPlcAreaCom3
        '
        Me.txtPlcAreaCom3.Location = New System.Drawing.Point(512, 86)
        Me.txtPlcAreaCom3.MaxLength = 40
        Me.txtPlcAreaCom3.Name = "txtPlcAreaCom3"
        Me.txtPlcAreaCom3.Size = New System.Drawing.Size(59, 20)
        Me.txtPlcAreaCom3.TabIndex = 70
        Me.txtPlcAreaCom3.Tag = "3"
        Me.txtPlcAreaCom3.Text = "0"
        Me.txtPlcAreaCom3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtPlcAreaCom2
        '
        Me.txtPlcAreaCom2.Location = New System.Drawing.Point(512, 65)
        Me.txtPlcAreaCom2.MaxLength = 40
        Me.txtPlcAreaCom2.Name = "txtPlcAreaCom2"
        Me.txtPlcAreaCom2.Size = New System.Drawing.Size(59, 20)
        Me.txtPlcAreaCom2.TabIndex = 69
        Me.txtPlcAreaCom2.Tag = "2"
        Me.txtPlcAreaCom2.Text = "0"
        Me.txtPlcAreaCom2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtPlcAreaCom1
        '
        Me.txtPlcAreaCom1.Location = New System.Drawing.Point(512, 44)
        Me.txtPlcAreaCom1.MaxLength = 40
        Me.txtPlcAreaCom1.Name = "txtPlcAreaCom1"
        Me.txtPlcAreaCom1.Size = New System.Drawing.Size(59, 20)
        Me.txtPlcAreaCom1.TabIndex = 68
        Me.txtPlcAreaCom1.Tag = "1"
        Me.txtPlcAreaCom1.Text = "0"
        Me.txtPlcAreaCom1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblPlcArea
        '
        Me.lblPlcArea.AutoSize = False
        Me.lblPlcArea.LabelStyle = LabelStyle.ItalicPanel
        Me.lblPlcArea.Location = New System.Drawing.Point(512, 2)
        Me.lblPlcArea.Name = "lblPlcArea"
        Me.lblPlcArea.Size = New System.Drawing.Size(59, 21)
        Me.lblPlcArea.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlcArea.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPlcArea.TabIndex = 67
        Me.lblPlcArea.Values.Text = "Plc Area"
        'txtPlcAreaCom0
        '
        Me.txtPlcAreaCom0.Location = New System.Drawing.Point(512, 23)
        Me.txtPlcAreaCom0.MaxLength = 40
        Me.txtPlcAreaCom0.Name = "txtPlcAreaCom0"
        Me.txtPlcAreaCom0.Size = New System.Drawing.Size(59, 20)
        Me.txtPlcAreaCom0.TabIndex = 66
        Me.txtPlcAreaCom0.Tag = "0"
        Me.txtPlcAreaCom0.Text = "0"
        Me.txtPlcAreaCom0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbPlcAddrCom0
        '
        Me.cmbPlcAddrCom0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlcAddrCom0.DropDownWidth = 194
        Me.cmbPlcAddrCom0.Location = New System.Drawing.Point(577, 23)
        Me.cmbPlcAddrCom0.Name = "cmbPlcAddrCom0"
        Me.cmbPlcAddrCom0.Size = New System.Drawing.Size(59, 21)
        Me.cmbPlcAddrCom0.TabIndex = 63
        Me.cmbPlcAddrCom0.Tag = "0"
        'lblStop
        '
        Me.lblStop.AutoSize = False
        Me.lblStop.LabelStyle = LabelStyle.ItalicPanel
        Me.lblStop.Location = New System.Drawing.Point(461, 2)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(45, 21)
        Me.lblStop.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStop.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStop.TabIndex = 62
        Me.lblStop.Values.Text = "Stop"
        'lblBit
        '
        Me.lblBit.AutoSize = False
        Me.lblBit.LabelStyle = LabelStyle.ItalicPanel
        Me.lblBit.Location = New System.Drawing.Point(410, 2)
        Me.lblBit.Name = "lblBit"
        Me.lblBit.Size = New System.Drawing.Size(45, 21)
    End Sub

End Class
