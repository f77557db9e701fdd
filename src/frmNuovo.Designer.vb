<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuovo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNuovo))
        Me.PanelNuovo = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.SplitContainerNuovo = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.lblDisplayMono = New System.Windows.Forms.Label()
        Me.lblDisplayColor = New System.Windows.Forms.Label()
        Me.PictureBoxTerminale = New System.Windows.Forms.PictureBox()
        Me.cmbProgrammazione = New System.Windows.Forms.ComboBox()
        Me.cmbTerminali = New System.Windows.Forms.ComboBox()
        Me.PanelModeARM = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblMode = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbModeTERM = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbModePLC = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuHeading1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuSeparator1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.KryptonContextMenuCheckBox1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckBox()
        Me.KryptonContextMenuCheckButton1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckButton()
        Me.KryptonContextMenuRadioButton1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton()
        CType(Me.PanelNuovo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNuovo.SuspendLayout()
        CType(Me.SplitContainerNuovo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerNuovo.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerNuovo.Panel1.SuspendLayout()
        CType(Me.SplitContainerNuovo.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerNuovo.Panel2.SuspendLayout()
        Me.SplitContainerNuovo.SuspendLayout()
        CType(Me.PictureBoxTerminale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelModeARM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelModeARM.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelNuovo
        '
        Me.PanelNuovo.AutoScroll = True
        Me.PanelNuovo.Controls.Add(Me.SplitContainerNuovo)
        Me.PanelNuovo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNuovo.Location = New System.Drawing.Point(0, 0)
        Me.PanelNuovo.Name = "PanelNuovo"
        Me.PanelNuovo.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlToolTip
        Me.PanelNuovo.Size = New System.Drawing.Size(641, 522)
        Me.PanelNuovo.TabIndex = 0
        '
        'SplitContainerNuovo
        '
        Me.SplitContainerNuovo.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerNuovo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerNuovo.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerNuovo.IsSplitterFixed = True
        Me.SplitContainerNuovo.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerNuovo.Name = "SplitContainerNuovo"
        Me.SplitContainerNuovo.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerNuovo.Panel1
        '
        Me.SplitContainerNuovo.Panel1.Controls.Add(Me.lblDisplayMono)
        Me.SplitContainerNuovo.Panel1.Controls.Add(Me.lblDisplayColor)
        Me.SplitContainerNuovo.Panel1.Controls.Add(Me.PictureBoxTerminale)
        Me.SplitContainerNuovo.Panel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlToolTip
        '
        'SplitContainerNuovo.Panel2
        '
        Me.SplitContainerNuovo.Panel2.Controls.Add(Me.cmbProgrammazione)
        Me.SplitContainerNuovo.Panel2.Controls.Add(Me.cmbTerminali)
        Me.SplitContainerNuovo.Panel2.Controls.Add(Me.PanelModeARM)
        Me.SplitContainerNuovo.Panel2.Controls.Add(Me.btnOK)
        Me.SplitContainerNuovo.Panel2.Controls.Add(Me.btnAnnulla)
        Me.SplitContainerNuovo.Panel2.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlToolTip
        Me.SplitContainerNuovo.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.SplitContainerNuovo.Size = New System.Drawing.Size(641, 522)
        Me.SplitContainerNuovo.SplitterDistance = 458
        Me.SplitContainerNuovo.TabIndex = 0
        '
        'lblDisplayMono
        '
        Me.lblDisplayMono.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDisplayMono.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblDisplayMono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDisplayMono.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayMono.ForeColor = System.Drawing.Color.Black
        Me.lblDisplayMono.Image = CType(resources.GetObject("lblDisplayMono.Image"), System.Drawing.Image)
        Me.lblDisplayMono.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDisplayMono.Location = New System.Drawing.Point(446, -4)
        Me.lblDisplayMono.Name = "lblDisplayMono"
        Me.lblDisplayMono.Size = New System.Drawing.Size(193, 51)
        Me.lblDisplayMono.TabIndex = 1
        Me.lblDisplayMono.Text = "Display MONOCROMATICO"
        Me.lblDisplayMono.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblDisplayMono.Visible = False
        '
        'lblDisplayColor
        '
        Me.lblDisplayColor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDisplayColor.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblDisplayColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDisplayColor.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayColor.ForeColor = System.Drawing.Color.Black
        Me.lblDisplayColor.Image = CType(resources.GetObject("lblDisplayColor.Image"), System.Drawing.Image)
        Me.lblDisplayColor.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDisplayColor.Location = New System.Drawing.Point(0, -4)
        Me.lblDisplayColor.Name = "lblDisplayColor"
        Me.lblDisplayColor.Size = New System.Drawing.Size(193, 51)
        Me.lblDisplayColor.TabIndex = 0
        Me.lblDisplayColor.Text = "Display a COLORI"
        Me.lblDisplayColor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblDisplayColor.Visible = False
        '
        'PictureBoxTerminale
        '
        Me.PictureBoxTerminale.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxTerminale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxTerminale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxTerminale.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxTerminale.Name = "PictureBoxTerminale"
        Me.PictureBoxTerminale.Size = New System.Drawing.Size(641, 458)
        Me.PictureBoxTerminale.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxTerminale.TabIndex = 15
        Me.PictureBoxTerminale.TabStop = False
        '
        'cmbProgrammazione
        '
        Me.cmbProgrammazione.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbProgrammazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbProgrammazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProgrammazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProgrammazione.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProgrammazione.FormattingEnabled = True
        Me.cmbProgrammazione.Location = New System.Drawing.Point(255, 29)
        Me.cmbProgrammazione.Name = "cmbProgrammazione"
        Me.cmbProgrammazione.Size = New System.Drawing.Size(160, 26)
        Me.cmbProgrammazione.TabIndex = 2
        '
        'cmbTerminali
        '
        Me.cmbTerminali.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbTerminali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTerminali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminali.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTerminali.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTerminali.FormattingEnabled = True
        Me.cmbTerminali.Location = New System.Drawing.Point(255, 3)
        Me.cmbTerminali.Name = "cmbTerminali"
        Me.cmbTerminali.Size = New System.Drawing.Size(160, 26)
        Me.cmbTerminali.TabIndex = 1
        '
        'PanelModeARM
        '
        Me.PanelModeARM.Controls.Add(Me.lblMode)
        Me.PanelModeARM.Controls.Add(Me.rbModeTERM)
        Me.PanelModeARM.Controls.Add(Me.rbModePLC)
        Me.PanelModeARM.Location = New System.Drawing.Point(3, 6)
        Me.PanelModeARM.Name = "PanelModeARM"
        Me.PanelModeARM.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlGroupBox
        Me.PanelModeARM.Size = New System.Drawing.Size(246, 44)
        Me.PanelModeARM.TabIndex = 0
        '
        'lblMode
        '
        Me.lblMode.AutoSize = False
        Me.lblMode.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblMode.Location = New System.Drawing.Point(6, 8)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(61, 29)
        Me.lblMode.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMode.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblMode.TabIndex = 0
        Me.lblMode.Values.Text = "Modo :"
        '
        'rbModeTERM
        '
        Me.rbModeTERM.AutoSize = False
        Me.rbModeTERM.Images.CheckedNormal = CType(resources.GetObject("rbModeTERM.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbModeTERM.Images.CheckedPressed = CType(resources.GetObject("rbModeTERM.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbModeTERM.Images.CheckedTracking = CType(resources.GetObject("rbModeTERM.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbModeTERM.Images.UncheckedNormal = CType(resources.GetObject("rbModeTERM.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbModeTERM.Images.UncheckedPressed = CType(resources.GetObject("rbModeTERM.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbModeTERM.Images.UncheckedTracking = CType(resources.GetObject("rbModeTERM.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbModeTERM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbModeTERM.Location = New System.Drawing.Point(137, 8)
        Me.rbModeTERM.Name = "rbModeTERM"
        Me.rbModeTERM.Size = New System.Drawing.Size(103, 29)
        Me.rbModeTERM.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbModeTERM.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbModeTERM.TabIndex = 2
        Me.rbModeTERM.Tag = "1"
        Me.rbModeTERM.Values.Text = "Terminale"
        '
        'rbModePLC
        '
        Me.rbModePLC.AutoSize = False
        Me.rbModePLC.Checked = True
        Me.rbModePLC.Images.CheckedNormal = CType(resources.GetObject("rbModePLC.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbModePLC.Images.CheckedPressed = CType(resources.GetObject("rbModePLC.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbModePLC.Images.CheckedTracking = CType(resources.GetObject("rbModePLC.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbModePLC.Images.UncheckedNormal = CType(resources.GetObject("rbModePLC.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbModePLC.Images.UncheckedPressed = CType(resources.GetObject("rbModePLC.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbModePLC.Images.UncheckedTracking = CType(resources.GetObject("rbModePLC.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbModePLC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbModePLC.Location = New System.Drawing.Point(67, 8)
        Me.rbModePLC.Name = "rbModePLC"
        Me.rbModePLC.Size = New System.Drawing.Size(70, 29)
        Me.rbModePLC.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbModePLC.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbModePLC.TabIndex = 1
        Me.rbModePLC.Tag = "0"
        Me.rbModePLC.Values.Text = "PLC"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(433, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(533, 6)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.KryptonContextMenuItem5, Me.KryptonContextMenuItem6})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Menu Item"
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.Text = "Menu Item"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.Text = "Menu Item"
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.Text = "Menu Item"
        '
        'KryptonContextMenuItem5
        '
        Me.KryptonContextMenuItem5.Text = "Menu Item"
        '
        'KryptonContextMenuItem6
        '
        Me.KryptonContextMenuItem6.Text = "Menu Item"
        '
        'KryptonContextMenuHeading1
        '
        Me.KryptonContextMenuHeading1.ExtraText = ""
        '
        'KryptonContextMenuCheckBox1
        '
        Me.KryptonContextMenuCheckBox1.ExtraText = ""
        '
        'KryptonContextMenuCheckButton1
        '
        Me.KryptonContextMenuCheckButton1.Text = "CheckButton"
        '
        'KryptonContextMenuRadioButton1
        '
        Me.KryptonContextMenuRadioButton1.ExtraText = ""
        '
        'frmNuovo
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(641, 522)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelNuovo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(678, 561)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "frmNuovo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuovo"
        CType(Me.PanelNuovo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNuovo.ResumeLayout(False)
        CType(Me.SplitContainerNuovo.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerNuovo.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerNuovo.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerNuovo.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerNuovo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerNuovo.ResumeLayout(False)
        CType(Me.PictureBoxTerminale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelModeARM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelModeARM.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelNuovo As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PictureBoxTerminale As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents KryptonContextMenuSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuCheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckBox
    Friend WithEvents KryptonContextMenuCheckButton1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckButton
    Friend WithEvents KryptonContextMenuRadioButton1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton
    Friend WithEvents SplitContainerNuovo As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents PanelModeARM As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblMode As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbModeTERM As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbModePLC As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents lblDisplayColor As System.Windows.Forms.Label
    Private WithEvents lblDisplayMono As System.Windows.Forms.Label
    Friend WithEvents cmbTerminali As System.Windows.Forms.ComboBox
    Friend WithEvents cmbProgrammazione As System.Windows.Forms.ComboBox
End Class
