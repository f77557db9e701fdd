Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmOpzioniProgetto
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnAttrVarExtConsecutivi.Location = New System.Drawing.Point(55, 6)
        Me.btnAttrVarExtConsecutivi.Name = "btnAttrVarExtConsecutivi"
        Me.btnAttrVarExtConsecutivi.Size = New System.Drawing.Size(38, 39)
        Me.btnAttrVarExtConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAttrVarExtConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAttrVarExtConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAttrVarExtConsecutivi.TabIndex = 134
        Me.btnAttrVarExtConsecutivi.Values.Image = CType(resources.GetObject("btnAttrVarExtConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnAttrVarExtConsecutivi.Values.Text = ""
        Me.rbPDO.Checked = True
        Me.rbPDO.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbPDO.Location = New System.Drawing.Point(2, 7)
        Me.rbPDO.Name = "rbPDO"
        Me.rbPDO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbPDO.Size = New System.Drawing.Size(47, 20)
        Me.rbPDO.TabIndex = 106
        Me.rbPDO.Values.Text = "PDO"
        Me.rbSDO.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbSDO.Location = New System.Drawing.Point(2, 27)
        Me.rbSDO.Name = "rbSDO"
        Me.rbSDO.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbSDO.Size = New System.Drawing.Size(47, 20)
        Me.rbSDO.TabIndex = 107
        Me.rbSDO.Values.Text = "SDO"
        Me.GroupBoxReadCMD.Location = New System.Drawing.Point(13, 224)
        Me.GroupBoxReadCMD.Name = "GroupBoxReadCMD"
        Me.GroupBoxReadCMD.Panel.Controls.Add(Me.btnReadCMDConsecutivi)
        Me.GroupBoxReadCMD.Panel.Controls.Add(Me.rb0x03)
        Me.GroupBoxReadCMD.Panel.Controls.Add(Me.rb0x04)
        Me.GroupBoxReadCMD.Size = New System.Drawing.Size(99, 77)
        Me.GroupBoxReadCMD.TabIndex = 136
        Me.GroupBoxReadCMD.Text = "Read CMD"
        Me.GroupBoxReadCMD.Values.Heading = "Read CMD"
        Me.GroupBoxReadCMD.Values.Image = CType(resources.GetObject("GroupBoxReadCMD.Values.Image"), System.Drawing.Image)
        Me.btnReadCMDConsecutivi.Location = New System.Drawing.Point(55, 6)
        Me.btnReadCMDConsecutivi.Name = "btnReadCMDConsecutivi"
        Me.btnReadCMDConsecutivi.Size = New System.Drawing.Size(38, 39)
        Me.btnReadCMDConsecutivi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnReadCMDConsecutivi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnReadCMDConsecutivi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnReadCMDConsecutivi.TabIndex = 134
        Me.btnReadCMDConsecutivi.Values.Image = CType(resources.GetObject("btnReadCMDConsecutivi.Values.Image"), System.Drawing.Image)
        Me.btnReadCMDConsecutivi.Values.Text = ""
        Me.rb0x03.Checked = True
        Me.rb0x03.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rb0x03.Location = New System.Drawing.Point(2, 7)
        Me.rb0x03.Name = "rb0x03"
        Me.rb0x03.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb0x03.Size = New System.Drawing.Size(48, 20)
        Me.rb0x03.TabIndex = 106
        Me.rb0x03.Values.Text = "0x03"
        Me.rb0x04.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rb0x04.Location = New System.Drawing.Point(2, 27)
        Me.rb0x04.Name = "rb0x04"
        Me.rb0x04.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb0x04.Size = New System.Drawing.Size(48, 20)
        Me.rb0x04.TabIndex = 107
        Me.rb0x04.Values.Text = "0x04"
        Me.cmbNumDataRead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumDataRead.DropDownWidth = 194
        Me.cmbNumDataRead.Location = New System.Drawing.Point(142, 113)
        Me.cmbNumDataRead.Name = "cmbNumDataRead"
        Me.cmbNumDataRead.Size = New System.Drawing.Size(65, 21)
        Me.cmbNumDataRead.TabIndex = 128
        Me.lblLongWideForm.AutoSize = False
        Me.lblLongWideForm.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLongWideForm.Location = New System.Drawing.Point(52, 113)
        Me.lblLongWideForm.Name = "lblLongWideForm"
        Me.lblLongWideForm.Size = New System.Drawing.Size(154, 21)
        Me.lblLongWideForm.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblLongWideForm.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblLongWideForm.TabIndex = 138
        Me.lblLongWideForm.Values.Text = "Long Wide Type : "
        Me.cmbNumFiltriBitVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumFiltriBitVar.DropDownWidth = 194
        Me.cmbNumFiltriBitVar.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbNumFiltriBitVar.Location = New System.Drawing.Point(142, 113)
        Me.cmbNumFiltriBitVar.Name = "cmbNumFiltriBitVar"
        Me.cmbNumFiltriBitVar.Size = New System.Drawing.Size(65, 21)
        Me.cmbNumFiltriBitVar.TabIndex = 141
        Me.gbTimerVersioneD.Location = New System.Drawing.Point(18, 166)
        Me.gbTimerVersioneD.Name = "gbTimerVersioneD"
        Me.gbTimerVersioneD.Panel.Controls.Add(Me.lblUDMCOMTimeRecovery)
        Me.gbTimerVersioneD.Panel.Controls.Add(Me.lblCOMTimeRecovery)
        Me.gbTimerVersioneD.Panel.Controls.Add(Me.txtCOMTimeRecovery)
        Me.gbTimerVersioneD.Panel.Controls.Add(Me.lblUDMTimerVarExt)
        Me.gbTimerVersioneD.Panel.Controls.Add(Me.lblTimerVarExt)
        Me.gbTimerVersioneD.Panel.Controls.Add(Me.txtTimerVarExt)
        Me.gbTimerVersioneD.Size = New System.Drawing.Size(315, 84)
        Me.gbTimerVersioneD.TabIndex = 121
        Me.gbTimerVersioneD.Text = "Timer"
        Me.gbTimerVersioneD.Values.Heading = "Timer"
        Me.gbTimerVersioneD.Values.Image = CType(resources.GetObject("gbTimerVersioneD.Values.Image"), System.Drawing.Image)
        Me.lblUDMCOMTimeRecovery.AutoSize = False
        Me.lblUDMCOMTimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMCOMTimeRecovery.Location = New System.Drawing.Point(245, 33)
        Me.lblUDMCOMTimeRecovery.Name = "lblUDMCOMTimeRecovery"
        Me.lblUDMCOMTimeRecovery.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMCOMTimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMCOMTimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMCOMTimeRecovery.TabIndex = 95
        Me.lblUDMCOMTimeRecovery.Values.Text = "1/10 sec."
        Me.lblCOMTimeRecovery.AutoSize = False
        Me.lblCOMTimeRecovery.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblCOMTimeRecovery.Location = New System.Drawing.Point(3, 33)
        Me.lblCOMTimeRecovery.Name = "lblCOMTimeRecovery"
        Me.lblCOMTimeRecovery.Size = New System.Drawing.Size(178, 21)
        Me.lblCOMTimeRecovery.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblCOMTimeRecovery.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblCOMTimeRecovery.TabIndex = 93
        Me.lblCOMTimeRecovery.Values.Text = "COM Time Recovery : "
        Me.txtCOMTimeRecovery.Location = New System.Drawing.Point(187, 33)
        Me.txtCOMTimeRecovery.MaxLength = 40
        Me.txtCOMTimeRecovery.Multiline = True
        Me.txtCOMTimeRecovery.Name = "txtCOMTimeRecovery"
        Me.txtCOMTimeRecovery.Size = New System.Drawing.Size(52, 20)
        Me.txtCOMTimeRecovery.TabIndex = 94
        Me.txtCOMTimeRecovery.Text = "0"
        Me.txtCOMTimeRecovery.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCOMTimeRecovery.UseSystemPasswordChar = True
        Me.lblUDMTimerVarExt.AutoSize = False
        Me.lblUDMTimerVarExt.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimerVarExt.Location = New System.Drawing.Point(245, 7)
        Me.lblUDMTimerVarExt.Name = "lblUDMTimerVarExt"
        Me.lblUDMTimerVarExt.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimerVarExt.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimerVarExt.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimerVarExt.TabIndex = 92
        Me.lblUDMTimerVarExt.Values.Text = "1/10 sec."
        Me.lblTimerVarExt.AutoSize = False
        Me.lblTimerVarExt.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimerVarExt.Location = New System.Drawing.Point(3, 7)
        Me.lblTimerVarExt.Name = "lblTimerVarExt"
        Me.lblTimerVarExt.Size = New System.Drawing.Size(180, 21)
        Me.lblTimerVarExt.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimerVarExt.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimerVarExt.TabIndex = 33
        Me.lblTimerVarExt.Values.Text = "Timer Var. Esterna : "
        Me.txtTimerVarExt.Location = New System.Drawing.Point(187, 7)
        Me.txtTimerVarExt.MaxLength = 40
        Me.txtTimerVarExt.Name = "txtTimerVarExt"
        Me.txtTimerVarExt.Size = New System.Drawing.Size(52, 20)
        Me.txtTimerVarExt.TabIndex = 91
        Me.txtTimerVarExt.Text = "0"
        Me.txtTimerVarExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.gbTimerCAN.Location = New System.Drawing.Point(18, 166)
        Me.gbTimerCAN.Name = "gbTimerCAN"
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblUDMTimVarExtCOM4)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblTimVarExtCOM4)
        Me.gbTimerCAN.Panel.Controls.Add(Me.txtTimVarExtCOM5)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblUDMTimVarExtCOM5)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblTimVarExtCOM5)
        Me.gbTimerCAN.Panel.Controls.Add(Me.txtTimVarExtCOM4)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblUDMTimVarExtCAN)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblTimVarExtCAN)
        Me.gbTimerCAN.Panel.Controls.Add(Me.txtTimVarExtCAN)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblUDMTimVarExtCOM3)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblTimVarExtCOM3)
        Me.gbTimerCAN.Panel.Controls.Add(Me.txtTimVarExtCOM3)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblUDMTimVarExtCOM2)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblTimVarExtCOM2)
        Me.gbTimerCAN.Panel.Controls.Add(Me.txtTimVarExtCOM2)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblUDMTimVarExtCOM1)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblTimVarExtCOM1)
        Me.gbTimerCAN.Panel.Controls.Add(Me.txtTimVarExtCOM1)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblUDMTimVarExtCOM0)
        Me.gbTimerCAN.Panel.Controls.Add(Me.lblTimVarExtCOM0)
        Me.gbTimerCAN.Panel.Controls.Add(Me.txtTimVarExtCOM0)
        Me.gbTimerCAN.Size = New System.Drawing.Size(315, 171)
        Me.gbTimerCAN.TabIndex = 2
        Me.gbTimerCAN.Text = "Timer"
        Me.gbTimerCAN.Values.Heading = "Timer"
        Me.gbTimerCAN.Values.Image = CType(resources.GetObject("gbTimerCAN.Values.Image"), System.Drawing.Image)
        Me.lblUDMTimVarExtCOM4.AutoSize = False
        Me.lblUDMTimVarExtCOM4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimVarExtCOM4.Location = New System.Drawing.Point(245, 83)
        Me.lblUDMTimVarExtCOM4.Name = "lblUDMTimVarExtCOM4"
        Me.lblUDMTimVarExtCOM4.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimVarExtCOM4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimVarExtCOM4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimVarExtCOM4.TabIndex = 110
        Me.lblUDMTimVarExtCOM4.Values.Text = "1/100 s."
        Me.lblTimVarExtCOM4.AutoSize = False
        Me.lblTimVarExtCOM4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimVarExtCOM4.Location = New System.Drawing.Point(3, 83)
        Me.lblTimVarExtCOM4.Name = "lblTimVarExtCOM4"
        Me.lblTimVarExtCOM4.Size = New System.Drawing.Size(180, 21)
        Me.lblTimVarExtCOM4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimVarExtCOM4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimVarExtCOM4.TabIndex = 108
        Me.lblTimVarExtCOM4.Values.Text = "Timer Var. Esterna COM 4 : "
        Me.txtTimVarExtCOM5.Location = New System.Drawing.Point(189, 103)
        Me.txtTimVarExtCOM5.MaxLength = 40
        Me.txtTimVarExtCOM5.Name = "txtTimVarExtCOM5"
        Me.txtTimVarExtCOM5.Size = New System.Drawing.Size(50, 20)
        Me.txtTimVarExtCOM5.TabIndex = 109
        Me.txtTimVarExtCOM5.Text = "0"
        Me.txtTimVarExtCOM5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMTimVarExtCOM5.AutoSize = False
        Me.lblUDMTimVarExtCOM5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimVarExtCOM5.Location = New System.Drawing.Point(245, 103)
        Me.lblUDMTimVarExtCOM5.Name = "lblUDMTimVarExtCOM5"
        Me.lblUDMTimVarExtCOM5.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimVarExtCOM5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimVarExtCOM5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimVarExtCOM5.TabIndex = 107
        Me.lblUDMTimVarExtCOM5.Values.Text = "1/100 s."
        Me.lblTimVarExtCOM5.AutoSize = False
        Me.lblTimVarExtCOM5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimVarExtCOM5.Location = New System.Drawing.Point(3, 103)
        Me.lblTimVarExtCOM5.Name = "lblTimVarExtCOM5"
        Me.lblTimVarExtCOM5.Size = New System.Drawing.Size(180, 21)
        Me.lblTimVarExtCOM5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimVarExtCOM5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimVarExtCOM5.TabIndex = 105
        Me.lblTimVarExtCOM5.Values.Text = "Timer Var. Esterna COM 5 : "
        Me.txtTimVarExtCOM4.Location = New System.Drawing.Point(189, 83)
        Me.txtTimVarExtCOM4.MaxLength = 40
        Me.txtTimVarExtCOM4.Name = "txtTimVarExtCOM4"
        Me.txtTimVarExtCOM4.Size = New System.Drawing.Size(50, 20)
        Me.txtTimVarExtCOM4.TabIndex = 106
        Me.txtTimVarExtCOM4.Text = "0"
        Me.txtTimVarExtCOM4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMTimVarExtCAN.AutoSize = False
        Me.lblUDMTimVarExtCAN.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimVarExtCAN.Location = New System.Drawing.Point(245, 123)
        Me.lblUDMTimVarExtCAN.Name = "lblUDMTimVarExtCAN"
        Me.lblUDMTimVarExtCAN.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimVarExtCAN.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimVarExtCAN.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimVarExtCAN.TabIndex = 104
        Me.lblUDMTimVarExtCAN.Values.Text = "1/100 s."
        Me.lblTimVarExtCAN.AutoSize = False
        Me.lblTimVarExtCAN.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimVarExtCAN.Location = New System.Drawing.Point(3, 123)
        Me.lblTimVarExtCAN.Name = "lblTimVarExtCAN"
        Me.lblTimVarExtCAN.Size = New System.Drawing.Size(180, 21)
        Me.lblTimVarExtCAN.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimVarExtCAN.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimVarExtCAN.TabIndex = 102
        Me.lblTimVarExtCAN.Values.Text = "Timer Var. Esterna CAN : "
        Me.txtTimVarExtCAN.Location = New System.Drawing.Point(189, 123)
        Me.txtTimVarExtCAN.MaxLength = 40
        Me.txtTimVarExtCAN.Name = "txtTimVarExtCAN"
        Me.txtTimVarExtCAN.Size = New System.Drawing.Size(50, 20)
        Me.txtTimVarExtCAN.TabIndex = 103
        Me.txtTimVarExtCAN.Text = "0"
        Me.txtTimVarExtCAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMTimVarExtCOM3.AutoSize = False
        Me.lblUDMTimVarExtCOM3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimVarExtCOM3.Location = New System.Drawing.Point(245, 63)
        Me.lblUDMTimVarExtCOM3.Name = "lblUDMTimVarExtCOM3"
        Me.lblUDMTimVarExtCOM3.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimVarExtCOM3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimVarExtCOM3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimVarExtCOM3.TabIndex = 101
        Me.lblUDMTimVarExtCOM3.Values.Text = "1/100 s."
        Me.lblTimVarExtCOM3.AutoSize = False
        Me.lblTimVarExtCOM3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimVarExtCOM3.Location = New System.Drawing.Point(3, 63)
        Me.lblTimVarExtCOM3.Name = "lblTimVarExtCOM3"
        Me.lblTimVarExtCOM3.Size = New System.Drawing.Size(180, 21)
        Me.lblTimVarExtCOM3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimVarExtCOM3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimVarExtCOM3.TabIndex = 99
        Me.lblTimVarExtCOM3.Values.Text = "Timer Var. Esterna COM 3 : "
        Me.txtTimVarExtCOM3.Location = New System.Drawing.Point(189, 63)
        Me.txtTimVarExtCOM3.MaxLength = 40
        Me.txtTimVarExtCOM3.Name = "txtTimVarExtCOM3"
        Me.txtTimVarExtCOM3.Size = New System.Drawing.Size(50, 20)
        Me.txtTimVarExtCOM3.TabIndex = 100
        Me.txtTimVarExtCOM3.Text = "0"
        Me.txtTimVarExtCOM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMTimVarExtCOM2.AutoSize = False
        Me.lblUDMTimVarExtCOM2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimVarExtCOM2.Location = New System.Drawing.Point(245, 43)
        Me.lblUDMTimVarExtCOM2.Name = "lblUDMTimVarExtCOM2"
        Me.lblUDMTimVarExtCOM2.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimVarExtCOM2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimVarExtCOM2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimVarExtCOM2.TabIndex = 98
        Me.lblUDMTimVarExtCOM2.Values.Text = "1/100 s."
        Me.lblTimVarExtCOM2.AutoSize = False
        Me.lblTimVarExtCOM2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimVarExtCOM2.Location = New System.Drawing.Point(3, 43)
        Me.lblTimVarExtCOM2.Name = "lblTimVarExtCOM2"
        Me.lblTimVarExtCOM2.Size = New System.Drawing.Size(180, 21)
        Me.lblTimVarExtCOM2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimVarExtCOM2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimVarExtCOM2.TabIndex = 96
        Me.lblTimVarExtCOM2.Values.Text = "Timer Var. Esterna COM 2 : "
        Me.txtTimVarExtCOM2.Location = New System.Drawing.Point(189, 43)
        Me.txtTimVarExtCOM2.MaxLength = 40
        Me.txtTimVarExtCOM2.Name = "txtTimVarExtCOM2"
        Me.txtTimVarExtCOM2.Size = New System.Drawing.Size(50, 20)
        Me.txtTimVarExtCOM2.TabIndex = 97
        Me.txtTimVarExtCOM2.Text = "0"
        Me.txtTimVarExtCOM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMTimVarExtCOM1.AutoSize = False
        Me.lblUDMTimVarExtCOM1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimVarExtCOM1.Location = New System.Drawing.Point(245, 23)
        Me.lblUDMTimVarExtCOM1.Name = "lblUDMTimVarExtCOM1"
        Me.lblUDMTimVarExtCOM1.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimVarExtCOM1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimVarExtCOM1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimVarExtCOM1.TabIndex = 95
        Me.lblUDMTimVarExtCOM1.Values.Text = "1/100 s."
        Me.lblTimVarExtCOM1.AutoSize = False
        Me.lblTimVarExtCOM1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimVarExtCOM1.Location = New System.Drawing.Point(3, 23)
        Me.lblTimVarExtCOM1.Name = "lblTimVarExtCOM1"
        Me.lblTimVarExtCOM1.Size = New System.Drawing.Size(180, 21)
        Me.lblTimVarExtCOM1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimVarExtCOM1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimVarExtCOM1.TabIndex = 93
        Me.lblTimVarExtCOM1.Values.Text = "Timer Var. Esterna COM 1 : "
        Me.txtTimVarExtCOM1.Location = New System.Drawing.Point(189, 23)
        Me.txtTimVarExtCOM1.MaxLength = 40
        Me.txtTimVarExtCOM1.Name = "txtTimVarExtCOM1"
        Me.txtTimVarExtCOM1.Size = New System.Drawing.Size(50, 20)
        Me.txtTimVarExtCOM1.TabIndex = 94
        Me.txtTimVarExtCOM1.Text = "0"
        Me.txtTimVarExtCOM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblUDMTimVarExtCOM0.AutoSize = False
        Me.lblUDMTimVarExtCOM0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblUDMTimVarExtCOM0.Location = New System.Drawing.Point(245, 3)
        Me.lblUDMTimVarExtCOM0.Name = "lblUDMTimVarExtCOM0"
        Me.lblUDMTimVarExtCOM0.Size = New System.Drawing.Size(63, 21)
        Me.lblUDMTimVarExtCOM0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblUDMTimVarExtCOM0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblUDMTimVarExtCOM0.TabIndex = 92
        Me.lblUDMTimVarExtCOM0.Values.Text = "1/100 s."
        Me.lblTimVarExtCOM0.AutoSize = False
        Me.lblTimVarExtCOM0.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTimVarExtCOM0.Location = New System.Drawing.Point(3, 3)
        Me.lblTimVarExtCOM0.Name = "lblTimVarExtCOM0"
        Me.lblTimVarExtCOM0.Size = New System.Drawing.Size(180, 21)
        Me.lblTimVarExtCOM0.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTimVarExtCOM0.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTimVarExtCOM0.TabIndex = 33
        Me.lblTimVarExtCOM0.Values.Text = "Timer Var. Esterna COM 0 : "
        Me.txtTimVarExtCOM0.Location = New System.Drawing.Point(189, 3)
        Me.txtTimVarExtCOM0.MaxLength = 40
        Me.txtTimVarExtCOM0.Name = "txtTimVarExtCOM0"
        Me.txtTimVarExtCOM0.Size = New System.Drawing.Size(50, 20)
        Me.txtTimVarExtCOM0.TabIndex = 91
        Me.txtTimVarExtCOM0.Text = "0"
        Me.txtTimVarExtCOM0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GroupBoxNodiCAN.Location = New System.Drawing.Point(16, 54)
        Me.GroupBoxNodiCAN.Name = "GroupBoxNodiCAN"
        Me.GroupBoxNodiCAN.Panel.Controls.Add(Me.btnCancellaXNodi)
        Me.GroupBoxNodiCAN.Panel.Controls.Add(Me.btnAggiungiXNodi)
        Me.GroupBoxNodiCAN.Panel.Controls.Add(Me.dgvNodi)
        Me.GroupBoxNodiCAN.Panel.Controls.Add(Me.GroupBoxParamNodo)
        Me.GroupBoxNodiCAN.Panel.Controls.Add(Me.btnCancellaNodo)
        Me.GroupBoxNodiCAN.Panel.Controls.Add(Me.btnAggiungiNodo)
        Me.GroupBoxNodiCAN.Panel.Controls.Add(Me.GroupBoxIdPdo)
        Me.GroupBoxNodiCAN.Size = New System.Drawing.Size(824, 378)
        Me.GroupBoxNodiCAN.TabIndex = 1
        Me.GroupBoxNodiCAN.Text = "Nodi CAN"
        Me.GroupBoxNodiCAN.Values.Heading = "Nodi CAN"
        Me.GroupBoxNodiCAN.Values.Image = CType(resources.GetObject("GroupBoxNodiCAN.Values.Image"), System.Drawing.Image)
        Me.btnCancellaXNodi.Enabled = False
        Me.btnCancellaXNodi.Location = New System.Drawing.Point(580, 116)
        Me.btnCancellaXNodi.Name = "btnCancellaXNodi"
        Me.btnCancellaXNodi.Size = New System.Drawing.Size(190, 27)
        Me.btnCancellaXNodi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaXNodi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaXNodi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCancellaXNodi.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaXNodi.TabIndex = 150
        Me.btnCancellaXNodi.Values.Image = CType(resources.GetObject("btnCancellaXNodi.Values.Image"), System.Drawing.Image)
        Me.btnCancellaXNodi.Values.Text = "Cancella X Nodi CAN"
        Me.btnAggiungiXNodi.Location = New System.Drawing.Point(580, 50)
        Me.btnAggiungiXNodi.Name = "btnAggiungiXNodi"
        Me.btnAggiungiXNodi.Size = New System.Drawing.Size(190, 27)
        Me.btnAggiungiXNodi.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAggiungiXNodi.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiXNodi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAggiungiXNodi.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAggiungiXNodi.TabIndex = 149
        Me.btnAggiungiXNodi.Values.Image = CType(resources.GetObject("btnAggiungiXNodi.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiXNodi.Values.Text = "Aggiungi X Nodi CAN"
        Me.dgvNodi.AllowUserToAddRows = False
        Me.dgvNodi.AllowUserToDeleteRows = False
        Me.dgvNodi.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvNodi.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvNodi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNodi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdNodo, Me.ColNomeNodo, Me.ColTipoNodo, Me.ColEnaNodo})
        Me.dgvNodi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvNodi.Location = New System.Drawing.Point(18, 3)
        Me.dgvNodi.MultiSelect = False
        Me.dgvNodi.Name = "dgvNodi"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNodi.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvNodi.RowHeadersVisible = False
        Me.dgvNodi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvNodi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvNodi.Size = New System.Drawing.Size(521, 157)
        Me.dgvNodi.TabIndex = 143
        Me.ColIdNodo.HeaderText = "Id Nodo"
        Me.ColIdNodo.Name = "ColIdNodo"
        Me.ColIdNodo.ReadOnly = True
        Me.ColIdNodo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColIdNodo.Width = 50
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColNomeNodo.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColNomeNodo.HeaderText = "Nome Nodo"
        Me.ColNomeNodo.MaxInputLength = 16
        Me.ColNomeNodo.Name = "ColNomeNodo"
        Me.ColNomeNodo.Width = 180
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColTipoNodo.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColTipoNodo.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ColTipoNodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColTipoNodo.HeaderText = "Tipo di Nodo"
        Me.ColTipoNodo.Name = "ColTipoNodo"
        Me.ColTipoNodo.Sorted = True
        Me.ColTipoNodo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColTipoNodo.Width = 180
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColEnaNodo.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColEnaNodo.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ColEnaNodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColEnaNodo.HeaderText = "Abilitazione Nodo"
        Me.ColEnaNodo.Name = "ColEnaNodo"
        Me.ColEnaNodo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColEnaNodo.Sorted = True
        Me.ColEnaNodo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColEnaNodo.Width = 75
        Me.GroupBoxParamNodo.Location = New System.Drawing.Point(551, 167)
        Me.GroupBoxParamNodo.Name = "GroupBoxParamNodo"
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblRangeParam3)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblParametro3)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.txtParametro3)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblRangeParam2)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblParametro2)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.txtParametro2)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblRangeParam1)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblParametro1)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.txtParametro1)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblRangeParam0)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblParametro0)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.txtParametro0)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblRangeNodeAddr)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.lblNodeAddr)
        Me.GroupBoxParamNodo.Panel.Controls.Add(Me.txtNodeAddr)
        Me.GroupBoxParamNodo.Size = New System.Drawing.Size(261, 155)
        Me.GroupBoxParamNodo.TabIndex = 2
        Me.GroupBoxParamNodo.Text = "Parametri Nodo"
        Me.GroupBoxParamNodo.Values.Heading = "Parametri Nodo"
        Me.GroupBoxParamNodo.Values.Image = CType(resources.GetObject("GroupBoxParamNodo.Values.Image"), System.Drawing.Image)
        Me.lblRangeParam3.AutoSize = False
        Me.lblRangeParam3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblRangeParam3.Location = New System.Drawing.Point(182, 106)
        Me.lblRangeParam3.Name = "lblRangeParam3"
        Me.lblRangeParam3.Size = New System.Drawing.Size(63, 21)
        Me.lblRangeParam3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblRangeParam3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRangeParam3.TabIndex = 104
        Me.lblRangeParam3.Values.Text = "[ 0..255 ]"
        Me.lblParametro3.AutoSize = False
        Me.lblParametro3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblParametro3.Location = New System.Drawing.Point(3, 107)
        Me.lblParametro3.Name = "lblParametro3"
        Me.lblParametro3.Size = New System.Drawing.Size(117, 21)
        Me.lblParametro3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblParametro3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblParametro3.TabIndex = 102
        Me.lblParametro3.Values.Text = "Parametro 3 : "
        Me.txtParametro3.Location = New System.Drawing.Point(126, 107)
        Me.txtParametro3.MaxLength = 3
        Me.txtParametro3.Name = "txtParametro3"
        Me.txtParametro3.Size = New System.Drawing.Size(50, 20)
        Me.txtParametro3.TabIndex = 103
        Me.txtParametro3.Text = "0"
        Me.txtParametro3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblRangeParam2.AutoSize = False
        Me.lblRangeParam2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblRangeParam2.Location = New System.Drawing.Point(182, 80)
        Me.lblRangeParam2.Name = "lblRangeParam2"
        Me.lblRangeParam2.Size = New System.Drawing.Size(63, 21)
        Me.lblRangeParam2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblRangeParam2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRangeParam2.TabIndex = 101
        Me.lblRangeParam2.Values.Text = "[ 0..255 ]"
        Me.lblParametro2.AutoSize = False
        Me.lblParametro2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblParametro2.Location = New System.Drawing.Point(3, 81)
        Me.lblParametro2.Name = "lblParametro2"
        Me.lblParametro2.Size = New System.Drawing.Size(117, 21)
        Me.lblParametro2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblParametro2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblParametro2.TabIndex = 99
        Me.lblParametro2.Values.Text = "Parametro 2 : "
        Me.txtParametro2.Location = New System.Drawing.Point(126, 81)
        Me.txtParametro2.MaxLength = 3
        Me.txtParametro2.Name = "txtParametro2"
        Me.txtParametro2.Size = New System.Drawing.Size(50, 20)
        Me.txtParametro2.TabIndex = 100
        Me.txtParametro2.Text = "0"
        Me.txtParametro2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblRangeParam1.AutoSize = False
        Me.lblRangeParam1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblRangeParam1.Location = New System.Drawing.Point(182, 54)
        Me.lblRangeParam1.Name = "lblRangeParam1"
        Me.lblRangeParam1.Size = New System.Drawing.Size(63, 21)
        Me.lblRangeParam1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblRangeParam1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblRangeParam1.TabIndex = 98
        Me.lblRangeParam1.Values.Text = "[ 0..255 ]"
        Me.lblParametro1.AutoSize = False
        Me.lblParametro1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblParametro1.Location = New System.Drawing.Point(3, 55)
        Me.lblParametro1.Name = "lblParametro1"
        Me.lblParametro1.Size = New System.Drawing.Size(117, 21)
        Me.lblParametro1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblParametro1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblParametro1.TabIndex = 96
        Me.lblParametro1.Values.Text = "Parametro 1 : "
        Me.txtParametro1.Location = New System.Drawing.Point(126, 55)
        Me.txtParametro1.MaxLength = 3
        Me.txtParametro1.Name = "txtParametro1"
        Me.txtParametro1.Size = New System.Drawing.Size(50, 20)
        Me.txtParametro1.TabIndex = 97
        Me.txtParametro1.Text = "0"
    End Sub

End Class
