<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmElenco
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmElenco))
        Me.PanelElenco = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkNVDATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkTIMER = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkCOUNTER = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.lstElenco = New System.Windows.Forms.ListBox()
        Me.chkRTF = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkALL = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkFRZ = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkBLINK = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkCNT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkTIM = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkOUTPUT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkINPUT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkLED = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkSYS = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkKEY = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkFLAG = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.chkDATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.GroupBoxCerca = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtCerca = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CheckSetElenco = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        CType(Me.PanelElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelElenco.SuspendLayout()
        CType(Me.GroupBoxCerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCerca.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCerca.Panel.SuspendLayout()
        Me.GroupBoxCerca.SuspendLayout()
        CType(Me.CheckSetElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelElenco
        '
        Me.PanelElenco.Controls.Add(Me.chkNVDATA)
        Me.PanelElenco.Controls.Add(Me.chkTIMER)
        Me.PanelElenco.Controls.Add(Me.chkCOUNTER)
        Me.PanelElenco.Controls.Add(Me.lstElenco)
        Me.PanelElenco.Controls.Add(Me.chkRTF)
        Me.PanelElenco.Controls.Add(Me.chkALL)
        Me.PanelElenco.Controls.Add(Me.chkFRZ)
        Me.PanelElenco.Controls.Add(Me.chkBLINK)
        Me.PanelElenco.Controls.Add(Me.chkCNT)
        Me.PanelElenco.Controls.Add(Me.chkTIM)
        Me.PanelElenco.Controls.Add(Me.chkOUTPUT)
        Me.PanelElenco.Controls.Add(Me.chkINPUT)
        Me.PanelElenco.Controls.Add(Me.chkLED)
        Me.PanelElenco.Controls.Add(Me.chkSYS)
        Me.PanelElenco.Controls.Add(Me.chkKEY)
        Me.PanelElenco.Controls.Add(Me.chkFLAG)
        Me.PanelElenco.Controls.Add(Me.chkDATA)
        Me.PanelElenco.Controls.Add(Me.GroupBoxCerca)
        Me.PanelElenco.Controls.Add(Me.btnAnnulla)
        Me.PanelElenco.Controls.Add(Me.btnOK)
        Me.PanelElenco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelElenco.Location = New System.Drawing.Point(0, 0)
        Me.PanelElenco.Name = "PanelElenco"
        Me.PanelElenco.PanelBackStyle = CType(50, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.PanelElenco.Size = New System.Drawing.Size(566, 322)
        Me.PanelElenco.TabIndex = 0
        '
        'chkNVDATA
        '
        Me.chkNVDATA.Location = New System.Drawing.Point(12, 250)
        Me.chkNVDATA.Name = "chkNVDATA"
        Me.chkNVDATA.Size = New System.Drawing.Size(160, 28)
        Me.chkNVDATA.TabIndex = 103
        Me.chkNVDATA.Tag = "NVDATA"
        Me.chkNVDATA.Values.Text = "NVDATA"
        '
        'chkTIMER
        '
        Me.chkTIMER.Location = New System.Drawing.Point(12, 182)
        Me.chkTIMER.Name = "chkTIMER"
        Me.chkTIMER.Size = New System.Drawing.Size(77, 28)
        Me.chkTIMER.TabIndex = 102
        Me.chkTIMER.Tag = "TIMER"
        Me.chkTIMER.Values.Text = "TIMER"
        '
        'chkCOUNTER
        '
        Me.chkCOUNTER.Location = New System.Drawing.Point(12, 148)
        Me.chkCOUNTER.Name = "chkCOUNTER"
        Me.chkCOUNTER.Size = New System.Drawing.Size(77, 28)
        Me.chkCOUNTER.TabIndex = 101
        Me.chkCOUNTER.Tag = "COUNTER"
        Me.chkCOUNTER.Values.Text = "COUNTER"
        '
        'lstElenco
        '
        Me.lstElenco.BackColor = System.Drawing.SystemColors.Window
        Me.lstElenco.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstElenco.FormattingEnabled = True
        Me.lstElenco.ItemHeight = 17
        Me.lstElenco.Location = New System.Drawing.Point(178, 12)
        Me.lstElenco.Name = "lstElenco"
        Me.lstElenco.Size = New System.Drawing.Size(376, 225)
        Me.lstElenco.TabIndex = 100
        '
        'chkRTF
        '
        Me.chkRTF.Location = New System.Drawing.Point(95, 46)
        Me.chkRTF.Name = "chkRTF"
        Me.chkRTF.Size = New System.Drawing.Size(77, 28)
        Me.chkRTF.TabIndex = 99
        Me.chkRTF.Tag = "RTF"
        Me.chkRTF.Values.Text = "RTF"
        '
        'chkALL
        '
        Me.chkALL.Checked = True
        Me.chkALL.Location = New System.Drawing.Point(12, 284)
        Me.chkALL.Name = "chkALL"
        Me.chkALL.Size = New System.Drawing.Size(160, 28)
        Me.chkALL.TabIndex = 98
        Me.chkALL.Tag = "ALL"
        Me.chkALL.Values.Text = "TUTTI"
        '
        'chkFRZ
        '
        Me.chkFRZ.Location = New System.Drawing.Point(95, 216)
        Me.chkFRZ.Name = "chkFRZ"
        Me.chkFRZ.Size = New System.Drawing.Size(77, 28)
        Me.chkFRZ.TabIndex = 97
        Me.chkFRZ.Tag = "FRZ"
        Me.chkFRZ.Values.Text = "FRZ"
        '
        'chkBLINK
        '
        Me.chkBLINK.Location = New System.Drawing.Point(95, 114)
        Me.chkBLINK.Name = "chkBLINK"
        Me.chkBLINK.Size = New System.Drawing.Size(77, 28)
        Me.chkBLINK.TabIndex = 96
        Me.chkBLINK.Tag = "BLINK"
        Me.chkBLINK.Values.Text = "BLINK"
        '
        'chkCNT
        '
        Me.chkCNT.Location = New System.Drawing.Point(95, 148)
        Me.chkCNT.Name = "chkCNT"
        Me.chkCNT.Size = New System.Drawing.Size(77, 28)
        Me.chkCNT.TabIndex = 95
        Me.chkCNT.Tag = "CNT"
        Me.chkCNT.Values.Text = "CNT"
        '
        'chkTIM
        '
        Me.chkTIM.Location = New System.Drawing.Point(95, 182)
        Me.chkTIM.Name = "chkTIM"
        Me.chkTIM.Size = New System.Drawing.Size(77, 28)
        Me.chkTIM.TabIndex = 94
        Me.chkTIM.Tag = "TMR"
        Me.chkTIM.Values.Text = "TIM"
        '
        'chkOUTPUT
        '
        Me.chkOUTPUT.Location = New System.Drawing.Point(95, 12)
        Me.chkOUTPUT.Name = "chkOUTPUT"
        Me.chkOUTPUT.Size = New System.Drawing.Size(77, 28)
        Me.chkOUTPUT.TabIndex = 93
        Me.chkOUTPUT.Tag = "OUT"
        Me.chkOUTPUT.Values.Text = "OUTPUT"
        '
        'chkINPUT
        '
        Me.chkINPUT.Location = New System.Drawing.Point(12, 12)
        Me.chkINPUT.Name = "chkINPUT"
        Me.chkINPUT.Size = New System.Drawing.Size(77, 28)
        Me.chkINPUT.TabIndex = 92
        Me.chkINPUT.Tag = "INP"
        Me.chkINPUT.Values.Text = "INPUT"
        '
        'chkLED
        '
        Me.chkLED.Location = New System.Drawing.Point(12, 114)
        Me.chkLED.Name = "chkLED"
        Me.chkLED.Size = New System.Drawing.Size(77, 28)
        Me.chkLED.TabIndex = 91
        Me.chkLED.Tag = "LED"
        Me.chkLED.Values.Text = "LED"
        '
        'chkSYS
        '
        Me.chkSYS.Location = New System.Drawing.Point(12, 80)
        Me.chkSYS.Name = "chkSYS"
        Me.chkSYS.Size = New System.Drawing.Size(77, 28)
        Me.chkSYS.TabIndex = 90
        Me.chkSYS.Tag = "SYS"
        Me.chkSYS.Values.Text = "SYS"
        '
        'chkKEY
        '
        Me.chkKEY.Location = New System.Drawing.Point(95, 80)
        Me.chkKEY.Name = "chkKEY"
        Me.chkKEY.Size = New System.Drawing.Size(77, 28)
        Me.chkKEY.TabIndex = 89
        Me.chkKEY.Tag = "KEY"
        Me.chkKEY.Values.Text = "KEY"
        '
        'chkFLAG
        '
        Me.chkFLAG.Location = New System.Drawing.Point(12, 46)
        Me.chkFLAG.Name = "chkFLAG"
        Me.chkFLAG.Size = New System.Drawing.Size(77, 28)
        Me.chkFLAG.TabIndex = 88
        Me.chkFLAG.Tag = "FLAG"
        Me.chkFLAG.Values.Text = "FLAG"
        '
        'chkDATA
        '
        Me.chkDATA.Location = New System.Drawing.Point(12, 216)
        Me.chkDATA.Name = "chkDATA"
        Me.chkDATA.Size = New System.Drawing.Size(77, 28)
        Me.chkDATA.TabIndex = 87
        Me.chkDATA.Tag = "DATA"
        Me.chkDATA.Values.Text = "DATA"
        '
        'GroupBoxCerca
        '
        Me.GroupBoxCerca.CaptionStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.GroupBoxCerca.Location = New System.Drawing.Point(178, 250)
        Me.GroupBoxCerca.Name = "GroupBoxCerca"
        '
        'GroupBoxCerca.Panel
        '
        Me.GroupBoxCerca.Panel.Controls.Add(Me.txtCerca)
        Me.GroupBoxCerca.Size = New System.Drawing.Size(173, 62)
        Me.GroupBoxCerca.TabIndex = 17
        Me.GroupBoxCerca.Text = "Cerca Indirizzo"
        Me.GroupBoxCerca.Values.Heading = "Cerca Indirizzo"
        Me.GroupBoxCerca.Values.Image = CType(resources.GetObject("GroupBoxCerca.Values.Image"), System.Drawing.Image)
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(20, 10)
        Me.txtCerca.MaxLength = 10
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(129, 20)
        Me.txtCerca.TabIndex = 0
        Me.txtCerca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(460, 268)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 16
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(360, 268)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'CheckSetElenco
        '
        Me.CheckSetElenco.CheckButtons.Add(Me.chkBLINK)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkCNT)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkTIM)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkOUTPUT)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkINPUT)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkLED)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkSYS)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkKEY)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkFLAG)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkDATA)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkFRZ)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkALL)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkRTF)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkCOUNTER)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkTIMER)
        Me.CheckSetElenco.CheckButtons.Add(Me.chkNVDATA)
        Me.CheckSetElenco.CheckedButton = Me.chkALL
        '
        'frmElenco
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(566, 322)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelElenco)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmElenco"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco"
        Me.TopMost = True
        CType(Me.PanelElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelElenco.ResumeLayout(False)
        CType(Me.GroupBoxCerca.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCerca.Panel.ResumeLayout(False)
        Me.GroupBoxCerca.Panel.PerformLayout()
        CType(Me.GroupBoxCerca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCerca.ResumeLayout(False)
        CType(Me.CheckSetElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelElenco As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBoxCerca As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtCerca As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkFRZ As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkBLINK As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkCNT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkTIM As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkOUTPUT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkINPUT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkLED As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkSYS As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkKEY As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkFLAG As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckSetElenco As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents chkALL As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkRTF As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents lstElenco As System.Windows.Forms.ListBox
    Friend WithEvents chkTIMER As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkCOUNTER As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkNVDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
End Class
